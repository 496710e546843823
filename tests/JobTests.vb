Imports System.Diagnostics
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>The introduction page's jobs, through the page as the started site serves it.</summary>
Public Class JobTests

    ''' <summary>
    ''' The page counts as unlicensed when Next is rendered with the disabled style and no href, and
    ''' Trial's onclick runs RequestPasswordResetTrial. Tag returns an empty string for a missing
    ''' element, so a missing button makes this false.
    ''' </summary>
    Private Shared Function Unlicensed(site As Site) As Boolean
        Dim nextTag = site.Tag("NextButton")
        Return nextTag.Contains("stLink2_Disabled") AndAlso Not nextTag.Contains("href") AndAlso
            site.Tag("TrialButton").Contains("onclick=""location.href=RequestPasswordResetTrial(); return false;""")
    End Function

    <Fact>
    Public Sub OpeningThePageShowsTheWizardStyledWithTrialAndNextDisabled()
        Dim site As New Site()
        site.Open()
        Assert.Equal(200, site.Status)
        Assert.Contains("Password Reset Portal Setup Wizard", site.Body)
        ' Singleline lets the dot span lines, and the greedy match runs to the last closing head
        ' tag.
        Dim head = Regex.Match(site.Body, "<head.*</head>", RegexOptions.Singleline).Value
        ' ReturnCSSStyling wraps CSSStyling in a style element, so the expected text is built the
        ' same way from site/web.config.
        Assert.Contains("<style type=""text/css"">" & Site.Setting("CSSStyling") & "</style>", head)
        Assert.True(Unlicensed(site))
    End Sub

    <Fact>
    Public Sub RequestTrialScriptCarriesTheFipsModeAndDefinesTheDownloads()
        Dim site As New Site()
        site.Open()
        Dim resource = Encoding.UTF8.GetString(File.ReadAllBytes(Path.Combine(Site.Root, "src", "ASP", "Introduction.aspx.txt")))
        Dim fipsMode = Site.Setting("FIPSMode")
        ' The lazy group stops at the first script close that is followed directly by the head
        ' close. Group 1 is the function text, which is run under node below. Group 2 starts right
        ' after "var FIPSMode = '", so it begins with the FIPS mode value.
        Dim script = Regex.Match(site.Body, "<script type=""text/javascript"">\s*(function RequestPasswordResetTrial\(\) \{\s*var FIPSMode = '(.*?))</script></head>", RegexOptions.Singleline)
        ' With "</script>" appended, group 2 must equal the FIPS mode followed by the resource
        ' file's text. So the file has to end with that closing tag.
        Assert.Equal(fipsMode & resource, script.Groups(2).Value & "</script>")

        ' Run the block as a browser would, with window.open noted instead of opening anything.
        Dim node As New ProcessStartInfo("node", "-") With {.RedirectStandardInput = True, .RedirectStandardOutput = True, .UseShellExecute = False}
        Using run = Process.Start(node)
            ' The mocked window.open prints the window name and the URL. The output is therefore
            ' the trial URL first, then one line per download.
            run.StandardInput.Write(script.Groups(1).Value &
                "; var window = { open: function (url, name) { console.log(name + ' ' + url); } };" &
                " console.log(RequestPasswordResetTrial()); DownloadPortalInstaller(); DownloadInstallGuide();")
            run.StandardInput.Close()
            ' Splitting on LF and dropping empty entries tolerates a trailing newline. Exactly
            ' three lines means nothing else was printed.
            Dim lines = run.StandardOutput.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            ' Output is read to the end before waiting, so a full pipe can't hold up the exit.
            run.WaitForExit()
            Assert.Equal(3, lines.Length)
            ' The trial URL must carry the FIPSMode value from web.config, which Session_Start
            ' copies into the session.
            Assert.Contains("FIPSMode=" & fipsMode, lines(0))
            Assert.StartsWith("_blank https://", lines(1))
            Assert.StartsWith("_blank https://", lines(2))
            ' Each download opens a new window on its own https address.
            Assert.NotEqual(lines(1), lines(2))
        End Using
    End Sub

    <Theory>
    <InlineData("DownloadButton")>
    <InlineData("InstallGuideButton")>
    Public Sub DownloadLinksPostBackToThePageStillUnlicensed(button As String)
        Dim site As New Site()
        site.Open()
        site.PostBack(button)
        Assert.Equal(200, site.Status)
        Assert.Contains("Password Reset Portal Setup Wizard", site.Body)
        Assert.True(Unlicensed(site))
    End Sub

    <Fact>
    Public Sub NextWhileUnlicensedDoesNotReachTheSetupWizard()
        Dim site As New Site()
        site.Open()
        site.PostBack("NextButton")
        ' Send follows no redirects, so a redirect from Next would show here as a 302 with a
        ' Location.
        Assert.NotEqual(302, site.Status)
        Assert.Null(site.Location)
    End Sub

End Class
