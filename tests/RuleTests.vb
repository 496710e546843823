Imports System.IO
Imports Passwordstate
Imports Xunit

''' <summary>The rules the page's jobs rest on.</summary>
Public Class RuleTests

    <Fact>
    Public Sub SessionCheckSendsAnExpiredSessionToTheStartPageOnly()
        Dim expired As New Site()
        ' The header carries a session cookie the server never issued. The session is therefore
        ' new while the cookie is present, which the session check treats as timed out. The header
        ' is sent raw, bypassing Cookies.
        expired.Open("ASP.NET_SessionId=" & New String("A"c, 24))
        Assert.Equal(302, expired.Status)
        ' UrlEncode encodes the slashes of the path as %2f.
        Assert.Equal("/?ReturnUrl=" & Web.HttpUtility.UrlEncode(Site.PagePath), expired.Location)

        Dim live As New Site()
        ' The second Open sends back the cookie the first one received, so the session is live
        ' rather than new, and the container holds just that one cookie.
        live.Open()
        live.Open()
        Assert.Equal(1, live.Cookies.Count)
        Assert.Equal(200, live.Status)
    End Sub

    <Fact>
    Public Sub LicenceCheckAnswersNoKeyOrTheServersRefusal()
        ' With no key, ValidateLicenseKey answers 0 without calling the licence server. A
        ' registered key gets the server's answer, 2 for a refusal.
        Assert.Equal(0, ValidateLicenseKeyWith("<configuration />"))
        Assert.Equal(2, ValidateLicenseKeyWith("<configuration><appSettings>" &
            "<add key=""PasswordResetPortalLicenseKey"" value=""A-REGISTERED-KEY"" /></appSettings></configuration>"))
    End Sub

    ''' <summary>Runs ValidateLicenseKey in an application domain that reads the given configuration.</summary>
    Private Shared Function ValidateLicenseKeyWith(configuration As String) As Integer
        Dim configFile = Path.GetTempFileName()
        File.WriteAllText(configFile, configuration)
        ' The configuration file is fixed per application domain, so each configuration gets its
        ' own domain and its own temporary file.
        Dim setup As New AppDomainSetup With {.ApplicationBase = AppDomain.CurrentDomain.BaseDirectory, .ConfigurationFile = configFile}
        Dim domain = AppDomain.CreateDomain("licence", Nothing, setup)
        Try
            ' DoCallBack returns nothing, so the answer comes back through the new domain's data
            ' slot.
            domain.DoCallBack(AddressOf ValidateLicenseKeyHere)
            Return CInt(domain.GetData("answer"))
        Finally
            ' The domain is unloaded before its file is deleted. Both steps run even when the call
            ' fails.
            AppDomain.Unload(domain)
            File.Delete(configFile)
        End Try
    End Function

    Private Shared Sub ValidateLicenseKeyHere()
        AppDomain.CurrentDomain.SetData("answer", PasswordResetPortal.License.ValidateLicenseKey())
    End Sub

    <Fact>
    Public Sub StylingIsEmptyWhereNoneIsSet()
        ' This expects the test run's own configuration to set no CSSStyling.
        Assert.Equal(String.Empty, Common.ReturnCSSStyling())
    End Sub

End Class
