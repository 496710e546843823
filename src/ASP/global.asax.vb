Imports System.Configuration

Namespace ASP

    ''' <summary>
    ''' The application class of the site (/global.asax).
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope()>
    Public Class global_asax
        Inherits System.Web.HttpApplication

        ''' <summary>
        ''' Keeps the site's FIPS mode setting in the session, where the page's script reads it.
        ''' </summary>
        Protected Sub Session_Start(sender As Object, e As EventArgs)
            Session("FIPSMode") = ConfigurationManager.AppSettings("FIPSMode")
        End Sub

    End Class

End Namespace
