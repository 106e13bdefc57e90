Public Class LoginsSamlTests
    ''' <summary>
    ''' Redirects are not followed, so the test can inspect the 302 response and its Location header
    ''' directly.
    ''' </summary>
    Private ReadOnly client As New HttpClient(New HttpClientHandler With {.AllowAutoRedirect = False}) With {.BaseAddress = New Uri("http://localhost:8080/")}

    <Fact>
    Public Async Function FirstRequestRedirectsToIdentityProvider() As Task
        Dim response = Await client.GetAsync("logins_saml.aspx")
        Assert.Equal(HttpStatusCode.Redirect, response.StatusCode)
        ' The @value axis takes the first add element, so the expected target is whichever setting
        ' comes first in Web.config.
        Assert.Equal(XDocument.Load("../../../../src/Web.config")...<add>.@value, response.Headers.Location.ToString())
    End Function

    <Fact>
    Public Async Function PostbackIsNotRedirected() As Task
        ' An empty __VIEWSTATE field makes ASP.NET treat the request as a postback, so the page
        ' should answer 200 without redirecting.
        Dim response = Await client.PostAsync("logins_saml.aspx", New FormUrlEncodedContent(New Dictionary(Of String, String) From {{"__VIEWSTATE", ""}}))
        Assert.Equal(HttpStatusCode.OK, response.StatusCode)
    End Function
End Class
