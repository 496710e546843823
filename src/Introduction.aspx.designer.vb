Option Strict On
Option Explicit On

Partial Public Class admin_passwordresetportal_Introduction

    '''<summary>
    '''litHead control.
    '''</summary>
    Protected WithEvents litHead As Global.System.Web.UI.WebControls.Literal

    '''<summary>
    '''RadCodeBlock1 control.
    '''</summary>
    Protected WithEvents RadCodeBlock1 As Global.Telerik.Web.UI.RadCodeBlock

    '''<summary>
    '''Head1 control.
    '''</summary>
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead

    '''<summary>
    '''RadStyleSheetManager1 control.
    '''</summary>
    Protected WithEvents RadStyleSheetManager1 As Global.Telerik.Web.UI.RadStyleSheetManager

    '''<summary>
    '''RadScriptManager1 control.
    '''</summary>
    Protected WithEvents RadScriptManager1 As Global.Telerik.Web.UI.RadScriptManager

    '''<summary>
    '''RadAjaxManager1 control.
    '''</summary>
    Protected WithEvents RadAjaxManager1 As Global.Telerik.Web.UI.RadAjaxManager

    '''<summary>
    '''Image1 control.
    '''</summary>
    Protected WithEvents Image1 As Global.System.Web.UI.WebControls.Image

    '''<summary>
    '''TrialButton control.
    '''</summary>
    Protected WithEvents TrialButton As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''DownloadButton control.
    '''</summary>
    Protected WithEvents DownloadButton As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''InstallGuideButton control.
    '''</summary>
    Protected WithEvents InstallGuideButton As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''NextButton control.
    '''</summary>
    Protected WithEvents NextButton As Global.System.Web.UI.WebControls.LinkButton

    '''<summary>
    '''MainPanel control.
    '''</summary>
    Protected WithEvents MainPanel As Global.Telerik.Web.UI.RadAjaxPanel

    '''<summary>
    '''form1 control.
    '''</summary>
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    '''<summary>
    '''Gets a reference to the default Profile object.
    '''</summary>
    Protected ReadOnly Property Profile() As Global.System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, Global.System.Web.Profile.DefaultProfile)
        End Get
    End Property

    '''<summary>
    '''Gets a reference to the default ApplicationInstance object.
    '''</summary>
    Protected ReadOnly Property ApplicationInstance() As Global.ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, Global.ASP.global_asax)
        End Get
    End Property
End Class
