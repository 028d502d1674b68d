' The maker's e-signature (EMR 인증) records and helpers: the request rows of emrcertYYYY and the XML of the
' records they sign, written from how calbeLor calls them.
Imports System.Xml.Linq

Namespace pelnodexModCommon

    ''' <summary>
    ''' One signature request (a row of the yearly table emrcertYYYY): what is signed (Index/Code and
    ''' the source row eAuto), whose record it is, its state (Check "2" signed, Status "0" not built yet)
    ''' and the XML that is signed (Decryption) and the signed data (Encryption).
    ''' </summary>
    Public Structure certTableRecord
        Dim Auto As Double
        Dim eAuto As Double
        Dim Saup As String
        Dim Weibgu As String
        Dim Index As String
        Dim Code As String
        Dim Ymd As String
        Dim Chart As String
        Dim Jinchal As String
        Dim Check As String
        Dim Suname As String
        Dim Sex As String
        Dim Age As String
        Dim bsCode As String
        Dim Program As String
        Dim User As String
        Dim userName As String
        Dim Computer As String
        Dim ecTable As String
        Dim Status As String
        Dim Type As String
        Dim Decryption As String
        Dim Encryption As String
        Dim xmlStr As String
        Dim DateC As String
        Dim ecUser As String
        Dim ecDate As String
        Dim indexName As String
        Dim codeName As String
        Dim typeName As String

        ''' <summary>Blanks every field (numbers 0, texts "").</summary>
        Public Sub Initialize()
            Auto = 0 : eAuto = 0
            Saup = "" : Weibgu = "" : Index = "" : Code = "" : Ymd = "" : Chart = "" : Jinchal = "" : Check = ""
            Suname = "" : Sex = "" : Age = "" : bsCode = "" : Program = "" : User = "" : userName = "" : Computer = ""
            ecTable = "" : Status = "" : Type = "" : Decryption = "" : Encryption = "" : xmlStr = "" : DateC = ""
            ecUser = "" : ecDate = "" : indexName = "" : codeName = "" : typeName = ""
        End Sub
    End Structure

    Partial Public Module modCommon

        ''' <summary>The name of this computer, written with each request; ComNameSeek fills it.</summary>
        Public COMNAME As String = ""

        Public Sub ComNameSeek()
            COMNAME = Environment.MachineName
        End Sub

        ''' <summary>The request of an emrcertYYYY row (ec_* columns), with the names of its kind, record and type.</summary>
        Public Function ecReadFromRs(dr As DataRow) As certTableRecord
            Dim col = Function(name As String) If(dr.Table.Columns.Contains(name), Trim(dr(name) & ""), "")
            Dim r As New certTableRecord
            r.Initialize()
            r.Auto = Val(col("ec_auto")) : r.eAuto = Val(col("ec_eauto"))
            r.Saup = col("ec_saup") : r.Weibgu = col("ec_weibgu") : r.Index = col("ec_index") : r.Code = col("ec_code")
            r.Ymd = col("ec_ymd") : r.Chart = col("ec_chart") : r.Jinchal = col("ec_jinchal") : r.Check = col("ec_check")
            r.Suname = col("ec_suname") : r.Sex = col("ec_sex") : r.Age = col("ec_age") : r.bsCode = col("ec_bscode")
            r.Program = col("ec_program") : r.User = col("ec_user") : r.userName = col("ec_username") : r.Computer = col("ec_computer")
            r.Status = col("ec_status") : r.Type = col("ec_type") : r.Decryption = col("ec_decryption") : r.Encryption = col("ec_encryption")
            r.DateC = col("ec_date") : r.ecUser = col("ec_ecuser") : r.ecDate = col("ec_ecdate")
            r.indexName = certIndexNameSeek(r.Index)
            r.codeName = certCodeNameSeek(r.Index, r.Code, r.Program)
            r.typeName = certTypeNameSeek(r.Type)
            Return r
        End Function

        ''' <summary>Name of a request kind: 01 doctors' records, 02 nursing records, 05 readings, 06 psychotherapy.</summary>
        Public Function certIndexNameSeek(index As String) As String
            Select Case Trim(index & "")
                Case "01" : Return "진료기록"
                Case "02" : Return "간호기록"
                Case "05" : Return "판독결과"
                Case "06" : Return "정신요법"
                Case Else : Return ""
            End Select
        End Function

        ''' <summary>
        ''' Name of the record signed under kind index: the fixed records of kinds 01, 02 and 05; the
        ''' psychotherapy kinds (06) are the baselist group '정신요법'. notFound is given for any other.
        ''' </summary>
        Public Function certCodeNameSeek(index As String, code As String, notFound As String) As String
            Dim names As New Dictionary(Of String, String) From {
                {"01/01", "진료실"}, {"01/02", "경과기록"}, {"01/03", "의사지시기록"},
                {"01/11", "한방진료실"}, {"01/12", "한방경과기록"}, {"01/13", "한방의사지시기록"},
                {"02/01", "간호기록"}, {"02/51", "장기요양점검표"}, {"02/52", "폐렴점검표"}, {"02/53", "폐혈증점검표"},
                {"05/01", "판독결과"}}
            Dim name As String = Nothing
            If names.TryGetValue(Trim(index & "") & "/" & Trim(code & ""), name) Then Return name
            If Trim(index & "") = "06" Then Return CodeMyungSeek("정신요법", Trim(code & ""), False, notFound, False)
            Return notFound
        End Function

        ''' <summary>Name of a request type: 01 작성, 02 수정, 03 삭제.</summary>
        Public Function certTypeNameSeek(type As String) As String
            Select Case Trim(type & "")
                Case "01" : Return "작성"
                Case "02" : Return "수정"
                Case "03" : Return "삭제"
                Case Else : Return Trim(type & "")
            End Select
        End Function

        ''' <summary>The last day of month of year as two digits ("28" to "31").</summary>
        Public Function NalsuGaesan2(year As Integer, month As Integer) As String
            Return Format(Date.DaysInMonth(year, month), "00")
        End Function

        ''' <summary>
        ''' The bed (bsCode) of chart on ymd during the stay from ibymd (the latest bsh row), and its doctor
        ''' room; False, both left as they are, when the stay has none.
        ''' </summary>
        Public Function IbwonJinchal(chart As String, ibymd As String, ymd As String, ByRef bsCode As String, ByRef jinchal As String) As Boolean
            Dim dt As DataTable = My_SELECT(myCon, "SELECT usf_bsh_latestdata(@Chart, @Ymd, @Ibymd) AS bsh", WSREC.DBDir,
                                            New With {.Chart = chart & "", .Ymd = ymd & "", .Ibymd = ibymd & ""})
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("bsh")) Then Return False
            Dim bsh As String = dt.Rows(0)("bsh") & ""
            bsCode = Trim(Left(bsh, 9))
            jinchal = Trim(Mid(bsh & " ", 10))
            Return True
        End Function

        ''' <summary>XML of a visit (jr row eAuto) with its live order lines, from the month tables of the order database.</summary>
        Public Function xmlMakeJinryo(rec As certTableRecord) As String
            Return JinryoXml(rec, WSREC.JinryoDir & rec.Saup, "jinryo")
        End Function

        ''' <summary>XML of an oriental-medicine visit (jr row eAuto of the 한방 database) with its live order lines.</summary>
        Public Function xmlMakeHJinryo(rec As certTableRecord) As String
            Return JinryoXml(rec, WSREC.MisDir & rec.Saup, "hjinryo")
        End Function

        Private Function JinryoXml(rec As certTableRecord, db As String, root As String) As String
            Dim ym As String = Left(rec.Ymd, 6)
            If Not TableExists(db, "jr" & ym) Then Return RecordXml(rec, root)
            Dim jr As DataTable = My_SELECT(myCon, "SELECT * FROM jr" & ym & " WHERE jr_auto = @Auto", db, New With {.Auto = CLng(rec.eAuto)})
            If Not TableExists(db, "jy" & ym) Then Return RecordXml(rec, root, jr)
            Dim jy As DataTable = My_SELECT(myCon, "SELECT * FROM jy" & ym & " WHERE jy_jrauto = @Auto AND jy_dc <> '1' ORDER BY jy_auto", db, New With {.Auto = CLng(rec.eAuto)})
            Return RecordXml(rec, root, jr, jy)
        End Function

        ''' <summary>XML of a progress note or doctor's order note (progressnote row eAuto).</summary>
        Public Function xmlMakeProgress(rec As certTableRecord) As String
            Return RecordXml(rec, "progress", My_SELECT(myCon, "SELECT * FROM progressnote WHERE prog_auto = @Auto", WSREC.DBDir, New With {.Auto = CLng(rec.eAuto)}))
        End Function

        ''' <summary>XML of the live nursing notes of the patient-day (ns rows by unit, chart and day).</summary>
        Public Function xmlMakeNs(rec As certTableRecord) As String
            Return RecordXml(rec, "ns", My_SELECT(myCon, "SELECT * FROM ns WHERE ns_saup = @Saup AND ns_chart = @Chart AND ns_ymd = @Ymd AND ns_dc <> '1' ORDER BY ns_time, ns_auto",
                                                  WSREC.DBDir, New With {.Saup = rec.Saup & "", .Chart = rec.Chart & "", .Ymd = rec.Ymd & ""}))
        End Function

        ''' <summary>XML of a long-term-care checklist (ltcdrglist row eAuto).</summary>
        Public Function xmlMakeLDRG(rec As certTableRecord) As String
            Return RecordXml(rec, "ldrg", My_SELECT(myCon, "SELECT * FROM ltcdrglist WHERE ldl_auto = @Auto", WSREC.DBDir, New With {.Auto = CLng(rec.eAuto)}))
        End Function

        ''' <summary>XML of a pneumonia checklist (pnelist row eAuto).</summary>
        Public Function xmlMakePNE(rec As certTableRecord) As String
            Return RecordXml(rec, "pne", My_SELECT(myCon, "SELECT * FROM pnelist WHERE pne_auto = @Auto", WSREC.DBDir, New With {.Auto = CLng(rec.eAuto)}))
        End Function

        ''' <summary>XML of a sepsis checklist (seplist row eAuto).</summary>
        Public Function xmlMakeSEP(rec As certTableRecord) As String
            Return RecordXml(rec, "sep", My_SELECT(myCon, "SELECT * FROM seplist WHERE sep_auto = @Auto", WSREC.DBDir, New With {.Auto = CLng(rec.eAuto)}))
        End Function

        ''' <summary>XML of a psychotherapy session (psysingletherapy row eAuto).</summary>
        Public Function xmlMakePsyTherapy(rec As certTableRecord) As String
            Return RecordXml(rec, "psytherapy", My_SELECT(myCon, "SELECT * FROM psysingletherapy WHERE ps_auto = @Auto", WSREC.DBDir, New With {.Auto = CLng(rec.eAuto)}))
        End Function

        ''' <summary>
        ''' &lt;root index code chart ymd&gt; holding one element per row of each table (named after the
        ''' table's first column prefix), each with one element per column.
        ''' </summary>
        Private Function RecordXml(rec As certTableRecord, root As String, ParamArray tables As DataTable()) As String
            Dim x As New XElement(root, New XAttribute("index", rec.Index & ""), New XAttribute("code", rec.Code & ""),
                                  New XAttribute("chart", rec.Chart & ""), New XAttribute("ymd", rec.Ymd & ""))
            For Each dt In tables
                For Each dr As DataRow In dt.Rows
                    Dim rowName As String = If(dt.Columns.Count > 0, dt.Columns(0).ColumnName.Split("_"c)(0), "row")
                    x.Add(New XElement(rowName, dt.Columns.Cast(Of DataColumn)().Select(Function(c) New XElement(c.ColumnName, Trim(dr(c) & "")))))
                Next
            Next
            Return x.ToString(SaveOptions.DisableFormatting)
        End Function

    End Module

End Namespace
