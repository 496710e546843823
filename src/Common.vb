Imports System.Configuration
Imports System.Web

Namespace Passwordstate

    Public Class Common

        ''' <summary>
        ''' The first-request session check: where the session is new although the request
        ''' carried a session cookie, the earlier session has timed out, so the user is sent to
        ''' the application's start page with the given path as ReturnUrl.
        ''' </summary>
        Public Shared Sub QuerySessionStatus(path As String)
            Dim context As HttpContext = HttpContext.Current
            If context.Session IsNot Nothing AndAlso context.Session.IsNewSession AndAlso
                context.Request.Cookies("ASP.NET_SessionId") IsNot Nothing Then
                context.Response.Redirect("~/?ReturnUrl=" & HttpUtility.UrlEncode(path))
            End If
        End Sub

        ''' <summary>
        ''' The head content for the site's configured styling (appSettings CSSStyling), or an
        ''' empty string where none is set.
        ''' </summary>
        Public Shared Function ReturnCSSStyling() As String
            Dim css As String = ConfigurationManager.AppSettings("CSSStyling")
            If String.IsNullOrEmpty(css) Then Return String.Empty
            Return "<style type=""text/css"">" & css & "</style>"
        End Function

    End Class

End Namespace
