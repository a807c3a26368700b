''' <summary>
''' One user's visit to the page: a session of its own, and the page it was last sent. Postbacks
''' send back the page's own fields (__VIEWSTATE, __EVENTVALIDATION, the boxes) as its form would.
''' </summary>
Public Class Visit
    Private ReadOnly Client As New HttpClient(New HttpClientHandler With {.CookieContainer = New Net.CookieContainer})
    Private ReadOnly Url As String
    Public Html As String

    Public Sub New(ByVal Url As String)
        Me.Url = Url
        Html = Client.GetStringAsync(Url).Result
    End Sub

    ''' <summary>Posts the page back with these name and value pairs set.</summary>
    Public Sub PostBack(ByVal ParamArray NamesAndValues() As String)
        Dim Form As New Dictionary(Of String, String)
        For Each Input As Match In Regex.Matches(Html, "<input [^>]*type=""(hidden|text)""[^>]*>")
            Form(Attribute(Input.Value, "name")) = Net.WebUtility.HtmlDecode(Attribute(Input.Value, "value"))
        Next
        For I As Integer = 0 To NamesAndValues.Length - 1 Step 2
            Form(NamesAndValues(I)) = NamesAndValues(I + 1)
        Next
        Dim Body As String = String.Join("&", Form.Select(Function(F) Net.WebUtility.UrlEncode(F.Key) & "=" & Net.WebUtility.UrlEncode(F.Value)))
        Html = Client.PostAsync(Url, New StringContent(Body, Text.Encoding.UTF8, "application/x-www-form-urlencoded")).Result.Content.ReadAsStringAsync().Result
    End Sub

    ''' <summary>Clicks a button that posts back through __doPostBack, such as "View Bleeded details".</summary>
    Public Sub Click(ByVal Target As String, Optional ByVal Argument As String = "")
        PostBack("__EVENTTARGET", Target, "__EVENTARGUMENT", Argument)
    End Sub

    Private Shared Function Attribute(ByVal Tag As String, ByVal Name As String) As String
        Return Regex.Match(Tag, " " & Name & "=""([^""]*)""").Groups(1).Value
    End Function

    ''' <summary>The approved donors' rows as "Sl#:ScreeningCode".</summary>
    Public Function Donors() As String()
        Return Regex.Matches(Html, "id=' SelectedDonorRow([^']*)'[^>]*>\s*<td[^>]*>\s*(\d+)").Cast(Of Match)().Select(Function(M) M.Groups(2).Value & ":" & M.Groups(1).Value).ToArray()
    End Function

    ''' <summary>The bleeding codes of the grid's rows, the first cell of each.</summary>
    Public Function Codes() As String()
        Return Grid().Skip(1).Select(Function(Row) Row.Split("|"c)(0)).ToArray()
    End Function

    ''' <summary>The grid's header cells and its rows' cells, each row's cells joined by "|".</summary>
    Public Function Grid() As String()
        Dim Table As String = Regex.Match(Html, "<table[^>]*id=""grdCampDetails"".*?</table>", RegexOptions.Singleline).Value
        Return Regex.Matches(Table, "<tr[^>]*>(.*?)</tr>", RegexOptions.Singleline).Cast(Of Match)().Where(Function(R) Not R.Value.Contains("pgr")).Select(
            Function(R) String.Join("|", Regex.Matches(R.Groups(1).Value, "<t[hd][^>]*>(.*?)</t[hd]>", RegexOptions.Singleline).Cast(Of Match)().Select(Function(C) C.Groups(1).Value.Trim()))).ToArray()
    End Function

End Class
