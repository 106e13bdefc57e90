' Handles only the first request, not postbacks: it loads the SAML session variables before
' creating the account settings and authentication request, then redirects the browser to the URL
' those account settings hold.
Partial Public Class logins_saml
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Page.IsPostBack = False Then

            Passwordstate.SystemSetting.QuerySAMLSessionVariables()
            Dim accountSettings As Passwordstate.Saml.AccountSettings = New Passwordstate.Saml.AccountSettings
            Dim req As Passwordstate.Saml.AuthRequest = New Passwordstate.Saml.AuthRequest(New Passwordstate.Saml.AppSettings, accountSettings)

            ' This Redirect overload also ends the current response, so no later page processing
            ' runs for this request.
            Response.Redirect(accountSettings.idp_sso_target_url)

        End If

    End Sub

End Class
