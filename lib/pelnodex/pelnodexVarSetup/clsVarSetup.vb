' The maker's shared records of the running program (the logged-in user), written from how calbeLor uses them.
Namespace pelnodexVarSetup

    Public Class clsVarSetup

        ''' <summary>The main program's fee and department records that it hands to plug-ins with the connection.</summary>
        Public Class SuRec
        End Class
        Public Class KwaSuRec
        End Class

        ''' <summary>
        ''' One user (member row) and the rights the user holds in the program being opened.
        ''' A class, so the helpers that clear or grant rights change the caller's record.
        ''' </summary>
        Public Class userRecord
            Public ID As String = ""
            Public Pass As String = ""
            Public Bu As String = ""
            Public SeBu As String = ""
            ''' <summary>The user's doctor room, or for ward staff (Bu "11") their nursing station.</summary>
            Public Jinchal As String = ""
            Public Name As String = ""
            Public Jungji As String = ""
            Public Part As String = ""
            Public Sign As String = ""
            Public signPath As String = ""
            Public Etc1 As String = ""
            Public Etc2 As String = ""
            Public Etc3 As String = ""
            Public Etc4 As String = ""
            Public Etc5 As String = ""
            Public inDate As String = ""
            Public pwDate As String = ""
            Public certID As String = ""
            Public certPass As String = ""
            Public certDN As String = ""
            Public certSSN As String = ""
            Public certStatus As String = ""
            Public certSymd As String = ""
            Public certEymd As String = ""
            Public certNumber As String = ""
            Public certDate As String = ""
            Public Lock As String = ""
            Public lockDate As String = ""
            ''' <summary>Rights as "1"/"0": all, select, insert, update, delete, print; authIndex joins the six.</summary>
            Public All As String = "0"
            Public aSelect As String = "0"
            Public aInsert As String = "0"
            Public aUpdate As String = "0"
            Public aDelete As String = "0"
            Public aPrint As String = "0"
            Public authIndex As String = "000000"
            Public EMRReadingAuth As Boolean
            ''' <summary>The certificate program the user signs with (1, 2 or 3; 0 none), whether the user is logged in to it, and its library.</summary>
            Public certIndex As Integer
            Public certYes As Boolean
            Public certLib As Object
        End Class

        ''' <summary>The certificate the running program signs with: the user's certificate, its program (certIndex 1, 2 or 3) and whether it is logged in.</summary>
        Public Structure EMRCertRecord
            Dim certID As String
            Dim certPass As String
            Dim certDN As String
            Dim certNumber As String
            Dim certIndex As Integer
            Dim certYes As Boolean
            Dim certLib As Object
        End Structure

    End Class

End Namespace
