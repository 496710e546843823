' On first load the page checks the session, adds the shared CSS and validates the license; a
' result of 1 hides the trial button, while any other result disables Next, whose click otherwise
' redirects to the setup wizard.
Imports Passwordstate

Partial Class admin_passwordresetportal_Introduction
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not Page.IsPostBack Then
            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)
            litHead.Text = Environment.NewLine & Common.ReturnCSSStyling()

            Dim code As Integer = PasswordResetPortal.License.ValidateLicenseKey()

            If code = 1 Then
                TrialButton.Visible = False
            Else
                ' disable next screen if license is not valid
                NextButton.Enabled = False
                ' Clearing the client script means no browser-side click handler runs on the
                ' disabled button.
                NextButton.OnClientClick = Nothing
                NextButton.CssClass = "stLink2_Disabled"
            End If
        End If

    End Sub

    Private Sub NextButton_Click(sender As Object, e As EventArgs) Handles NextButton.Click
        Response.Redirect("setupwizard.aspx")
    End Sub

End Class
