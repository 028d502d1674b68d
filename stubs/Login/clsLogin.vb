' Stand-in for the maker's sign and certificate login service (pelnodexLogin.dll, loaded by file name through
' DllReflection): the EMR signature request (sign pad / signing server) and the login with the user's accredited
' certificate. Neither device nor certificate store is here, so no signature is ever made and no certificate
' login ever happens: both calls answer "not done" and show nothing. The screens then refuse to save what needs
' a signature or a certificate, with their own message, and save as usual what needs neither.
Namespace pelnodexLogin

    Public Class clsLogin

        ''' <summary>Asks user userId to sign; jrid would receive the signature's file/record id. Always False (nothing signed), jrid left as it is.</summary>
        Public Function EMRSignRequest(ByRef jrid As String, userId As String) As Boolean
            Return False
        End Function

        ''' <summary>Logs the user in with the certificate (showing the certificate window when show). Always False (no login happened).</summary>
        Public Function EMRCertLogin(Optional show As Boolean = True) As Boolean
            Return False
        End Function

    End Class

End Namespace
