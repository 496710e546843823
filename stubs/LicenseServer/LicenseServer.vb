' Stand-in for the vendor's licence server, which can't be reached from here. It is called
' in-process and refuses every key.
Public Class LicenseServer

    ''' <summary>
    ''' Answers 1 for a valid key; this stand-in always refuses, answering 2.
    ''' </summary>
    Public Shared Function ValidateKey(key As String) As Integer
        Return 2
    End Function

End Class
