' Builds and serves the introduction page of a password reset portal setup wizard as a fixed Web
' Forms control tree. FrameworkInitialize calls __BuildControlTree, which assembles the document
' from literal markup, an HtmlHead and an HtmlForm. Each nested builder creates one control,
' stores it in its field and returns it, so the parent can append it in markup order. The
' constructor loads shared state once per type: the string resource that the code block's render
' delegate writes from, and the file dependency list. Builders report each control through the
' __PageInspector_* wrappers, which call an optional helper found by reflection and do nothing
' when it is absent.
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' The page reads Session("FIPSMode") while rendering its code block, and implementing
    ''' IRequiresSessionState is what makes Session available to this handler. The base class
    ''' declares the fields that the builders below assign, such as litHead, TrialButton and
    ''' MainPanel.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class admin_passwordresetportal_introduction_aspx
        Inherits Global.admin_passwordresetportal_Introduction
        Implements System.Web.SessionState.IRequiresSessionState

        ''' <summary>
        ''' These fields are Shared, so the first instance of the page type fills them under this
        ''' flag and later instances reuse them.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Filled once in the constructor and handed to SetStringResourcePointer in
        ''' FrameworkInitialize, so that WriteUTF8ResourceString in __RenderRadCodeBlock1 can copy
        ''' bytes from it at render time.
        ''' </summary>
        Private Shared __stringResource As Object
        ''' <summary>
        ''' Wrapped form of the two dependency paths, built once and added to the response of each
        ''' request in FrameworkInitialize.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' The three MethodInfo fields are set when the type initializes, before any constructor
        ''' runs. Each is Nothing when the helper type or method cannot be found, and the matching
        ''' wrapper then skips the call.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("SetTraceData")
        Private Shared __PageInspector_BeginRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("BeginRenderTracing")
        Private Shared __PageInspector_EndRenderTracingMethod As System.Reflection.MethodInfo = __PageInspector_LoadHelper("EndRenderTracing")

        <DebuggerNonUserCode()>
        Public Sub New()
            ' Set on every instance, outside the one-time block, because the virtual path is
            ' per-instance page state while the resource and the dependencies are shared.
            Me.AppRelativeVirtualPath = "~/admin/passwordresetportal/Introduction.aspx"
            If Not __initialized Then
                __stringResource = Me.ReadStringResource()
                ' New String(1) declares an upper bound of 1, which gives exactly two slots: one
                ' for the markup file and one for its code file.
                Dim dependencies As String() = New String(1) {}
                dependencies(0) = "~/admin/passwordresetportal/Introduction.aspx"
                dependencies(1) = "~/admin/passwordresetportal/Introduction.aspx.vb"
                __fileDependencies = GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' ScriptTimeout is in seconds, so 30000000 allows about 347 days per request. Unlike
            ' the setup above it, this is assigned for every instance.
            Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False means methods named like Page_Load are not hooked up automatically by
        ''' name, so a handler in the base class runs only if it is attached explicitly.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control2() As LiteralControl
            Dim result As LiteralControl
            ' Emits the leading blank lines, the doctype and the opening html tag. It is the first
            ' child appended to the page in __BuildControlTree.
            Dim literal As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            ' The array goes unchanged to the optional helper: the control, Nothing, a number pair
            ' and a flag. The flag is True for every LiteralControl in this class and False for
            ' every other control.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 223, 68, True})
            result = literal
            Return result
        End Function

        Private Shared Function __PageInspector_LoadHelper(helperName As String) As System.Reflection.MethodInfo
            Dim result As System.Reflection.MethodInfo
            ' Looks up the type by assembly-qualified name with throwOnError and ignoreCase both
            ' False. A missing assembly therefore yields Nothing instead of an exception, and the
            ' page runs normally without the helper.
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                ' GetMethod with a name alone searches the public methods and returns Nothing when
                ' none matches. The wrappers treat that the same as a missing type.
                result = helperType.GetMethod(helperName)
            Else
                result = Nothing
            End If
            Return result
        End Function

        ''' <summary>
        ''' All three wrappers share this shape: a check of the shared MethodInfo, then a static
        ''' call. When the helper is absent, tracing costs only the check.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                ' Invoke with a Nothing target calls the method as a static one.
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_BeginRenderTracing(parameters As Object())
            If __PageInspector_BeginRenderTracingMethod IsNot Nothing Then
                __PageInspector_BeginRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        Private Sub __PageInspector_EndRenderTracing(parameters As Object())
            ' Pairs with __PageInspector_BeginRenderTracing around each write in
            ' __RenderRadCodeBlock1, and receives only the writer.
            If __PageInspector_EndRenderTracingMethod IsNot Nothing Then
                __PageInspector_EndRenderTracingMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control3() As HtmlLink
            Dim result As HtmlLink
            Dim link As New HtmlLink()
            ' The ~ prefix lets the HtmlLink resolve the href against the application root when it
            ' renders. The script src values in __BuildControl__control4 are written as fixed root
            ' paths instead.
            link.Href = "~/App_Themes/stylesheet-8000.css"
            ' HtmlLink exposes Href as a property, so rel and type are stored as plain attributes
            ' and rendered as written.
            DirectCast(link, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(link, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {link, Nothing, 331, 81, False})
            result = link
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control4() As LiteralControl
            Dim result As LiteralControl
            ' The jQuery file is listed before the second library script, and scripts without
            ' async or defer run in document order.
            Dim literal As New LiteralControl(vbCrLf &
                "    <script type=""text/javascript"" src=""/App_JScript/jquery-3.4.1.min.js""></script>" & vbCrLf &
                "    <script type=""text/javascript"" src=""/App_JScript/cs_library-8806.min.js""></script>" & vbCrLf &
                "    ")
            ' 412+179=591, the first number of the title's pair, so these scripts sit directly
            ' before the title.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 412, 179, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control5() As HtmlTitle
            Dim result As HtmlTitle
            ' Left empty so that server code setting the page title can fill it. The head builder
            ' places it right after the scripts.
            Dim title As New HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {title, Nothing, 591, 15, False})
            result = title
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControllitHead() As Literal
            Dim result As Literal
            ' litHead is placed after the title and before the style block, so text that server
            ' code assigns to it lands at that point in the head.
            Dim headLiteral As New Literal()
            litHead = headLiteral
            headLiteral.ID = "litHead"
            ' 612+43=655, where the style block's pair begins.
            Me.__PageInspector_SetTraceData(New Object() {headLiteral, Nothing, 612, 43, False})
            result = headLiteral
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control6() As LiteralControl
            Dim result As LiteralControl
            ' Page-local CSS. The rdLeft, rdRight and rdBottom rule uses !important so it wins
            ' over other rules for those classes, and the numbered style classes set fixed widths
            ' and heights for layout.
            Dim literal As New LiteralControl(vbCrLf &
                "    <style type=""text/css"">" & vbCrLf &
                "        .rdContent:hover {" & vbCrLf &
                "            background-color: #f0f8ff;" & vbCrLf &
                "            cursor: pointer;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .rdLeft, .rdRight, .rdBottom {" & vbCrLf &
                "            display: none !important;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .RadDock {" & vbCrLf &
                "            border: 1px solid #b7d2e6;" & vbCrLf &
                "            border-top: 0px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .rdTitleBar {" & vbCrLf &
                "            display: block;" & vbCrLf &
                "            padding-left: 10px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style3 {" & vbCrLf &
                "            width: 111px;" & vbCrLf &
                "            height: 10px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style4 {" & vbCrLf &
                "            width: 570px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style5 {" & vbCrLf &
                "            width: 5px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style7 {" & vbCrLf &
                "            text-align: left;" & vbCrLf &
                "            width: 12px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style8 {" & vbCrLf &
                "            text-align: left;" & vbCrLf &
                "            width: 10px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style9 {" & vbCrLf &
                "            width: 179px;" & vbCrLf &
                "            height: 10px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style10 {" & vbCrLf &
                "            width: 179px;" & vbCrLf &
                "            height: 10px;" & vbCrLf &
                "            font-weight: bold;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style12 {" & vbCrLf &
                "            text-align: left;" & vbCrLf &
                "            width: 12px;" & vbCrLf &
                "            height: 10px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style13 {" & vbCrLf &
                "            height: 10px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style14 {" & vbCrLf &
                "            width: 179px;" & vbCrLf &
                "            height: 10px;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style15 {" & vbCrLf &
                "            width: 100%;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style16 {" & vbCrLf &
                "            width: 108%;" & vbCrLf &
                "            vertical-align: top;" & vbCrLf &
                "        }" & vbCrLf &
                vbCrLf &
                "        .style17 {" & vbCrLf &
                "            width: 355px;" & vbCrLf &
                "        }" & vbCrLf &
                "    </style>" & vbCrLf &
                "    ")
            ' 655+1512=2167, where the RadCodeBlock's pair begins, so the style block is
            ' immediately followed by the code block in the head.
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 655, 1512, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim result As Telerik.Web.UI.RadCodeBlock
            ' The RadCodeBlock renders through the delegate set below, not through child controls.
            ' Its output is therefore produced at render time and can include values from the
            ' current request.
            Dim codeBlock As New Telerik.Web.UI.RadCodeBlock()
            RadCodeBlock1 = codeBlock
            codeBlock.ID = "RadCodeBlock1"
            codeBlock.SetRenderMethodDelegate(New RenderMethod(AddressOf __RenderRadCodeBlock1))
            Me.__PageInspector_SetTraceData(New Object() {codeBlock, Nothing, 2167, 1392, False})
            result = codeBlock
            Return result
        End Function

        ''' <summary>
        ''' Writes the script block in three pieces. The first is literal text that opens a function
        ''' and the start of a quoted string assignment, the second is the session value, and the
        ''' third is 1174 bytes from the shared string resource that continue the script. The trace
        ''' pairs chain end to end: 2223+115=2338 and 2338+24=2362.
        ''' </summary>
        Private Sub __RenderRadCodeBlock1(__w As HtmlTextWriter, parameterContainer As Control)
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/admin/passwordresetportal/Introduction.aspx", 2223, 115, True})
            __w.Write(vbCrLf &
                "    <script type=""text/javascript"">" & vbCrLf &
                "        function RequestPasswordResetTrial() {" & vbCrLf &
                "            var FIPSMode = '")
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/admin/passwordresetportal/Introduction.aspx", 2338, 24, False})
            ' The value lands between the single quotes opened by the previous write, so its text
            ' becomes the contents of the FIPSMode string in the script. Session is reachable here
            ' only because the class implements IRequiresSessionState.
            __w.Write(Session("FIPSMode"))
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
            Me.__PageInspector_BeginRenderTracing(New Object() {__w, "/Passwordstate8/admin/passwordresetportal/Introduction.aspx", 2362, 1174, True})
            ' Copies 1174 bytes starting at offset 0 of the resource that FrameworkInitialize
            ' registered with SetStringResourcePointer. That registration happens before the tree
            ' is built, and so long before this delegate runs.
            Me.WriteUTF8ResourceString(__w, 0, 1174, True)
            Me.__PageInspector_EndRenderTracing(New Object() {__w})
        End Sub

        <DebuggerNonUserCode()>
        Private Function __BuildControlHead1() As HtmlHead
            Dim result As HtmlHead
            ' Building a server-side HtmlHead with the tag name head is what makes Page.Header
            ' available for this page.
            Dim head As New HtmlHead("head")
            Head1 = head
            head.ID = "Head1"
            Dim link As HtmlLink = __BuildControl__control3()
            Dim scripts As LiteralControl
            Dim title As HtmlTitle
            Dim headLiteral As Literal
            Dim styles As LiteralControl
            Dim codeBlock As Telerik.Web.UI.RadCodeBlock
            ' Children are appended through IParserAccessor in the order they render: stylesheet
            ' link, scripts, title, litHead, styles, then the code block. As a result, the code
            ' block's script follows the library scripts.
            Dim parser As IParserAccessor = head
            parser.AddParsedSubObject(link)
            scripts = __BuildControl__control4()
            parser.AddParsedSubObject(scripts)
            title = __BuildControl__control5()
            parser.AddParsedSubObject(title)
            headLiteral = __BuildControllitHead()
            parser.AddParsedSubObject(headLiteral)
            styles = __BuildControl__control6()
            parser.AddParsedSubObject(styles)
            codeBlock = __BuildControlRadCodeBlock1()
            parser.AddParsedSubObject(codeBlock)
            ' 291+3277=3568, where the pair of the body-opening literal begins, matching the head
            ' closing just before the body tag.
            Me.__PageInspector_SetTraceData(New Object() {head, Nothing, 291, 3277, False})
            result = head
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control7() As LiteralControl
            Dim result As LiteralControl
            ' Opens the body. The form is the only server control between this literal and the
            ' closing tags.
            Dim literal As New LiteralControl(vbCrLf & "<body>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3568, 10, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control8() As LiteralControl
            Dim result As LiteralControl
            ' Whitespace-only literals such as this one keep the markup's line breaks and
            ' indentation between server controls.
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3610, 10, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadStyleSheetManager1() As Telerik.Web.UI.RadStyleSheetManager
            Dim result As Telerik.Web.UI.RadStyleSheetManager
            Dim styleSheetManager As New Telerik.Web.UI.RadStyleSheetManager()
            RadStyleSheetManager1 = styleSheetManager
            styleSheetManager.ID = "RadStyleSheetManager1"
            Me.__PageInspector_SetTraceData(New Object() {styleSheetManager, Nothing, 3620, 103, False})
            result = styleSheetManager
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control9() As LiteralControl
            Dim result As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3723, 10, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim result As Telerik.Web.UI.RadScriptManager
            Dim scriptManager As New Telerik.Web.UI.RadScriptManager()
            RadScriptManager1 = scriptManager
            scriptManager.ID = "RadScriptManager1"
            ' AsyncPostBackTimeout is in seconds, so a partial postback may take up to 3600
            ' seconds, one hour, before the client stops waiting.
            scriptManager.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {scriptManager, Nothing, 3733, 119, False})
            result = scriptManager
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control10() As LiteralControl
            Dim result As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 3852, 10, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim result As Telerik.Web.UI.RadAjaxManager
            Dim ajaxManager As New Telerik.Web.UI.RadAjaxManager()
            RadAjaxManager1 = ajaxManager
            ' ApplyStyleSheetSkin runs before the properties below are set, so explicit values
            ' here override the style sheet theme's skin. The image, the link buttons and the
            ' panel follow the same order.
            ajaxManager.ApplyStyleSheetSkin(Me)
            ajaxManager.ID = "RadAjaxManager1"
            ' Unlike the script manager's typed property, this timeout is passed as an untyped
            ' string attribute through IAttributeAccessor.
            DirectCast(ajaxManager, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            Me.__PageInspector_SetTraceData(New Object() {ajaxManager, Nothing, 3862, 180, False})
            result = ajaxManager
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control11() As LiteralControl
            Dim result As LiteralControl
            ' Opens outerPageContainer, which stays open across MainPanel and is closed by
            ' __BuildControl__control22.
            Dim literal As New LiteralControl(vbCrLf & "        <div id=""outerPageContainer"" class=""outerPageContainer"">" & vbCrLf & "            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4042, 80, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control12() As LiteralControl
            Dim result As LiteralControl
            ' Opens three divs inside MainPanel. The title div closes at the start of
            ' __BuildControl__control13 and the other two close in __BuildControl__control21, so
            ' the panel's markup balances on its own. Moving a child across the panel boundary
            ' would break that nesting.
            Dim literal As New LiteralControl(vbCrLf &
                "                <div id=""innerPageContainer"" class=""innerPageContainer"" style=""overflow: visible;"">" & vbCrLf &
                "                    <div id=""paddingContainer"" class=""paddingContainer"">" & vbCrLf &
                "                        <div class=""title"">" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4222, 250, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlImage1() As Image
            Dim result As Image
            Dim titleImage As New Image()
            Image1 = titleImage
            titleImage.ApplyStyleSheetSkin(Me)
            titleImage.ID = "Image1"
            ' The ~ path is resolved against the application root at render time, and Baseline
            ' aligns the icon with the title text that follows it.
            titleImage.ImageUrl = "~/images/black-system-settings-16.png"
            titleImage.ImageAlign = ImageAlign.Baseline
            Me.__PageInspector_SetTraceData(New Object() {titleImage, Nothing, 4472, 111, False})
            result = titleImage
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control13() As LiteralControl
            Dim result As LiteralControl
            ' Starts with a non-breaking space to separate the title text from the icon, then
            ' closes the title div. It ends by opening the right-aligned div that the four link
            ' buttons render into, and __BuildControl__control21 closes that div.
            Dim literal As New LiteralControl("&nbsp;Password Reset Portal Setup Wizard" & vbCrLf &
                "                        </div>" & vbCrLf &
                "                        <div class=""line"" style=""width: 325px;""></div>" & vbCrLf &
                "                        <div style=""padding-bottom: 10px; width: 850px;"">" & vbCrLf &
                "                            Welcome to the 'Password Reset Portal Administration' area of Passwordstate. <br /><br />" & vbCrLf &
                "                            " & vbCrLf &
                "                            The Password Reset Portal is a Self-Service Portal for your users to unlock, or reset the password for their Active Directory Domain account, in the event they are no longer able to authenticate. The portal can be accessed via Mobile Phones and Desktops.<br /><br />" & vbCrLf &
                "                            " & vbCrLf &
                "                            <table style=""border: 0px; padding: 0px;"">" & vbCrLf &
                "                                <tr>" & vbCrLf &
                "                                    <td style=""vertical-align: top; width: 460px;"">" & vbCrLf &
                vbCrLf &
                "                                        There are multiple Verification Policies available for the portal to 'Identify' your users in order for them to unlock or reset their account, which are listed below. <br /><br />" & vbCrLf &
                "                                        With these Verification Policies, you can also assign different policies to different sets of users if required.<br /><br />" & vbCrLf &
                "                                        " & vbCrLf &
                "                                        <ul style=""padding-bottom: 10px;"">  " & vbCrLf &
                "                                        <li>AuthAnvil Authentication</li>" & vbCrLf &
                "                                        <li>Duo Authentication</li>" & vbCrLf &
                "                                        <li>Email Temporary PIN Code</li>" & vbCrLf &
                "                                        <li>Google Authenticator</li>" & vbCrLf &
                "                                        <li>One-Time Passwords (TOTP or HOTP)</li>" & vbCrLf &
                "                                        <li>PIN Number</li>" & vbCrLf &
                "                                        <li>RADIUS Authentication</li>" & vbCrLf &
                "                                        <li>RSA SecurID Authentication</li>" & vbCrLf &
                "                                        <li>Safenet Authentication</li>" & vbCrLf &
                "                                    </ul>" & vbCrLf &
                vbCrLf &
                "                                    The screenshot to the right also shows the Reset Portal design, with various image and color customizations also available." & vbCrLf &
                "                                    <br /><br />" & vbCrLf &
                "                                    Please note that your domain must be at 2008 R2 functional level or higher, and support LDAP over SSL on port 636." & vbCrLf &
                "                                    <br /><br />" & vbCrLf &
                "                                    To request a trial of this feature, please click on the 'Request Trial' button below. Once you have your license keys and have updated them on the 'License Information' screen, click on the 'Next' button to start the initial configuration.<br />" & vbCrLf &
                vbCrLf &
                "                                    </td>" & vbCrLf &
                "                                    <td style=""width: 30px;"">&nbsp;</td>" & vbCrLf &
                "                                    <td style=""vertical-align: top;"">" & vbCrLf &
                "                                         <img src=""/images/resetportalscreenshot.png"" width=""211"" height=""410"" />" & vbCrLf &
                "                                    </td>" & vbCrLf &
                "                                </tr>" & vbCrLf &
                "                            </table>" & vbCrLf &
                "                        </div>" & vbCrLf &
                "                       <div class=""line"" style=""width: 850px;""></div>" & vbCrLf &
                "                        <div style=""width: 850px; text-align: right; padding-top: 10px;"">" & vbCrLf &
                "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 4583, 3445, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control14() As LiteralControl
            Dim result As LiteralControl
            Dim literal As New LiteralControl("Request Trial")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8168, 13, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlTrialButton() As LinkButton
            Dim result As LinkButton
            Dim button As New LinkButton()
            TrialButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "TrialButton"
            button.CssClass = "stLink2"
            ' Returning false cancels the LinkButton's postback. The click only sets location.href
            ' to whatever RequestPasswordResetTrial returns, and that function is the one begun in
            ' the code block's script.
            button.OnClientClick = "location.href=RequestPasswordResetTrial(); return false;"
            Dim caption As LiteralControl = __BuildControl__control14()
            Dim parser As IParserAccessor = button
            ' The caption is added as a child control, so it renders as the link's text.
            parser.AddParsedSubObject(caption)
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 8028, 170, False})
            result = button
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control15() As LiteralControl
            Dim result As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8198, 30, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control16() As LiteralControl
            Dim result As LiteralControl
            Dim literal As New LiteralControl("Download Portal Installer")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8341, 25, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlDownloadButton() As LinkButton
            Dim result As LinkButton
            Dim button As New LinkButton()
            DownloadButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "DownloadButton"
            button.CssClass = "stLink2"
            ' There is no return false here, so the LinkButton's normal postback follows once
            ' DownloadPortalInstaller has run.
            button.OnClientClick = "DownloadPortalInstaller();"
            Dim caption As LiteralControl = __BuildControl__control16()
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(caption)
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 8228, 155, False})
            result = button
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control17() As LiteralControl
            Dim result As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8383, 30, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control18() As LiteralControl
            Dim result As LiteralControl
            Dim literal As New LiteralControl("Portal Install Guide")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8527, 20, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlInstallGuideButton() As LinkButton
            Dim result As LinkButton
            Dim button As New LinkButton()
            InstallGuideButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "InstallGuideButton"
            button.CssClass = "stLink2"
            ' Same pattern as DownloadButton: the client function runs, and then the usual
            ' postback follows.
            button.OnClientClick = "DownloadInstallGuide();"
            Dim caption As LiteralControl = __BuildControl__control18()
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(caption)
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 8413, 151, False})
            result = button
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control19() As LiteralControl
            Dim result As LiteralControl
            Dim literal As New LiteralControl(vbCrLf & "                            ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8564, 30, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control20() As LiteralControl
            Dim result As LiteralControl
            Dim literal As New LiteralControl("Next")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8660, 4, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlNextButton() As LinkButton
            Dim result As LinkButton
            Dim button As New LinkButton()
            ' No OnClientClick is set, so a click is a plain postback for server code to handle.
            NextButton = button
            button.ApplyStyleSheetSkin(Me)
            button.ID = "NextButton"
            button.CssClass = "stLink2"
            Dim caption As LiteralControl = __BuildControl__control20()
            Dim parser As IParserAccessor = button
            parser.AddParsedSubObject(caption)
            Me.__PageInspector_SetTraceData(New Object() {button, Nothing, 8594, 87, False})
            result = button
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control21() As LiteralControl
            Dim result As LiteralControl
            ' Closes the right-aligned button div, paddingContainer and innerPageContainer, all
            ' opened inside MainPanel.
            Dim literal As New LiteralControl(vbCrLf &
                "                        </div>" & vbCrLf &
                vbCrLf &
                "                    </div>" & vbCrLf &
                "                </div>" & vbCrLf &
                "        ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8681, 96, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlMainPanel() As Telerik.Web.UI.RadAjaxPanel
            Dim result As Telerik.Web.UI.RadAjaxPanel
            Dim panel As New Telerik.Web.UI.RadAjaxPanel()
            MainPanel = panel
            panel.ApplyStyleSheetSkin(Me)
            panel.ID = "MainPanel"
            Dim header As LiteralControl
            Dim nextLink As LinkButton
            Dim footer As LiteralControl
            Dim titleImage As Image
            Dim intro As LiteralControl
            Dim trialLink As LinkButton
            Dim spacer1 As LiteralControl
            Dim downloadLink As LinkButton
            Dim spacer2 As LiteralControl
            Dim guideLink As LinkButton
            Dim spacer3 As LiteralControl
            Dim parser As IParserAccessor
            ' Percentage units make the panel fill its container in both directions.
            panel.Width = New Unit(100.0, UnitType.Percentage)
            panel.Height = New Unit(100.0, UnitType.Percentage)
            panel.CssClass = "mainPanel"
            ' Children are appended in render order: header divs, title icon and intro text, then
            ' Request Trial, Download Portal Installer, Portal Install Guide and Next, separated
            ' by whitespace literals, and finally the closing divs.
            header = __BuildControl__control12()
            parser = panel
            parser.AddParsedSubObject(header)
            titleImage = __BuildControlImage1()
            parser.AddParsedSubObject(titleImage)
            intro = __BuildControl__control13()
            parser.AddParsedSubObject(intro)
            trialLink = __BuildControlTrialButton()
            parser.AddParsedSubObject(trialLink)
            spacer1 = __BuildControl__control15()
            parser.AddParsedSubObject(spacer1)
            downloadLink = __BuildControlDownloadButton()
            parser.AddParsedSubObject(downloadLink)
            spacer2 = __BuildControl__control17()
            parser.AddParsedSubObject(spacer2)
            guideLink = __BuildControlInstallGuideButton()
            parser.AddParsedSubObject(guideLink)
            spacer3 = __BuildControl__control19()
            parser.AddParsedSubObject(spacer3)
            nextLink = __BuildControlNextButton()
            parser.AddParsedSubObject(nextLink)
            footer = __BuildControl__control21()
            parser.AddParsedSubObject(footer)
            ' 4122+4678=8800, where the pair of __BuildControl__control22 starts, so the outer
            ' container closes right after the panel.
            Me.__PageInspector_SetTraceData(New Object() {panel, Nothing, 4122, 4678, False})
            result = panel
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control22() As LiteralControl
            Dim result As LiteralControl
            ' Closes outerPageContainer, which __BuildControl__control11 opened before MainPanel.
            Dim literal As New LiteralControl(vbCrLf & "            " & vbCrLf & "            " & vbCrLf & "        </div>" & vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8800, 50, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControlform1() As HtmlForm
            Dim result As HtmlForm
            Dim form As New HtmlForm()
            form1 = form
            form.ID = "form1"
            Dim spacer1 As LiteralControl = __BuildControl__control8()
            Dim styleSheetManager As Telerik.Web.UI.RadStyleSheetManager
            Dim spacer2 As LiteralControl
            Dim scriptManager As Telerik.Web.UI.RadScriptManager
            Dim spacer3 As LiteralControl
            Dim ajaxManager As Telerik.Web.UI.RadAjaxManager
            Dim outerStart As LiteralControl
            Dim panel As Telerik.Web.UI.RadAjaxPanel
            Dim outerEnd As LiteralControl
            ' The form's children are the style sheet manager, the script manager, the ajax
            ' manager, the outer container's opening div, MainPanel and the closing div. The
            ' script manager is therefore in the tree ahead of the ajax manager and the panel that
            ' come after it.
            Dim parser As IParserAccessor = form
            parser.AddParsedSubObject(spacer1)
            styleSheetManager = __BuildControlRadStyleSheetManager1()
            parser.AddParsedSubObject(styleSheetManager)
            spacer2 = __BuildControl__control9()
            parser.AddParsedSubObject(spacer2)
            scriptManager = __BuildControlRadScriptManager1()
            parser.AddParsedSubObject(scriptManager)
            spacer3 = __BuildControl__control10()
            parser.AddParsedSubObject(spacer3)
            ajaxManager = __BuildControlRadAjaxManager1()
            parser.AddParsedSubObject(ajaxManager)
            outerStart = __BuildControl__control11()
            parser.AddParsedSubObject(outerStart)
            panel = __BuildControlMainPanel()
            parser.AddParsedSubObject(panel)
            outerEnd = __BuildControl__control22()
            parser.AddParsedSubObject(outerEnd)
            ' 3578+5279=8857, where the pair of the closing body and html literal starts.
            Me.__PageInspector_SetTraceData(New Object() {form, Nothing, 3578, 5279, False})
            result = form
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Function __BuildControl__control23() As LiteralControl
            Dim result As LiteralControl
            ' Closes the body and html tags opened by __BuildControl__control7 and
            ' __BuildControl__control2.
            Dim literal As New LiteralControl(vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {literal, Nothing, 8857, 20, True})
            result = literal
            Return result
        End Function

        <DebuggerNonUserCode()>
        Private Sub __BuildControlTree(__ctrl As admin_passwordresetportal_introduction_aspx)
            ' Set before any child is built. Always encrypts the page's view state on every
            ' request, whether or not a control asks for it.
            __ctrl.ViewStateEncryptionMode = ViewStateEncryptionMode.Always
            ' Runs before any control is created, so culture settings it applies are in place for
            ' everything built after it.
            InitializeCulture()
            Dim docStart As LiteralControl = __BuildControl__control2()
            Dim head As HtmlHead
            Dim bodyStart As LiteralControl
            Dim form As HtmlForm
            Dim docEnd As LiteralControl
            Dim parser As IParserAccessor = __ctrl
            ' The page receives five top-level children in document order: doctype and html
            ' opening, head, body opening, form, and the closing tags.
            parser.AddParsedSubObject(docStart)
            head = __BuildControlHead1()
            parser.AddParsedSubObject(head)
            bodyStart = __BuildControl__control7()
            parser.AddParsedSubObject(bodyStart)
            form = __BuildControlform1()
            parser.AddParsedSubObject(form)
            docEnd = __BuildControl__control23()
            parser.AddParsedSubObject(docEnd)
        End Sub

        <DebuggerNonUserCode()>
        Protected Overrides Sub FrameworkInitialize()
            ' Base initialization runs first. The resource pointer must then be set before
            ' rendering, because the RadCodeBlock delegate copies bytes from it.
            MyBase.FrameworkInitialize()
            Me.SetStringResourcePointer(__stringResource, 0)
            __BuildControlTree(Me)
            ' Adds the two files recorded in the constructor as file dependencies of this
            ' request's response.
            AddWrappedFileDependencies(__fileDependencies)
            ' Turns on request validation after the tree is built. From here on, reading form,
            ' query string or cookie values that look like markup raises
            ' HttpRequestValidationException.
            Request.ValidateInput()
        End Sub

        <DebuggerNonUserCode()>
        Public Overrides Function GetTypeHashCode() As Integer
            ' Returns a constant, so every instance and every request reports the same value for
            ' this page type.
            Return -1130078319
        End Function

        <DebuggerNonUserCode()>
        Public Overrides Sub ProcessRequest(context As System.Web.HttpContext)
            ' Adds nothing beyond the base handler. The whole life cycle, including
            ' FrameworkInitialize above, runs inside MyBase.ProcessRequest.
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
