Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>
    ''' General functions of the blood bank's pages.
    ''' </summary>
    Public Class GenFunction

        ''' <summary>
        ''' Appends one line to the log file that web.config's "LogFile" entry names: the time, the
        ''' message, the exception's message, then each of the two details that is not empty.
        ''' </summary>
        Public Sub AddToLogFile(ByVal Message As String, ByVal Ex As Exception, ByVal Detail1 As String, ByVal Detail2 As String)
            Dim Line As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss") & " | " & Message & " | " & Ex.Message
            For Each Detail As String In {Detail1, Detail2}
                If Detail <> "" Then Line &= " | " & Detail
            Next
            File.AppendAllText(HostingEnvironment.MapPath(ConfigurationManager.AppSettings("LogFile")), Line & Environment.NewLine)
        End Sub

    End Class

End Namespace
