' Writes the edits and discontinuations made in the code-list grid back to the database.
' jyUpdateInsert walks the grid rows and turns each into a codeListRecord with spreadToType.
' spreadToType compares the row's cell values with the stored record and with cell tags to decide
' whether the row is DC'd, changed, or untouched. DC'd rows are flagged in their jy row and then
' carried by DeletedUpdate (which calls ptListDelete first) into the month-suffixed ch, la and sy
' tables and several fixed tables. Changed rows are rewritten and handed to jyUpdate. Table names
' come from the first six characters of the row's yyyymmdd date, so each row is written to the
' tables of its own month.
Imports ComPublic.clsComFn
Imports pelnodexModCommon.modCommon
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ComPublic
Imports pelnodexModCommon
Imports ComPublic.clsComFn.clsComFn
Imports DevComponents.DotNetBar.Controls
Imports pelnodexControls
Imports FarPoint.Win.Spread
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexCalculateStructure
Imports pelnodexModels
Imports MySql.Data.MySqlClient

Partial Public Class frmCodeList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Escapes a string for the single-quoted literals that the concatenated SQL below builds. A
    ''' Nothing input becomes an empty string, so the result is never Nothing.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Reads one grid row into a codeListRecord and sets deleteIndex, changeIndex, jiwonIndex and
    ''' OutageCheck by comparing the row with the stored line. As a side effect it sets the
    ''' form-level chkChgBool when the row needs saving.
    ''' </summary>
    Private Function spreadToType(Row As Integer) As codeListRecord
        spreadToType = New codeListRecord

        With spreadToType

            Dim sh = sprList.Sheets(0)
                ' The "C" checkbox column marks the row for DC. Any value other than True,
                ' including an empty cell, gives "0".
                .deleteIndex = IIf(sh.Cells(Row, sh.Columns("C").Index).Value = True, "1", "0")

                '코드
                .ysCode = Trim(CStr(sh.Cells(Row, sh.Columns("코드").Index).Value))
                '명칭
                .ysMyung = Trim(CStr(sh.Cells(Row, sh.Columns("명칭").Index).Value))

                ' The tag on the 명칭 cell holds a separate name value. chk2 compares it with the
                ' cell value to detect a renamed line.
                Dim ysMyungTag As String = Trim(CStr(sh.Cells(Row, sh.Columns("명칭").Index).Tag))

                '보험구분
                .Gu = Strings.Left(Trim(CStr(sh.Cells(Row, sh.Columns("G").Index).Value)), 1)
                ' Only the first character of the code is kept, and any code outside this list
                ' becomes "0". For example "3" or a blank cell gives "0". The test uses UCase, so
                ' a lowercase "a" passes but is stored as typed.
                Select Case UCase(.Gu)
                    Case "1", "2", "4", "5", "6", "7", "8", "9", "A", "B"
                    Case Else
                        .Gu = "0"
                End Select

                '예
                .Wecode = Strings.Left(Trim(CStr(sh.Cells(Row, sh.Columns("예").Index).Value)), 2)

                '일투
                .Ilto = CDbl(NumericV(sh.Cells(Row, sh.Columns("일투").Index), 0))

                '수량
                .Haesu = CInt(NumericV(sh.Cells(Row, sh.Columns("D").Index), 0))

                '총량
                .Chongto = CInt(NumericV(sh.Cells(Row, sh.Columns("총").Index), 0))

                '용법
                .Yongbup = Trim(CStr(sh.Cells(Row, sh.Columns("용법").Index).Value))
                '가루X(묵나물)
                .notPulv = IIf(sh.Cells(Row, sh.Columns("가루x").Index).Value, "1", "0")

                ' An empty tag is treated as "0" so that it compares equal to an unchecked box,
                ' which notPulv also stores as "0".
                Dim notPulvTag As String = Trim(CStr(sh.Cells(Row, sh.Columns("가루x").Index).Tag))

                If notPulvTag = "" Then
                    notPulvTag = "0"
                End If

                ' Unlike notPulv and giwang, an unchecked 따로포장 box yields "" rather than "0", and
                ' its tag gets no default.
                .따로포장 = IIf(sh.Cells(Row, sh.Columns("따로포장").Index).Value, "1", "")

                Dim 따로포장tag As Object = sh.Cells(Row, sh.Columns("따로포장").Index).Tag

                '타병원약
                .giwang = IIf(sh.Cells(Row, sh.Columns("타상병진료").Index).Value, "1", "0")

                Dim giwangTag As Object = sh.Cells(Row, sh.Columns("타상병진료").Index).Tag

                ' Same defaulting as notPulvTag, so an empty tag matches an unchecked 타상병진료 box.
                If giwangTag = "" Then
                    giwangTag = "0"
                End If

                '참고사항
                .Chamgo = Trim(sh.Cells(Row, sh.Columns("참고사항").Index).Value)
                '사용자
                .User = Trim(sh.Cells(Row, sh.Columns("사용자").Index).Value)
                '구분
                .gubunIndex = Trim(sh.Cells(Row, sh.Columns("구분").Index).Value)
                'Auto
                .jyAuto = CDbl(NumericV(sh.Cells(Row, sh.Columns("Auto").Index), 0))
                'Dup
                .jyDup = CInt(NumericV(sh.Cells(Row, sh.Columns("Dup").Index), 0))
                '일자
                .Ymd = Replace(Trim(CStr(sh.Cells(Row, sh.Columns("일자").Index).Value)), "-", "")
                '항
                .hCode = Trim(sh.Cells(Row, sh.Columns("항").Index).Value)
                '목
                .mCode = Trim(sh.Cells(Row, sh.Columns("목").Index).Value)
                '부서
                .bCode = Trim(sh.Cells(Row, sh.Columns("부서").Index).Value)
                '지원
                .jCode = Trim(sh.Cells(Row, sh.Columns("지원").Index).Value)
                'JrAuto
                .jrAuto = CDbl(NumericV(sh.Cells(Row, sh.Columns("jrAuto").Index), 0))
                '일수구분
                .dayGubun = Trim(sh.Cells(Row, sh.Columns(" ").Index).Value)
                '보험구분 전
                .pGu = Strings.Left(Trim(CStr(sh.Cells(Row, sh.Columns("G.").Index).Value)), 1)
                ' The "G." column holds the earlier 보험구분 and is normalized by the same rule as Gu.
                ' Comparing Gu with pGu later decides whether jy_gu is rewritten.
                Select Case UCase(.pGu)
                    Case "1", "2", "4", "5", "6", "7", "8", "9", "A", "B"
                    Case Else
                        .pGu = "0"
                End Select
                Dim pJyIndex = $"{JyIndex}{Strings.Left(.Ymd, 6)}"
                '실 코드리스트 이전 데이터
                Dim prvJyData = GetPrevJyRecord(.Ymd, .ysCode, CLng(.jyAuto))
                ' The p-prefixed values come from the stored record found by date, code and
                ' jyAuto. The change tests below therefore compare against what is saved, not
                ' against earlier grid contents.
                .pWecode = prvJyData.Wecode
                .pIlto = prvJyData.Ilto
                .pHaesu = prvJyData.Haesu
                .pChongto = prvJyData.Chongto
                .pYongbup = prvJyData.Yongbup
                .pChamgo = prvJyData.Chamgo

                '일회투약량
                .phToyak = CDbl(NumericV(sh.Cells(Row, sh.Columns("일회투약량").Index), 0))
                ' Quantities below the minimum are raised to 1 before the comparisons and the
                ' division. An entered 0 therefore compares as 1, and Haesu can never be zero in
                ' the division below.
                If .Ilto <= 0 Then .Ilto = 1
                If .Haesu < 1 Then .Haesu = 1


                ' Per-dose amount is Ilto divided by Haesu, passed through RoundD with 4. For
                ' example, Ilto 3 and Haesu 2 give 1.5.
                Dim dTMP As Double = .Ilto / .Haesu
                .hToyak = CStr(CStr(RoundD(dTMP, 4)))

                .changeIndex = "0"
                .jiwonIndex = "0"

                ' chk1 covers quantity changes, and chk2 covers text and checkbox changes judged
                ' against the stored values or the cell tags.
                Dim chk1 As Boolean = (.Ilto <> .pIlto) OrElse (.Haesu <> .pHaesu) OrElse (.Chongto <> .pChongto)
                Dim chk2 = (.ysMyung <> ysMyungTag) OrElse (.Yongbup <> .pYongbup) OrElse (.Chamgo <> .pChamgo) OrElse (.notPulv <> notPulvTag) OrElse (.따로포장 <> 따로포장tag) OrElse (.giwang <> giwangTag)

                ' Any difference marks the row changed. A quantity change also sets OutageCheck
                ' and jiwonIndex, and a text or flag change sets only jiwonIndex. A change in 보험구분
                ' or 예 alone sets changeIndex and leaves jiwonIndex "0".
                If chk1 Or chk2 Or (.Gu <> .pGu) Or (.Wecode <> .pWecode) Then
                    .changeIndex = "1"
                    If chk1 Then
                        .OutageCheck = True
                        .jiwonIndex = "1"
                    End If

                    If chk2 Then
                        .jiwonIndex = "1"
                    End If
                End If

                ' chkChgBool is only ever set to True here and is never cleared in this method.
                If (.deleteIndex = "1") OrElse (.changeIndex = "1") Then
                    chkChgBool = True
                End If
        End With
    End Function

    ''' <summary>
    ''' Recomputes jr_gyobu for one visit row as a MySQL boolean (1 or 0). The value is true when
    ''' any line of that visit with matching chart, date and weibgu has jy_etc15 '1', gu other than
    ''' 'M', and is not DC'd. Callers run it after the jy rows are saved, so lines just DC'd no
    ''' longer count.
    ''' </summary>
    Private Sub JrUpdate_Addorder(jrTbl As String, jyTbl As String, Auto As Double)
        Dim WRITE_SQL = ""
        Dim DBDir = JinDB

        WRITE_SQL = $"
UPDATE {jrTbl} SET 
 jr_gyobu = EXISTS(
    SELECT 1 FROM {jyTbl}
    WHERE jy_jrauto = jr_auto
    AND jy_chart = jr_chart
    AND jy_ymd = jr_ymd
    AND jy_weibgu = jr_weibgu
    AND jy_etc15 = '1'
    AND jy_gu <> 'M'
    AND jy_dc <> '1') "

        WRITE_SQL += $" 
WHERE jr_auto = {Auto} "

        My_EXECUTE(myCon, WRITE_SQL, DBDir)
    End Sub

    ''' <summary>
    ''' Sends a single delete notice for the whole batch, and only when rows were DC'd, the
    ''' prescription data has not been moved, and the patient's Weibgu is "1".
    ''' </summary>
    Private Sub DeleteMessageSend(del_cl_list As List(Of codeListRecord))
        If del_cl_list.Count > 0 AndAlso Not PrescriptionDataMoved AndAlso Trim(_calcRecord.Weibgu) = "1" Then
            Dim sDateList As New List(Of String)
            del_cl_list.ForEach(
            Sub(x)
                If Not sDateList.Contains(x.Ymd) Then
                    sDateList.Add(x.Ymd)
                End If
            End Sub)

            If sDateList.Count Then
                sDateList.Sort()
                ' The code, name and department of the first DC'd row stand for the whole batch.
                ' The dates are passed as a distinct list together with its smallest and largest
                ' values.
                Dim x = del_cl_list(0)
                DeleteMessageSending(_calcRecord, bsCode,
                                 x.ysCode, x.ysMyung, x.bCode,
                                 True, sDateList.Min, sDateList.Max, sDateList)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Carries the DC of one line into the related tables. When PrescriptionDataMoved is set it
    ''' returns before touching anything.
    ''' </summary>
    Private Sub DeletedUpdate(clR As codeListRecord, Ymd As String, Saup As String, Weibgu As String, Chart As String, jyTbl As String, chTbl As String, laTbl As String, syTbl As String, Optional signFile As String = "")
        Dim WRITE_SQL As String

        Dim gyobu = Sub(Flag As Boolean)
                    End Sub

        If PrescriptionDataMoved Then
            gyobu(False)
            Return
        End If

        ' The cascade runs when EMRJINSU is not 2, or when it is 2 and Weibgu is "2". In every
        ' other case only the final gyobu check below applies.
        If Not EMRJINSU = 2 Or ((EMRJINSU = 2) And (Trim(Weibgu) = "2")) Then
            ' ptListDelete runs first because it reads the ch rows while they are still not DC'd.
            ptListDelete(chTbl, Saup, Weibgu, Chart, Ymd, clR.jyAuto)
            ' When a ch row linked through joje is found, its outage is set to DC with the line's
            ' quantities before the ch rows themselves are flagged.
            Dim prvCHauto As Integer = CInt(clsJiwon.YakGuk.GetChAutoFromJoje(chTbl, clR.jrAuto, clR.jyAuto, clR.bCode, Hanbang))
            If prvCHauto > 0 Then
                clsJiwon.YakGuk.DCOutageSetting(chTbl, prvCHauto, "DC", clR.Ilto, clR.Haesu, clR.Chongto)
            End If
            ' Only ch rows of this visit, line and department whose ch_outage is 0 or 1 are
            ' flagged; rows with any other outage value are left as they are.
            WRITE_SQL = " UPDATE " & chTbl & " SET "
            WRITE_SQL = WRITE_SQL & " ch_dc = '1' "
            WRITE_SQL = WRITE_SQL & " WHERE ch_jrauto = " & clR.jrAuto & " "
            WRITE_SQL = WRITE_SQL & " AND ch_jyauto = " & clR.jyAuto & " "
            WRITE_SQL = WRITE_SQL & " AND ch_gubun = '" & SqlText(clR.bCode) & "' "
            WRITE_SQL = WRITE_SQL & " AND ch_outage IN (0, 1) "
            My_EXECUTE(myCon, WRITE_SQL, WSREC.DBDir)

            WRITE_SQL = " UPDATE breport SET "
            WRITE_SQL = WRITE_SQL & " bre_dc = '1' "
            WRITE_SQL = WRITE_SQL & " WHERE bre_jrauto = " & clR.jrAuto & " "
            WRITE_SQL = WRITE_SQL & " AND bre_ymd = '" & SqlText(Ymd) & "' "
            WRITE_SQL = WRITE_SQL & " AND bre_jyauto = " & clR.jyAuto
            My_EXECUTE(myCon, WRITE_SQL, WSREC.DBDir)

            ' The la table is touched only when Setup75 is "Y" and the department code is "03".
            If UCase(Trim(WSREC.Setup75)) = "Y" And Trim(clR.bCode) = "03" Then '재활
                WRITE_SQL = " UPDATE " & laTbl & " SET "
                WRITE_SQL = WRITE_SQL & " la_dc = '1' "
                WRITE_SQL = WRITE_SQL & " WHERE la_jyauto = " & clR.jyAuto & " "
                My_EXECUTE(myCon, WRITE_SQL, WSREC.DBDir)
            End If

            '검사 혈액
            If Trim(clR.hCode) = "02" And Strings.Left(clR.mCode, 1) = "9" Then
                ' For lines with hCode "02" and an mCode starting with "9", fd rows are deleted
                ' outright rather than flagged.
                WRITE_SQL = " DELETE FROM fd "
                WRITE_SQL = WRITE_SQL & " WHERE fd_jyauto = " & clR.jyAuto & " "
                WRITE_SQL = WRITE_SQL & " AND fd_chart = '" & SqlText(Chart) & "' "
                WRITE_SQL = WRITE_SQL & " AND fd_ymd = '" & SqlText(Ymd) & "' "
                My_EXECUTE(myCon, WRITE_SQL, WSREC.DBDir)
            End If

            '혈액사용   ' 적출혈액 ' 제제혈액 ' 수혈
            If Trim(clR.hCode) = "08" And (Trim(clR.mCode) = "30" Or Trim(clR.mCode) = "31" Or Trim(clR.mCode) = "32") And UCase(Trim(WSREC.Setup75)) = "Y" Then
                ' Applies only when hCode is "08", mCode is 30, 31 or 32, and Setup75 is "Y". The
                ' date is matched against the eight characters of bo_key starting at position 21.
                WRITE_SQL = " UPDATE bloodout SET "
                WRITE_SQL = WRITE_SQL & " bo_dc = '1' "
                WRITE_SQL = WRITE_SQL & " WHERE bo_jrauto = " & clR.jrAuto & " "
                WRITE_SQL = WRITE_SQL & " AND MID(bo_key, 21, 8) = '" & SqlText(Ymd) & "' "
                WRITE_SQL = WRITE_SQL & " AND bo_jyauto = " & clR.jyAuto & " "
                My_EXECUTE(myCon, WRITE_SQL, WSREC.DBDir)
            End If

            '동의서,핸드북
            WRITE_SQL = " UPDATE " & syTbl & " SET "
            ' The DC time is written as yyyymmddhhmmss. This update goes to JinDB, while most of
            ' the others go to WSREC.DBDir.
            WRITE_SQL = WRITE_SQL & " sy_dc = '1', "
            WRITE_SQL = WRITE_SQL & " sy_deletetime = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
            WRITE_SQL = WRITE_SQL & " sy_dcsign = '" & SqlText(EMRSIGNAUTO) & "', "
            WRITE_SQL = WRITE_SQL & " sy_deleteuser = '" & SqlText(CurrentUser.ID) & "' "
            WRITE_SQL = WRITE_SQL & " WHERE sy_jyauto = " & clR.jyAuto & " "
            My_EXECUTE(myCon, WRITE_SQL, JinDB)

            gyobu(False)

            '민통
            '민통 동일처방 삭제 확인 후 전송에 사용
            '처방고유번호만 남았을 때는 삭제전송해도 되나 남아있다면 수정전송해야한다.
            If Trim(Weibgu) = "1" Then
                ' md rows are flagged only for Weibgu "1" and only for saup 01 to 04, matched by
                ' line, chart, date and ysCode.
                WRITE_SQL = " UPDATE md SET "
                WRITE_SQL = WRITE_SQL & " md_dc = '1' "
                WRITE_SQL = WRITE_SQL & " WHERE md_saup IN ( '01', '02', '03', '04' ) "
                WRITE_SQL = WRITE_SQL & " AND md_jyauto = " & clR.jyAuto & " "
                WRITE_SQL = WRITE_SQL & " AND md_chart = '" & SqlText(Chart) & "' "
                WRITE_SQL = WRITE_SQL & " AND md_ymd = '" & SqlText(Ymd) & "' "
                WRITE_SQL = WRITE_SQL & " AND md_yscode = '" & SqlText(ysCode) & "' "
                My_EXECUTE(myCon, WRITE_SQL, WSREC.DBDir)

                '예약 취소
                If UCase(WSREC.Setup153) = "Y" Then
                    ' Reservation rows are cancelled only when Setup153 is "Y". The ps_dc <> '1'
                    ' test keeps an earlier cancellation's time and user.
                    WRITE_SQL = " UPDATE ptschedule SET "
                    WRITE_SQL = WRITE_SQL & " ps_dc = '1', "
                    WRITE_SQL = WRITE_SQL & " ps_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                    WRITE_SQL = WRITE_SQL & " ps_dcuser = '" & SqlText(CurrentUser.ID) & "', "
                    WRITE_SQL = WRITE_SQL & " ps_dccert = '' "
                    WRITE_SQL = WRITE_SQL & " WHERE ps_jyauto = " & clR.jyAuto & " "
                    WRITE_SQL = WRITE_SQL & " AND ps_chart = '" & SqlText(Chart) & "' "
                    WRITE_SQL = WRITE_SQL & " AND ps_ymd = '" & SqlText(Ymd) & "' "
                    WRITE_SQL = WRITE_SQL & " AND ps_dc <> '1' "
                    My_EXECUTE(myCon, WRITE_SQL, WSREC.DBDir)
                End If
            End If

            ' If no non-DC line is left for the visit, jr_etc3 and jr_etc4 are both set to '2'.
            ' The jr table name here is built from "jr" plus the year-month.
            JrUpdate_PickupActing(clR.Ymd, clR.jrAuto, clR.jyAuto)
            If Not clsPA.jyExistExceptDCFROMjrauto(jyTbl, clR.jrAuto, JinDB) Then
                Dim jrTbl = "jr" & Strings.Left(Ymd, 6)

                WRITE_SQL = "UPDATE " & jrTbl & " SET "
                WRITE_SQL += " jr_etc3 = '2', "
                WRITE_SQL += " jr_etc4 = '2' "
                WRITE_SQL += $" WHERE jr_auto = {clR.jrAuto} "
                My_EXECUTE(myCon, WRITE_SQL, JinDB)
            End If
        End If

        ' This check runs even when the cascade above was skipped, but not after the early return
        ' for moved data.
        If EMRJINSU > 0 And Trim(Weibgu) = "1" Then
            gyobu(True)
        End If
    End Sub

    ''' <summary>
    ''' Finds the not-yet-DC'd ch rows with gubun '04' for one visit and line, then DCs the ptlist
    ''' and ptprogress rows tied to each of them by ch_auto. With the default jyAuto of 0, only ch
    ''' rows whose ch_jyauto is 0 match.
    ''' </summary>
    Private Sub ptListDelete(chTbl As String, Saup As String, Weibgu As String, Chart As String, Ymd As String, Optional jyAuto As Double = 0)
        Dim WRITE_SQL As String
        Dim wtDv = " SELECT * FROM " & chTbl & " "
        wtDv = wtDv & " WHERE ch_saup = '" & SqlText(Saup) & "' "
        wtDv = wtDv & " AND ch_weibgu = '" & SqlText(Weibgu) & "' "
        wtDv = wtDv & " AND ch_chart = '" & SqlText(Chart) & "' "
        wtDv = wtDv & " AND ch_ymd = '" & SqlText(Ymd) & "' "
        wtDv = wtDv & " AND ch_gubun = '04' "
        wtDv = wtDv & " AND ch_jyauto = " & jyAuto & " "
        wtDv = wtDv & " AND ch_dc <> '1' "

        Dim wtDt As DataTable = My_SELECT(myCon, wtDv, WSREC.DBDir)

        If wtDt.Rows.Count > 0 Then
            For Each wtRow As DataRow In wtDt.Rows
                Dim chAuto As Double = CType(wtRow("ch_auto"), Double)
                ' Rows with a ch_auto of 0 are skipped, so no ptlist or ptprogress row is matched
                ' on a zero key.
                If chAuto <> 0 Then
                    Dim yscode = Trim(CType(wtRow("ch_yscode") & "", String))
                    WRITE_SQL = " UPDATE ptlist SET "
                    WRITE_SQL = WRITE_SQL & " pl_dc = '1' "
                    WRITE_SQL = WRITE_SQL & " WHERE pl_ymd = '" & SqlText(Ymd) & "' "
                    WRITE_SQL = WRITE_SQL & " AND pl_chauto = " & chAuto & " "
                    WRITE_SQL = WRITE_SQL & " AND pl_yscode = '" & SqlText(yscode) & "' "
                    WRITE_SQL = WRITE_SQL & " AND pl_dc <> '1' "
                    My_EXECUTE(myCon, WRITE_SQL, WSREC.DBDir)

                    WRITE_SQL = " UPDATE ptprogress SET "
                    WRITE_SQL = WRITE_SQL & " pp_dc = '1', "
                    WRITE_SQL = WRITE_SQL & " pp_dcsign = '" & SqlText(EMRSIGNAUTO) & "', "
                    WRITE_SQL = WRITE_SQL & " pp_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                    WRITE_SQL = WRITE_SQL & " pp_dcuser = '" & SqlText(CurrentUser.ID) & "', "
                    WRITE_SQL = WRITE_SQL & " pp_dccert = '' "
                    WRITE_SQL = WRITE_SQL & " WHERE pp_ymd = '" & SqlText(Ymd) & "' "
                    WRITE_SQL = WRITE_SQL & " AND pp_chauto = " & chAuto & " "
                    WRITE_SQL = WRITE_SQL & " AND pp_chart = '" & SqlText(Chart) & "' "
                    WRITE_SQL = WRITE_SQL & " AND pp_dc <> '1' "
                    My_EXECUTE(myCon, WRITE_SQL, WSREC.DBDir)
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Loads the stored jy row by jyAuto and records it in the sy table through syTableInsert,
    ''' using "han" or "jinryo" depending on Hanbang. When the current user's Bu is "06", the user's
    ''' own Jinchal and sign are passed as the second signer. Otherwise the visit's Jinchal is used
    ''' and the second sign is empty.
    ''' </summary>
    Private Sub InsertSy(logGubun As String, syTbl As String, jyTbl As String, ByVal jr As clsCalculateStructure.jrRecord, ByVal cl As codeListRecord)
        Dim jyd = pelnodexModCommon.JyData.GetModel(JinDB, jyTbl, "*", $"AND jy_auto = {cl.jyAuto}")

        syTableInsert(If(Hanbang, "han", "jinryo"),
                  jr, jyd, syTbl,
                  logGubun, "코드처방내역",
                  If(CurrentUser.Bu = "06", CurrentUser.Jinchal, jr.Jinchal),
                  EMRSIGNAUTO, If(CurrentUser.Bu = "06", EMRSIGNAUTO, ""),
                  CurrentUser.ID, Hanbang)
    End Sub

    ''' <summary>
    ''' The save of 변경, run inside the transaction btnChange_Click hands it to. Every row marked for DC
    ''' or changed is written to its jy row first (jy_dc, or the new values) and then carried into the
    ''' related tables (DeletedUpdate / jyUpdate). Each visit touched gets its jr_gyobu recomputed, each
    ''' day touched its department summaries re-evaluated, and one notice goes out for the DC'd rows.
    ''' </summary>
    Private Sub jyUpdateInsert()
        Dim delList As New List(Of codeListRecord)
        Dim visits As New Dictionary(Of Double, String())
        Dim days As New Dictionary(Of String, String)

        For r As Integer = 0 To sprList.Sheets(0).RowCount - 1
            ' Rows whose first cell is not tagged with a jyRecord are skipped before spreadToType
            ' reads them.
            If Not TypeOf sprList.Sheets(0).Cells(r, 0).Tag Is jyRecord Then Continue For
            Dim clR As codeListRecord = spreadToType(r)
            ' Rows that are neither DC'd nor changed are skipped entirely, so they add no visit or
            ' day to the follow-up passes.
            If clR.deleteIndex <> "1" AndAlso clR.changeIndex <> "1" Then Continue For

            ' The first six characters of Ymd, the year and month of a yyyymmdd value, select this
            ' row's monthly tables.
            Dim ym As String = Strings.Left(clR.Ymd, 6)
            Dim jyTbl As String = JyIndex & ym
            Dim chTbl As String = Tbl("ch") & ym
            Dim laTbl As String = Tbl("la") & ym
            Dim syTbl As String = "sy" & ym
            Dim sql As String

            ' The jy_dc <> '1' test leaves an already DC'd line's DC time and user unchanged. The
            ' cascade and the notice still run for that row.
            If clR.deleteIndex = "1" Then
                sql = $"
UPDATE {jyTbl} SET
  jy_dc = '1'
, jy_dcdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, jy_dcuser = @User
, jy_dcsign = @Sign
, jy_dccert = ''
WHERE jy_auto = @Auto
AND jy_dc <> '1' "
                ' jyAuto is held as a Double and converted to Long for the parameter.
                DpExecute(myCon, sql, New With {.User = CurrentUser.ID & "", .Sign = EMRSIGNAUTO & "", .Auto = CLng(clR.jyAuto)}, JinDB)
                DeletedUpdate(clR, clR.Ymd, _calcRecord.Saup, _calcRecord.Weibgu, _calcRecord.Chart, jyTbl, chTbl, laTbl, syTbl, EMRSIGNFILE)
                delList.Add(clR)
            Else
                ' The 보험구분 and 예 codes are written only when they were changed in the row; the grid
                ' shows them reduced to their first characters.
                sql = $"
UPDATE {jyTbl} SET
  jy_myung = @Myung
, jy_gu = IF(@GuChanged, @Gu, jy_gu)
, jy_wecode = IF(@WecodeChanged, @Wecode, jy_wecode)
, jy_ilto = @Ilto
, jy_haesu = @Haesu
, jy_chongto = @Chongto
, jy_htoyak = @Htoyak
, jy_yongbup = @Yongbup
, jy_chamgo = @Chamgo
, jy_notpulv = @NotPulv
, jy_etc26 = @Etc26
, jy_giwang = @Giwang
, jy_changed = '1'
, jy_changeymd = DATE_FORMAT(now(),'%Y%m%d%H%i%s')
, jy_upuser = @User
, jy_upsign = @Sign
WHERE jy_auto = @Auto "
                ' GuChanged and WecodeChanged are sent as booleans and drive the IF expressions in
                ' the SQL.
                DpExecute(myCon, sql, New With {.Myung = clR.ysMyung & "", .GuChanged = clR.Gu <> clR.pGu, .Gu = clR.Gu & "",
                                                .WecodeChanged = clR.Wecode <> clR.pWecode, .Wecode = clR.Wecode & "",
                                                .Ilto = clR.Ilto, .Haesu = clR.Haesu, .Chongto = clR.Chongto, .Htoyak = CStr(clR.hToyak),
                                                .Yongbup = clR.Yongbup & "", .Chamgo = clR.Chamgo & "", .NotPulv = clR.notPulv & "",
                                                .Etc26 = clR.따로포장 & "", .Giwang = clR.giwang & "",
                                                .User = CurrentUser.ID & "", .Sign = EMRSIGNAUTO & "", .Auto = CLng(clR.jyAuto)}, JinDB)
                jyUpdate(_calcRecord, clR, jyTbl, chTbl, laTbl, syTbl)
            End If

            ' Keying by jrAuto collapses several changed lines of one visit into a single jr_gyobu
            ' update, so a visit is recomputed once.
            visits(clR.jrAuto) = {JrIndex & ym, jyTbl}
            ' Keying by Ymd makes gdSave run once per distinct day, using that day's monthly ch
            ' table.
            days(clR.Ymd) = chTbl
        Next

        ' These passes run after every row has been written, so the recomputations see all DCs and
        ' changes made in this save.
        For Each v In visits
            JrUpdate_Addorder(v.Value(0), v.Value(1), v.Key)
        Next
        For Each d In days
            gdSave(_calcRecord, d.Key, d.Value)
        Next
        DeleteMessageSend(delList)
    End Sub

End Class
