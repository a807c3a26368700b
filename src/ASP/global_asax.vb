Namespace ASP

    ''' <summary>
    ''' The site's application class, the type of the page's ApplicationInstance. The build maps it
    ''' to /global.asax in bin/global.asax.compiled, so the host takes it from App.dll.
    ''' </summary>
    Public Class global_asax
        Inherits System.Web.HttpApplication

        ''' <summary>
        ''' Gives each new session the hospital code that the page reads with Session("HoCode"),
        ''' from the "HoCode" entry of web.config's appSettings.
        ''' </summary>
        Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
            Session("HoCode") = ConfigurationManager.AppSettings("HoCode")
        End Sub

    End Class

End Namespace
