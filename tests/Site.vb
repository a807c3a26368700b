''' <summary>
''' A copy of the built site (src/) in a folder of its own, with its own database, served through
''' tools/serve.sh on a free port of 127.0.0.1: the test run never touches src/App_Data.
''' </summary>
Public Class Site
    Implements IDisposable

    ''' <summary>
    ''' The GUID gives each fixture its own folder, so separate runs never share files.
    ''' </summary>
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "bleeding-site-" & Guid.NewGuid().ToString("N"))
    Public ReadOnly Url As String
    Private ReadOnly Server As Process

    Public Sub New()
        ' The folder four levels above the test assembly's folder is taken as the repository root.
        Dim Repo As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../.."))
        ' Root does not exist yet, so cp creates it as the copy of src rather than putting src
        ' inside it.
        Run("cp", "-r " & Path.Combine(Repo, "src") & " " & Root)
        ' This deletes the database and log copied from src but keeps the schema script, which
        ' then builds a fresh database.
        For Each Made As String In Directory.GetFiles(Path.Combine(Root, "App_Data"), "BloodBank.*")
            If Not Made.EndsWith(".sql") Then File.Delete(Made)
        Next
        Sql(File.ReadAllText(Path.Combine(Root, "App_Data/BloodBank.sql")))
        ' Port 0 asks the system for a free port. The listener is stopped so the server can bind
        ' that port.
        Dim Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Listener.Start()
        Dim Port As Integer = CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
        Listener.Stop()
        Url = "http://127.0.0.1:" & Port & "/BloodBank/RecordBleedingProcess.aspx"
        Server = Process.Start(New ProcessStartInfo("bash", Path.Combine(Repo, "tools/serve.sh") & " " & Root & " " & Port) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Using Client As New HttpClient()
            ' This polls for up to about 60 seconds, 120 tries half a second apart. Refused
            ' connections surface through Result as an AggregateException and just count as a
            ' failed try.
            For Attempt As Integer = 1 To 120
                Try
                    If Client.GetAsync(Url).Result.IsSuccessStatusCode Then Return
                Catch ex As AggregateException
                End Try
                Threading.Thread.Sleep(500)
            Next
        End Using
        Throw New Exception("The site did not answer at " & Url)
    End Sub

    ''' <summary>Runs SQL on the site's database, with @0, @1, ... standing for the values.</summary>
    Public Sub Sql(ByVal Text As String, ByVal ParamArray Values() As Object)
        ' This is the same database file the served copy of the site reads.
        Using Con As New SqliteConnection("Data Source=" & Path.Combine(Root, "App_Data/BloodBank.db"))
            Con.Open()
            Using Cmd As New SqliteCommand(Text, Con)
                For I As Integer = 0 To Values.Length - 1
                    Cmd.Parameters.AddWithValue("@" & I, Values(I))
                Next
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Private Shared Sub Run(ByVal Command As String, ByVal Arguments As String)
        Process.Start(New ProcessStartInfo(Command, Arguments) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' This stops the server process, waits up to 10 seconds for it to exit, then removes the
        ' whole copy.
        Run("kill", "-TERM " & Server.Id)
        Server.WaitForExit(10000)
        Directory.Delete(Root, True)
    End Sub

End Class

''' <summary>
''' Every test class in the "Site" collection shares this one Site, created once and disposed after
''' the last of them.
''' </summary>
<CollectionDefinition("Site")>
Public Class SiteCollection
    Implements ICollectionFixture(Of Site)
End Class
