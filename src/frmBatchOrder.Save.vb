Imports FarPoint.Win.Spread
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread
Imports pelnodexCalculateStructure.clsCalculateStructure

Partial Public Class frmBatchOrder
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>Days a PRN order runs after its first day: the PRN end-day setting less one (MaxDays).</summary>
    Private ReadOnly Property ConstPrn As Integer
        Get
            Return MaxDays(True)
        End Get
    End Property

    ''' <summary>
    ''' Reads the institution's basics (KBTABLE) in force on the chosen date for this unit into KBYS and
    ''' hands them to both order sheets. Before Environment_Setting has named the table nothing is read.
    ''' </summary>
    Public Sub kibonRead()
        If KBTABLE = "" Then Exit Sub
        Dim DT As DataTable = My_SELECT(myCon, "SELECT kb_saup, kb_ymd, kb_kiho, kb_myung, kb_jongbl FROM " & KBTABLE &
                                               " WHERE kb_saup = @Saup AND kb_ymd <= @Ymd ORDER BY kb_ymd DESC LIMIT 1", WSREC.DBDir,
                                        New With {.Saup = If(Saup, ""), .Ymd = Format(DateInput.Value, "yyyyMMdd")})
        KBYS = New kibonRecord
        If DT.Rows.Count > 0 Then
            With DT.Rows(0)
                KBYS.Saup = Trim(.Item("kb_saup") & "")
                KBYS.Ymd = Trim(.Item("kb_ymd") & "")
                KBYS.Kiho = Trim(.Item("kb_kiho") & "")
                KBYS.Myung = Trim(.Item("kb_myung") & "")
                KBYS.Jongbl = Trim(.Item("kb_jongbl") & "")
            End With
        End If
        If frmPrescription IsNot Nothing Then frmPrescription.KBYS = KBYS
        If frmPrescriptionPRN IsNot Nothing Then frmPrescriptionPRN.KBYS = KBYS
    End Sub

    ''' <summary>An order line of 진료내역 or PRN.</summary>
    Private Structure BatchLine
        Dim Code As String
        Dim Myung As String
        Dim Ilto As Double
        Dim Haesu As Integer
        Dim Chongto As Integer
        Dim Yongbup As String
        Dim Chamgo As String
        Dim hCode As String
        Dim mCode As String
        Dim Danga As Double
        Dim Kumak As Double
        Dim TewonYak As Boolean
        ''' <summary>PRN: first and last day (yyyyMMdd) and who entered it.</summary>
        Dim Symd As String
        Dim Eymd As String
        Dim UserName As String
    End Structure

    ''' <summary>
    ''' The lines of a sheet up to its last filled row, checked as frmSelfMedicine checks its own: a
    ''' line needs a name, a daily dose and days (times a day default to 1); an instruction line (PRN
    ''' without a code) needs only its text. Nothing when a line is wrong (the user is told which).
    ''' </summary>
    Private Function SheetLines(sheet As SheetView, isPrn As Boolean) As List(Of BatchLine)
        Dim lines As New List(Of BatchLine)
        Dim Ymd As String = Format(DateInput.Value, "yyyyMMdd")
        For Row As Integer = 0 To sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
            Dim L As New BatchLine
            L.Code = Trim(CellX(sheet, Row, "코드").Text)
            L.Myung = Trim(CellX(sheet, Row, "명칭").Text)
            If L.Code = "" AndAlso L.Myung = "" Then Continue For
            L.Ilto = myVal(CellX(sheet, Row, "일투").Text)
            L.Haesu = CInt(myVal(CellX(sheet, Row, "횟수").Text))
            L.Chongto = CInt(myVal(CellX(sheet, Row, "총투").Text))
            L.Yongbup = Trim(CellX(sheet, Row, "용법").Text)
            L.Chamgo = Trim(CellX(sheet, Row, "참고").Text)
            L.hCode = Trim(CellX(sheet, Row, "항").Text)
            L.mCode = Trim(CellX(sheet, Row, "목").Text)
            If isPrn Then
                L.Symd = Mtrim(CellX(sheet, Row, "날짜").Text)
                If Len(L.Symd) <> 8 Then L.Symd = Ymd
                Dim EndText As String = Trim(CellX(sheet, Row, "종료일자").Text)
                L.Eymd = If(IsDate(EndText), Format(CDate(EndText), "yyyyMMdd"), Format(Set_PrnEndDate(L.Symd), "yyyyMMdd"))
                L.UserName = Trim(CellX(sheet, Row, "UserName").Text)
                If L.UserName = "" Then L.UserName = mUsrR.ID
            Else
                L.Danga = myVal(CellX(sheet, Row, "단가").Text)
                L.Kumak = myVal(CellX(sheet, Row, "금액").Text)
                L.TewonYak = CBool(If(CellX(sheet, Row, "퇴원약").Value, False))
            End If

            If L.Myung = "" Then
                Msg(Row + 1 & "번째줄의 명칭를 입력하세요.!!", MessageBoxButtons.OK, 1, "")
                Return Nothing
            End If
            If isPrn AndAlso L.Code = "" Then
                lines.Add(L)
                Continue For
            End If
            If L.Ilto = 0 Then
                Msg(Row + 1 & "번째줄의 일투를 입력하세요.!!", MessageBoxButtons.OK, 1, "")
                Return Nothing
            End If
            If L.Haesu = 0 Then L.Haesu = 1
            If L.Chongto = 0 Then
                Msg(Row + 1 & "번째줄의 총투를 입력하세요.!!", MessageBoxButtons.OK, 1, "")
                Return Nothing
            End If
            lines.Add(L)
        Next
        Return lines
    End Function

    ''' <summary>
    ''' Saves the orders for every patient of spr_BatchIbWon on the chosen date. For each patient, the
    ''' day's inpatient visit is found in the month's visit table (jr) or written when there is none,
    ''' and each line of 진료내역 becomes an order row (jy) of that visit; a code the visit already holds
    ''' is left out unless 중복전송 (chk_Duplicate) is ticked. Each PRN line becomes a PRN order (odr):
    ''' a coded one kind "C", an instruction without code kind "D". pnlBar shows while it saves; then
    ''' the patients and sheets are cleared.
    ''' </summary>
    Private Sub BatchOrderSave()
        Dim Ymd As String = Format(DateInput.Value, "yyyyMMdd")
        Dim PatientSheet As SheetView = spr_BatchIbWon.Sheets(0)

        If PatientSheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data) < 0 Then
            Msg("처방할 환자를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim Orders As List(Of BatchLine) = SheetLines(frmPrescription.sprCb.Sheets("진료내역"), False)
        If Orders Is Nothing Then Exit Sub
        Dim Prns As List(Of BatchLine) = SheetLines(frmPrescriptionPRN.sprCb.Sheets("PRN"), True)
        If Prns Is Nothing Then Exit Sub
        If Orders.Count = 0 AndAlso Prns.Count = 0 Then
            Msg("등록된 코드가 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        Dim JrMonth As String = JRTABLE & Strings.Left(Ymd, 6)
        Dim JyMonth As String = JYTABLE & Strings.Left(Ymd, 6)

        pnlBar.Visible = True
        pnlBar.BringToFront()
        pnlBar.Refresh()
        Try
            For Row As Integer = 0 To PatientSheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Dim jrR As New jrRecord
                jrR.Chart = Trim(CellX(PatientSheet, Row, "차트번호").Text)
                If jrR.Chart = "" Then Continue For
                jrR.Saup = Trim(CellX(PatientSheet, Row, "사").Text)
                If jrR.Saup = "" Then jrR.Saup = Saup
                jrR.Weibgu = "1"
                jrR.Ymd = Ymd
                jrR.Suname = Trim(CellX(PatientSheet, Row, "수진자명").Text)
                jrR.Sex = Trim(CellX(PatientSheet, Row, "성").Text)
                jrR.Age = CInt(myVal(CellX(PatientSheet, Row, "나이").Text))
                jrR.Jinchal = Trim(CellX(PatientSheet, Row, "Jinchal").Text)
                jrR.Yuhyung = Trim(CellX(PatientSheet, Row, "Yuhyung").Text)
                Dim Ibymd As String = Mtrim(CellX(PatientSheet, Row, "입원일자").Text)

                If Orders.Count > 0 Then
                    Dim DB As String = DBNAME & jrR.Saup
                    TableCreate(myCon, "jinryo", DB, JrMonth)
                    TableCreate(myCon, "jinryo", DB, JyMonth)

                    jrR.Auto = JrAutoOfDay(DB, JrMonth, jrR)
                    If jrR.Auto = 0 Then jrR.Auto = JrInsert(DB, JrMonth, jrR)

                    Dim Dup As Integer = CInt(myVal(My_SELECT(myCon, "SELECT IFNULL(MAX(jy_dup), 0) AS dup FROM " & JyMonth & " WHERE jy_jrauto = @Auto", DB,
                                                              New With {.Auto = jrR.Auto}).Rows(0)("dup")))
                    For Each L As BatchLine In Orders
                        If Not chk_Duplicate.Checked AndAlso JyExists(DB, JyMonth, jrR.Auto, L.Code) Then Continue For
                        Dup += 1
                        JyInsert(DB, JyMonth, jrR, Dup, L)
                    Next
                End If

                For Each L As BatchLine In Prns
                    OdrInsert(jrR, Ibymd, L)
                Next
            Next
        Finally
            pnlBar.Visible = False
        End Try

        Msg("저장되었습니다.!!", MessageBoxButtons.OK, 1, "")
        mCancel()
    End Sub

    ''' <summary>The day's inpatient visit of the patient in JrMonth (0 when there is none).</summary>
    Private Function JrAutoOfDay(DB As String, JrMonth As String, jrR As jrRecord) As Long
        Dim DT As DataTable = My_SELECT(myCon, "SELECT jr_auto FROM " & JrMonth &
                                               " WHERE jr_saup = @Saup AND jr_weibgu = @Weibgu AND jr_chart = @Chart AND jr_ymd = @Ymd AND jr_dc <> '1'" &
                                               " ORDER BY jr_auto LIMIT 1", DB,
                                        New With {.Saup = jrR.Saup, .Weibgu = jrR.Weibgu, .Chart = jrR.Chart, .Ymd = jrR.Ymd})
        If DT.Rows.Count = 0 Then Return 0
        Return CLng(DT.Rows(0)("jr_auto"))
    End Function

    ''' <summary>Writes the visit and gives its jr_auto.</summary>
    Private Function JrInsert(DB As String, JrMonth As String, jrR As jrRecord) As Long
        DpExecute(myCon, "INSERT INTO " & JrMonth &
                         " (jr_saup, jr_weibgu, jr_chart, jr_yuhyung, jr_jinchal, jr_dd, jr_ymd, jr_time, jr_suname, jr_sex, jr_age," &
                         "  jr_username, jr_sisulkiho, jr_jongbl, jr_dc, jr_indate, jr_insign, jr_docsign)" &
                         " VALUES (@Saup, @Weibgu, @Chart, @Yuhyung, @Jinchal, @Dd, @Ymd, @Time, @Suname, @Sex, @Age," &
                         "  @UserName, @Kiho, @Jongbl, '0', DATE_FORMAT(NOW(), '%Y%m%d%H%i%s'), @InSign, @DocSign)",
                  New With {.Saup = jrR.Saup, .Weibgu = jrR.Weibgu, .Chart = jrR.Chart, .Yuhyung = If(jrR.Yuhyung, ""), .Jinchal = If(jrR.Jinchal, ""),
                            .Dd = Mid(jrR.Ymd, 7, 2), .Ymd = jrR.Ymd, .Time = Format(Now, "HHmm"), .Suname = If(jrR.Suname, ""), .Sex = If(jrR.Sex, ""),
                            .Age = jrR.Age, .UserName = mUsrR.ID, .Kiho = If(KBYS.Kiho, ""), .Jongbl = If(KBYS.Jongbl, ""),
                            .InSign = If(EMRSignAuto, ""), .DocSign = If(EMRDocSignAuto, "")}, DB)
        Return CLng(My_SELECT(myCon, "SELECT LAST_INSERT_ID() AS id", DB).Rows(0)("id"))
    End Function

    ''' <summary>True when the visit already holds a live order of the code.</summary>
    Private Function JyExists(DB As String, JyMonth As String, jrAuto As Long, Code As String) As Boolean
        Return My_SELECT(myCon, "SELECT 1 FROM " & JyMonth & " WHERE jy_jrauto = @Auto AND jy_yscode = @Code AND jy_dc <> '1' LIMIT 1", DB,
                         New With {.Auto = jrAuto, .Code = Code}).Rows.Count > 0
    End Function

    ''' <summary>Writes one order row of the visit.</summary>
    Private Sub JyInsert(DB As String, JyMonth As String, jrR As jrRecord, Dup As Integer, L As BatchLine)
        DpExecute(myCon, "INSERT INTO " & JyMonth &
                         " (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dd, jy_dup, jy_yscode, jy_myung," &
                         "  jy_ilto, jy_haesu, jy_chongto, jy_htoyak, jy_yongbup, jy_chamgo, jy_hcode, jy_mcode, jy_danga, jy_kumak, jy_tewonyak," &
                         "  jy_dc, jy_send, jy_username, jy_docuser, jy_docdate, jy_orderday, jy_orderchongto, jy_ordernumber)" &
                         " VALUES (@JrAuto, @Saup, @Weibgu, @Chart, @Yuhyung, @Jinchal, @Ymd, @Dd, @Dup, @Code, @Myung," &
                         "  @Ilto, @Haesu, @Chongto, @Htoyak, @Yongbup, @Chamgo, @hCode, @mCode, @Danga, @Kumak, @TewonYak," &
                         "  '0', 'N', @UserName, @UserName, DATE_FORMAT(NOW(), '%Y%m%d%H%i%s'), @Ymd, @Chongto, @OrderNumber)",
                  New With {.JrAuto = jrR.Auto, .Saup = jrR.Saup, .Weibgu = jrR.Weibgu, .Chart = jrR.Chart, .Yuhyung = If(jrR.Yuhyung, ""),
                            .Jinchal = If(jrR.Jinchal, ""), .Ymd = jrR.Ymd, .Dd = Mid(jrR.Ymd, 7, 2), .Dup = Dup, .Code = L.Code, .Myung = L.Myung,
                            .Ilto = L.Ilto, .Haesu = L.Haesu, .Chongto = L.Chongto, .Htoyak = Format(L.Ilto / L.Haesu, "0.####"),
                            .Yongbup = L.Yongbup, .Chamgo = L.Chamgo, .hCode = L.hCode, .mCode = L.mCode, .Danga = L.Danga, .Kumak = L.Kumak,
                            .TewonYak = If(L.TewonYak, "1", "0"), .UserName = mUsrR.ID,
                            .OrderNumber = Format(Dup, "00000") & jrR.Ymd & Format(Now, "HHmmssfff")}, DB)
    End Sub

    ''' <summary>Writes one PRN order of the patient's stay (admitted Ibymd).</summary>
    Private Sub OdrInsert(jrR As jrRecord, Ibymd As String, L As BatchLine)
        DpExecute(myCon, "INSERT INTO odr (or_saup, or_chart, or_ibymd, or_ymd, or_eymd, or_gubun, or_code, or_myung, or_ilto, or_haesu," &
                         "  or_chongto, or_yongbup, or_chamgo, or_dc, or_username)" &
                         " VALUES (@Saup, @Chart, @Ibymd, @Symd, @Eymd, @Gubun, @Code, @Myung, @Ilto, @Haesu, @Chongto, @Yongbup, @Chamgo, '0', @UserName)",
                  New With {.Saup = jrR.Saup, .Chart = jrR.Chart, .Ibymd = Ibymd, .Symd = L.Symd, .Eymd = L.Eymd, .Gubun = If(L.Code = "", "D", "C"),
                            .Code = L.Code, .Myung = L.Myung, .Ilto = CStr(L.Ilto), .Haesu = CStr(L.Haesu), .Chongto = CStr(L.Chongto),
                            .Yongbup = L.Yongbup, .Chamgo = L.Chamgo, .UserName = L.UserName}, WSREC.DBDir)
    End Sub

End Class
