Imports System.Configuration

Namespace Passwordstate.PasswordResetPortal

    Public Class License

        ''' <summary>
        ''' Returns 0 where no licence key is registered (appSettings
        ''' PasswordResetPortalLicenseKey); otherwise the licence server's answer for the key,
        ''' where 1 means valid.
        ''' </summary>
        Public Shared Function ValidateLicenseKey() As Integer
            Dim key As String = ConfigurationManager.AppSettings("PasswordResetPortalLicenseKey")
            If String.IsNullOrEmpty(key) Then Return 0
            Return LicenseServer.ValidateKey(key)
        End Function

    End Class

End Namespace
