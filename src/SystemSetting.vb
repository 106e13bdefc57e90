' Copies every appSettings entry from web.config into the current session under the same key,
' which is where AccountSettings later reads its target URL.
Namespace Passwordstate
    Public Class SystemSetting

        Public Shared Sub QuerySAMLSessionVariables()
            For Each key As String In WebConfigurationManager.AppSettings
                HttpContext.Current.Session(key) = WebConfigurationManager.AppSettings(key)
            Next
        End Sub

    End Class
End Namespace
