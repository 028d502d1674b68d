' Stand-in for the maker's certificate and signing service (clsCert and the certificate login of the
' public-key library, the sign pad). There is no certificate or signing device here: a request is
' the emrcertYYYY row it would register, the "signature" of a request's XML names the row and the
' certificate and holds a SHA-256 hash of the XML with the certificate's name (so a verification
' shows the XML back only while the row's text is the one signed), a certificate login succeeds
' when a certificate is chosen (certID set) and the sign pad gives a new signature number.
Imports System.Text
Imports pelnodexModCommon
Imports pelnodexVarSetup.clsVarSetup

Namespace pelnodexModCommon

    ''' <summary>Why a record was opened, written to the signature log.</summary>
    Public Enum SaveLogKind
        View
        Insert
        Update
        Delete
    End Enum

    ''' <summary>The kind of record a signature request is for.</summary>
    Public Enum RequestKind
        Jinryo
        Progress
        Nursing
        Breport
    End Enum

    Public Class Cert
        ''' <summary>The record a request signs, by its row number, with what it shows.</summary>
        Public Class RequestKey
            Public Property Auto As Long
            Public Property gdAuto As Long
            Public Property jrAuto As Long
            Public Property chart As String = ""
            Public Property ymd As String = ""
            Public Property ysCode As String = ""
            Public Property Myung As String = ""
            Public Property Result As String = ""
            Public Property jinchal As String = ""
            Public Property MeonHeo As String = ""
            Public Property DocName As String = ""
            Public Property FilmDate As String = ""
            Public Property PdDate As String = ""
            Public Property PdTime As String = ""

            Public Sub New(auto As Long)
                Me.Auto = auto
            End Sub
        End Class
    End Class

    Public Class clsCert

        ''' <summary>Registers a signature request of record eAuto (kind index, record code) as an unsigned row of emrcertYYYY.</summary>
        Public Shared Function Request(user As userRecord, index As String, code As String, saup As String, weibgu As String, chart As String,
                                       jinchal As String, ymd As String, eAuto As Double, program As String, suname As String, sex As String,
                                       age As String, bsCode As String, xmlStr As String, signNow As Boolean, type As String) As Boolean
            Dim tbl As String = "emrcert" & Left(ymd & "", 4)
            TableCreate(myCon, "", WSREC.DBDir, tbl)
            DpExecute(myCon, "INSERT INTO " & tbl & " (ec_eauto, ec_saup, ec_weibgu, ec_index, ec_code, ec_ymd, ec_chart, ec_jinchal, ec_check, ec_suname, " &
                             "ec_sex, ec_age, ec_bscode, ec_program, ec_user, ec_username, ec_computer, ec_status, ec_type, ec_decryption, ec_date) VALUES " &
                             "(@EAuto, @Saup, @Weibgu, @Index, @Code, @Ymd, @Chart, @Jinchal, '0', @Suname, @Sex, @Age, @BsCode, @Program, @User, @UserName, " &
                             "@Computer, '0', @Type, @Xml, DATE_FORMAT(NOW(), '%Y%m%d%H%i%s'))",
                      New With {.EAuto = CLng(eAuto), .Saup = saup & "", .Weibgu = weibgu & "", .Index = index & "", .Code = code & "", .Ymd = ymd & "",
                                .Chart = chart & "", .Jinchal = jinchal & "", .Suname = suname & "", .Sex = sex & "", .Age = age & "", .BsCode = bsCode & "",
                                .Program = program & "", .User = user.ID & "", .UserName = user.Name & "", .Computer = COMNAME & "", .Type = type & "",
                                .Xml = xmlStr & ""}, WSREC.DBDir)
            Return True
        End Function

        ''' <summary>Registers a signature request of a reading (kind 05) from its key; the text to sign is xmlStr, else the XML of the key's fields.</summary>
        Public Shared Function RequestE(user As userRecord, logKind As SaveLogKind, kind As RequestKind, key As Cert.RequestKey, xmlStr As String, certLib As Object) As Boolean
            Dim dt As DataTable = My_SELECT(myCon, "SELECT bre_saup, bre_weibgu, bre_suname FROM breport WHERE bre_auto = @Auto", WSREC.DBDir, New With {.Auto = key.Auto})
            If dt.Rows.Count = 0 Then Return False
            Dim dr As DataRow = dt.Rows(0)
            Dim text As New XElement("breport", New XAttribute("index", "05"), New XAttribute("code", "01"), New XAttribute("chart", key.chart), New XAttribute("ymd", key.ymd),
                                     GetType(Cert.RequestKey).GetProperties().Select(Function(p) New XElement(p.Name, p.GetValue(key) & "")))
            Return Request(user, "05", "01", dr("bre_saup") & "", dr("bre_weibgu") & "", key.chart, key.jinchal, key.ymd, key.Auto, "판독결과",
                           dr("bre_suname") & "", "", "", "", If(xmlStr, text.ToString(SaveOptions.DisableFormatting)), False, "01")
        End Function

        ''' <summary>
        ''' The signed text of a stored signature: the text of the row it names, when its hash with the
        ''' signature's certificate name is the one signed; else a notice that the signature does not verify.
        ''' </summary>
        Public Shared Function EMRVerification(user As userRecord, encryption As String) As String
            Dim part As String() = (encryption & "").Split({"|"c}, 4)
            If part.Length = 4 AndAlso part(0) Like "emrcert####" AndAlso IsNumeric(part(1)) AndAlso TableExists(WSREC.DBDir, part(0)) Then
                Dim text As String = DpQueryFirst(Of String)(myCon, "SELECT ec_decryption FROM " & part(0) & " WHERE ec_auto = @Auto", New With {.Auto = CLng(part(1))}, WSREC.DBDir)
                If text IsNot Nothing AndAlso Signature(part(0), CLng(part(1)), text, part(3)) = encryption Then Return text
            End If
            Return "검증할 수 없는 전자서명입니다."
        End Function

        ''' <summary>The stand-in's signature of the text of request auto in table by certificate certName: "table|auto|SHA-256 of text and certName|certName".</summary>
        Friend Shared Function Signature(table As String, auto As Long, text As String, certName As String) As String
            Using sha As SHA256 = SHA256.Create()
                Return table & "|" & auto & "|" & BitConverter.ToString(sha.ComputeHash(Encoding.UTF8.GetBytes(text & vbLf & certName))).Replace("-", "") & "|" & certName
            End Using
        End Function

        ''' <summary>The sign pad: the user signs for title on ymd; gives the new signature's number in signAuto.</summary>
        Public Shared Function EMRSignRequest(user As userRecord, jrId As String, title As String, ymd As String, memo As String, ByRef signAuto As Double) As Boolean
            signAuto = CDbl(Format(Now, "yyyyMMddHHmmss"))
            Return True
        End Function

        ''' <summary>Certificate login of user; succeeds when the user has a certificate (certID).</summary>
        Public Shared Function Login(user As userRecord, showMsg As Boolean, silent As Boolean) As Boolean
            Return Trim(user.certID & "") <> ""
        End Function

    End Class

    Public Module modCert

        ''' <summary>Certificate login of the program's certificate (certR); succeeds when one is chosen (certID).</summary>
        Public Function EMRCertLogin(showMsg As Boolean, retry As Boolean) As Boolean
            Return Trim(certR.certID & "") <> ""
        End Function

        ''' <summary>
        ''' Signs rec.xmlStr with the program's certificate (certR.certDN) and stores the signature in its request row
        ''' (ec_check '2', ec_status '1', who and when); False when no certificate is logged in.
        ''' </summary>
        Public Function EMRCertAdd(rec As certTableRecord) As Boolean
            If Not certR.certYes Then Return False
            DpExecute(myCon, "UPDATE " & rec.ecTable & " SET ec_check = '2', ec_status = '1', ec_encryption = @Sign, ec_ecuser = @User, " &
                             "ec_ecdate = DATE_FORMAT(NOW(), '%Y%m%d%H%i%s') WHERE ec_auto = @Auto",
                      New With {.Sign = clsCert.Signature(rec.ecTable, CLng(rec.Auto), rec.xmlStr & "", certR.certDN & ""), .User = USERNAME & "", .Auto = CLng(rec.Auto)}, WSREC.DBDir)
            Return True
        End Function

    End Module

End Namespace
