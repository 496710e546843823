Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

''' <summary>
''' Requests to the started site (start.sh, on 127.0.0.1 at $PORT, default 8080), one browser
''' session a Site: it keeps the session cookie and the page's postback fields.
''' </summary>
Public Class Site
    ''' <summary>
    ''' Every request targets this path. It is also the ReturnUrl that the session check puts on its
    ''' redirect.
    ''' </summary>
    Public Const PagePath As String = "/admin/passwordresetportal/Introduction.aspx"
    ''' <summary>
    ''' The container is shared by every request of one Site, so the session cookie is carried the
    ''' way a browser would carry it.
    ''' </summary>
    Public ReadOnly Cookies As New CookieContainer()
    ''' <summary>
    ''' Each Send overwrites Status, Location and Body, so they always describe the last response.
    ''' </summary>
    Public Status As Integer
    Public Location As String
    Public Body As String

    Public Shared ReadOnly Property BaseUrl As String
        Get
            Return "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("PORT"), "8080")
        End Get
    End Property

    ''' <summary>The site's appSettings value, from site/web.config.</summary>
    Public Shared Function Setting(key As String) As String
        Dim config = XDocument.Load(Path.Combine(Root, "site", "web.config"))
        ' First throws when no add element has the key.
        Return config.Descendants("add").First(Function(a) a.@key = key).@value
    End Function

    Public Shared ReadOnly Property Root As String
        Get
            ' Four directories up from the test binaries directory is the root that holds src and
            ' site.
            Return Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", ".."))
        End Get
    End Property

    Public Sub Open(Optional cookieHeader As String = Nothing)
        Send(WebRequest.CreateHttp(BaseUrl & PagePath), cookieHeader)
    End Sub

    ''' <summary>Posts the page back as a click on the named link button would.</summary>
    Public Sub PostBack(target As String)
        ' The view state and event validation come from the last Body, so Open must come first. A
        ' field that isn't found is sent empty.
        Dim form = "__EVENTTARGET=" & target & "&__EVENTARGUMENT=" &
            "&__VIEWSTATE=" & Uri.EscapeDataString(Field("__VIEWSTATE")) &
            "&__EVENTVALIDATION=" & Uri.EscapeDataString(Field("__EVENTVALIDATION"))
        Dim request = WebRequest.CreateHttp(BaseUrl & PagePath)
        request.Method = "POST"
        request.ContentType = "application/x-www-form-urlencoded"
        ' Disposing the writer closes the request stream, which has to happen before Send calls
        ' GetResponse.
        Using writer As New StreamWriter(request.GetRequestStream())
            writer.Write(form)
        End Using
        Send(request, Nothing)
    End Sub

    Private Function Field(name As String) As String
        ' A failed match gives an empty group value.
        Return Regex.Match(Body, "id=""" & name & """ value=""([^""]*)""").Groups(1).Value
    End Function

    Private Sub Send(request As HttpWebRequest, cookieHeader As String)
        request.AllowAutoRedirect = False
        ' When a header is given, no container is set. Neither that cookie nor any cookie set by
        ' the response reaches Cookies.
        If cookieHeader Is Nothing Then request.CookieContainer = Cookies Else request.Headers("Cookie") = cookieHeader
        Dim response As HttpWebResponse
        Try
            response = CType(request.GetResponse(), HttpWebResponse)
        Catch e As WebException When e.Response IsNot Nothing
            response = CType(e.Response, HttpWebResponse)
        End Try
        Using response
            Status = CInt(response.StatusCode)
            Location = response.Headers("Location")
            Body = New StreamReader(response.GetResponseStream()).ReadToEnd()
        End Using
    End Sub

    ''' <summary>The opening tag of the element with the given id.</summary>
    Public Function Tag(id As String) As String
        ' This matches only tags where the id attribute comes first after the tag name and a
        ' single space. It returns an empty string when no such tag is found.
        Return Regex.Match(Body, "<\w+ id=""" & id & """[^>]*>").Value
    End Function
End Class
