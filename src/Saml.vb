' Holds the SAML request settings. AccountSettings reads the identity provider's single sign-on
' target URL from the current session, and AuthRequest keeps the two settings objects it is given.
Namespace Passwordstate.Saml
    Public Class AppSettings
    End Class

    Public Class AccountSettings
        ''' <summary>
        ''' Read from session each time an instance is created, so it needs a live request with
        ''' session state; if the key is absent, the field is Nothing.
        ''' </summary>
        Public idp_sso_target_url As String = HttpContext.Current.Session("idp_sso_target_url")
    End Class

    Public Class AuthRequest
        Private appSettings As AppSettings
        Private accountSettings As AccountSettings

        Public Sub New(ByVal appSettings As AppSettings, ByVal accountSettings As AccountSettings)
            Me.appSettings = appSettings
            Me.accountSettings = accountSettings
        End Sub
    End Class
End Namespace
