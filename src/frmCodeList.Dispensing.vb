' Saves one edited code-list row and the records that depend on it. jyUpdate is the entry point.
' It runs the checkingBox closure (chUpdate, then optionally fdUpdate and BloodOutSave), writes
' the md and pickup flags, and finishes with jyReduceInsert. Which steps run depends on
' PrescriptionDataMoved, EMRJINSU and jrR.Weibgu. Monthly tables are named by a prefix plus the
' first six characters of Ymd. All statements share the form-level myCon connection and the WSREC
' settings, choosing either WSREC.DBDir or JinDB as the target. gdSave separately refreshes the gd
' status tables for each gubun from ch or breport rows.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon.clsKicho
Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon
Imports pelnodexModCommon.clsPA
Imports pelnodexModCommon.clsJiwon.YakGuk
Imports pelnodexModCommon.clsJiwon

Partial Public Class frmCodeList
    Inherits DevComponents.DotNetBar.OfficeForm
    ''' <summary>
    ''' The tables to use are passed in by the caller. Each ordered step below reads rows written by
    ''' the step before it, so the steps should not be reordered.
    ''' </summary>
    Private Sub jyUpdate(jrR As jrRecord, clR As codeListRecord, jyTbl As String, chTbl As String, laTbl As String, syTbl As String)
        Dim sql As String
        Call clsKicho.mCodeSeek(Hanbang, clR.Yongbup, clR.hCode, clR.mCode)
        ' Every part of the closure is gated by jiwonIndex being "1"; otherwise calling it does
        ' nothing. chUpdate always runs first inside it. fdUpdate and BloodOutSave only fire when
        ' Ilto differs from pIlto, so an unchanged daily amount never touches fd or bloodout.
        Dim checkingBox = Sub()
                              If Trim(clR.jiwonIndex) = "1" Then
                                  Call chUpdate(jrR, clR, chTbl)
                                  ' fdUpdate is suppressed when Setup202 is "Y" and the visit Ymd
                                  ' is on or after Setup203 (string comparison). Otherwise it
                                  ' needs hCode "02", an mCode beginning with "9", JINSU set, and
                                  ' a changed Ilto.
                                  If Not (UCase(WSREC.Setup202) = "Y" And Trim(jrR.Ymd) >= Trim(WSREC.Setup203)) AndAlso (Trim(clR.hCode) = "02" And Strings.Left(clR.mCode, 1) = "9" And JINSU And (clR.Ilto <> clR.pIlto)) Then
                                      Call fdUpdate(jrR, clR)
                                  End If
                                  ' Blood-out rows are written only for hCode "08" with mCode 30,
                                  ' 31 or 32, and only when Setup75 is "Y".
                                  If Trim(clR.hCode) = "08" And (Trim(clR.mCode) = "30" Or Trim(clR.mCode) = "31" Or Trim(clR.mCode) = "32") And UCase(Trim(WSREC.Setup75)) = "Y" And (clR.Ilto <> clR.pIlto) Then
                                      Call BloodOutSave(jrR, clR, bsCode)
                                  End If
                              End If
                          End Sub
        ' Moved prescription data gets only the closure. InsertSy, the md update, the pickup flags
        ' and jyReduceInsert are all skipped by the early exit.
        If PrescriptionDataMoved Then
            Call checkingBox()
            Exit Sub
        End If
        If (EMRJINSU <> 2) Or (EMRJINSU = 2 And Trim(jrR.Weibgu) = "2") Then
            Call checkingBox()
            Call InsertSy("U", syTbl, jyTbl, jrR, clR)
            ' The md update applies only when Weibgu is "1" and a ysCode exists. It matches saup
            ' 01 to 04 by jyauto, chart, ymd and yscode. Haesu and jyAuto are inlined unquoted as
            ' numbers.
            If Trim(jrR.Weibgu) = "1" AndAlso clR.ysCode <> "" Then
                sql = String.Format("
UPDATE md SET
  md_ilto = '{0}'
, md_haesu = {1}
, md_mcode = '{2}' 
WHERE md_saup IN ( '01', '02', '03', '04' ) 
AND md_jyauto = {3}
AND md_chart = '{4}'
AND md_ymd = '{5}'
AND md_yscode = '{6}' ", clR.Ilto, clR.Haesu, SqlStr(clR.mCode), clR.jyAuto, SqlStr(jrR.Chart), SqlStr(clR.Ymd), SqlStr(clR.ysCode))
                My_EXECUTE(myCon, sql, WSREC.DBDir)
            End If

            ' The pickup flags are recomputed first. The check below may then overwrite both of
            ' them with '2'.
            Call JrUpdate_PickupActing(clR.Ymd, clR.jrAuto, clR.jyAuto)

            ' When the clsPA check returns False, jr_etc3 and jr_etc4 are forced to '2' regardless
            ' of what JrUpdate_PickupActing just wrote.
            If Not clsPA.jyExistExceptDCFROMjrauto(jyTbl, clR.jrAuto, JinDB) Then
                Dim jrTbl = "jr" & Strings.Left(clR.Ymd, 6)
                sql = "UPDATE " & jrTbl & " SET "
                sql &= " jr_etc3 = '2', "
                sql &= " jr_etc4 = '2' "
                sql &= String.Format(" WHERE jr_auto = {0} ", clR.jrAuto)
                Call My_EXECUTE(myCon, sql, JinDB)
            End If
        End If
        If EMRJINSU = 2 And Trim(jrR.Weibgu) = "1" Then
            Call checkingBox()
        End If
        ' Runs on every path except the moved-data early exit.
        Call jyReduceInsert(clR.jyAuto, clR.Ymd, JinDB, CurrentUser.ID)
    End Sub

    ''' <summary>
    ''' Derives two jr flags from the jy rows of one jrAuto/jyAuto pair. _1day1 becomes true if any
    ''' row with a yscode has bs &gt; 0. _1day2 stays true unless such a row has bs = 0. _1day3
    ''' stays true unless a row with bs &gt; 0 has bilto 0.
    ''' </summary>
    Private Sub JrUpdate_PickupActing(Ymd As String, jrAuto As Integer, jyAuto As Integer)
        Dim sql As String
        Dim jyTbl As String = "jy" & Strings.Left(Ymd, 6)
        Dim _1day1 As Boolean = False
        Dim _1day2 As Boolean = True
        Dim _1day3 As Boolean = True

        ' IFNULL defaults bs to '0' and bilto to 0, so NULL columns count as zero in the Val tests
        ' below.
        sql = " SELECT jy_yscode, IFNULL(jy_bs, '0') jy_bs, IFNULL(jy_bilto, 0) jy_bilto FROM " & jyTbl
        sql &= " WHERE jy_jrauto = " & jrAuto & " "
        sql &= " AND jy_auto = " & jyAuto & " "
        Dim dt = My_SELECT(myCon, sql, JinDB)
        If dt.Rows.Count > 0 Then
            For Each Dr As DataRow In dt.Rows
                ' Appending "" turns DBNull into an empty string before Trim. Val of non-numeric
                ' text yields 0.
                Dim jy_yscode = Trim(Dr("jy_yscode") & "")
                Dim jy_bs = Trim(Dr("jy_bs") & "")
                Dim jy_bilto = Trim(Dr("jy_bilto") & "")
                If Trim(jy_yscode) <> "" Then
                    If Val(jy_bs) > 0 Then _1day1 = True
                    ' A negative bs is neither > 0 nor = 0, so it leaves _1day2 true and _1day1
                    ' unchanged.
                    If Val(jy_bs) = 0 Then _1day2 = False
                    If Val(jy_bs) > 0 Then
                        Select Case Val(jy_bilto)
                            Case 0 : _1day3 = False
                        End Select
                    End If
                End If
            Next
        End If
        dt = Nothing

        ' When no rows match, _1day2 and _1day3 stay true and both flags become "2". Example: two
        ' rows with bs 1 and 0 give _1day1 True and _1day2 False, so chk1c is "1".
        Dim chk1c = ""
        Dim chk2c = ""
        If UCase(WSREC.Setup206) = "Y" Then
            If _1day2 Then
                chk1c = "2"
            Else
                chk1c = IIf(_1day1, "1", "0")
            End If
            If _1day3 Then
                chk2c = "2"
            Else
                chk2c = IIf(_1day1, "1", "0")
            End If
        Else
            ' With Setup206 not "Y", both flags are always "2" and the row scan has no effect.
            chk1c = "2"
            chk2c = "2"
        End If
        Dim jrTbl = "jr" & Strings.Left(Ymd, 6)
        sql = "UPDATE " & jrTbl & " SET "
        sql &= " jr_etc3 = '" & chk1c & "', "
        sql &= " jr_etc4 = '" & chk2c & "' "
        sql &= " WHERE jr_auto = " & jrAuto & " "
        Call My_EXECUTE(myCon, sql, JinDB)

        ' The returned string is passed on to JrDCPickUpSave only when it is non-empty.
        Dim jadAu = clsPA.jrDCPickupedSeek(Hanbang, JinDB, jrAuto, Ymd)
        If jadAu <> "" Then
            Call clsPA.JrDCPickUpSave(jrAuto, jadAu, jrTbl, JinDB)
        End If
    End Sub

    ''' <summary>
    ''' Updates the ch rows for one code-list row. The chamgo text is rebuilt first so that both
    ''' branches store the same value.
    ''' </summary>
    Private Sub chUpdate(jrR As jrRecord, clR As codeListRecord, chTbl As String)
        Dim Chamgo = chChamgoMaking(clR.Yongbup, clR.Chamgo, clR.bCode)
        Dim sql As String
        Dim chAuto As Integer = YakGuk.GetChAutoFromJoje(chTbl, clR.jrAuto, clR.jyAuto, clR.bCode, Hanbang)
        ' In the outage path, only the ch_auto row is marked, with just yongbup and chamgo
        ' refreshed. DCOutageSetting then receives the current and previous Ilto/Haesu/Chongto.
        ' The early exit skips the quantity update below.
        If clR.OutageCheck = True AndAlso chAuto > 0 Then
            sql = " UPDATE " & chTbl & " SET "
            sql &= " ch_outage = 1, "
            sql &= " ch_yongbup = '" & SqlStr(clR.Yongbup) & "', "
            sql &= " ch_chamgo = '" & SqlStr(Chamgo) & "' "
            sql &= " WHERE ch_auto = " & chAuto
            Call My_EXECUTE(myCon, sql, WSREC.DBDir)
            Call clsJiwon.YakGuk.DCOutageSetting(chTbl, chAuto, "감량", clR.Ilto, clR.Haesu, clR.Chongto, clR.pIlto, clR.pHaesu, clR.pChongto)
            Exit Sub
        End If
        sql = " UPDATE " & chTbl & " SET "
        ' Quantities are left untouched only when bCode is "01" and a ch_auto was found. In every
        ' other case Ilto, Haesu and Chongto are rewritten.
        If clR.bCode <> "01" OrElse chAuto <= 0 Then
            sql &= " ch_ilto = " & clR.Ilto & ", "
            sql &= " ch_haesu = " & clR.Haesu & ", "
            sql &= " ch_chongto = " & clR.Chongto & ", "
        End If
        sql &= " ch_myung = '" & SqlStr(clR.ysMyung) & "', "
        sql &= " ch_yongbup = '" & SqlStr(clR.Yongbup) & "', "
        sql &= " ch_chamgo = '" & SqlStr(Chamgo) & "', "
        sql &= " ch_etc11 = '" & SqlStr(clR.notPulv) & "', "
        sql &= " ch_etc16 = '" & SqlStr(clR.따로포장) & "' "
        ' This matches by jrauto, jyauto and gubun rather than ch_auto, so every ch row sharing
        ' those values is updated.
        sql &= " WHERE ch_jrauto = " & clR.jrAuto & " "
        sql &= " AND ch_jyauto = " & clR.jyAuto & " "
        sql &= " AND ch_gubun = '" & SqlStr(clR.bCode) & "' "
        Call My_EXECUTE(myCon, sql, WSREC.DBDir)
    End Sub

    ''' <summary>
    ''' Prefixes Yongbup with a code chosen by bCode and looks up its name. Example: Yongbup "A"
    ''' with bCode "02" looks up "14A". If that returns name "N" and Chamgo is "x", the result is
    ''' "A-N ☞x". A bCode outside 01 to 05, or no name found, returns Chamgo unchanged.
    ''' </summary>
    Private Function chChamgoMaking(Yongbup As String, Chamgo As String, bCode As String) As String
        Dim jyCha = ""
        Dim jyName As String = ""
        If Trim(Yongbup) <> "" And Trim(bCode) <> "" Then
            Select Case Trim(bCode)
                Case "01" : jyCha = "13" & Yongbup
                Case "02" : jyCha = "14" & Yongbup
                Case "03" : jyCha = "19" & Yongbup
                Case "04" : jyCha = "16" & Yongbup
                Case "05" : jyCha = "1A" & Yongbup
            End Select
            jyName = YongbupNameSeek(jyCha)
        End If
        If Trim(jyName) <> "" Then
            Dim newTmp As String
            If Trim(Chamgo) <> "" Then
                newTmp = Yongbup & "-" & jyName & " ☞" & Chamgo
            Else
                newTmp = Yongbup & "-" & jyName
            End If
            Chamgo = newTmp
        End If
        chChamgoMaking = Chamgo
    End Function

    ''' <summary>
    ''' Returns the trimmed br_myung of the first br row with the given code, or "" when there is
    ''' none.
    ''' </summary>
    Private Function YongbupNameSeek(Yongbup As String) As String
        Dim dt As DataTable = Nothing
        Dim sql As String
        YongbupNameSeek = ""
        sql = " SELECT br_myung FROM br "
        sql &= " WHERE br_code = '" & SqlStr(Yongbup) & "' "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            YongbupNameSeek = Trim(dt.Rows(0)("br_myung") & "")
        End If
        dt = Nothing
    End Function

    ''' <summary>
    ''' Rewrites the fd row for this item with a br code and a label derived from Ilto. Ilto 3, 2
    ''' and 1 map to "7", "4" and "1". Any other Ilto writes empty strings. fd_etc3 is always reset
    ''' to '0'.
    ''' </summary>
    Private Sub fdUpdate(jrR As jrRecord, clR As codeListRecord)
        Dim BrCode As String = ""
        Dim joChase As String = ""
        Dim sql As String
        If clR.Ilto = 3 Then
            BrCode = "7"
            joChase = "아침+점심+저녁"
        ElseIf clR.Ilto = 2 Then
            BrCode = "4"
            joChase = "아침+점심"
        ElseIf clR.Ilto = 1 Then
            BrCode = "1"
            joChase = "아침"
        End If
        Dim fdAuto As Double = fdAutoSeek(jrR.Saup, clR.Ymd, jrR.Chart, clR.ysCode, clR.jyDup, clR.jrAuto, clR.jyAuto)
        ' When fdAutoSeek finds no row it returns 0, and nothing is written.
        If fdAuto <> 0 Then
            sql = " UPDATE fd SET "
            sql &= " fd_brcode = '" & BrCode & "', "
            sql &= " fd_yongbup = '" & joChase & "', "
            sql &= " fd_etc1 = '" & SqlStr(clR.Chamgo) & "', "
            sql &= " fd_etc2 = '" & SqlStr(clR.ysMyung) & "', "
            sql &= " fd_etc3 = '0' "
            sql &= " WHERE fd_auto = " & fdAuto & " "
            Call My_EXECUTE(myCon, sql, WSREC.DBDir)
        End If
    End Sub

    ''' <summary>
    ''' Returns the first fd_auto matching jyauto, saup, ymd, chart and yscode, or 0 when none
    ''' match.
    ''' </summary>
    Private Function fdAutoSeek(Saup As String, Ymd As String, Chart As String, ysCode As String, Dup As Integer, jrAuto As Double, jyAuto As Double) As Double
        Dim dt As DataTable = Nothing
        Dim sql As String
        fdAutoSeek = 0
        sql = " SELECT fd_auto FROM fd "
        sql &= " WHERE fd_jyauto = " & jyAuto & " "
        sql &= " AND fd_saup = '" & SqlStr(Saup) & "' "
        sql &= " AND fd_ymd = '" & SqlStr(Ymd) & "' "
        sql &= " AND fd_chart = '" & SqlStr(Chart) & "' "
        sql &= " AND fd_yscode = '" & SqlStr(ysCode) & "' "
        dt = My_SELECT(myCon, sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            fdAutoSeek = dt.Rows(0)("fd_auto")
        End If
        dt = Nothing
    End Function

    ''' <summary>
    ''' Keeps one bloodout row per unit (bo_dup 1..Ilto). KeyString joins the visit fields, Ymd and
    ''' jyDup with commas. Michal is "1" when Yongbup is "ON" in any case.
    ''' </summary>
    Private Sub BloodOutSave(jrR As jrRecord, clR As codeListRecord, Byungsil As String)
        Dim sql As String
        Dim KeyString As String = Trim(jrR.Saup) & "," & Trim(jrR.Weibgu) & "," & Trim(jrR.Chart) & "," & Trim(jrR.Yuhyung) & "," & Trim(jrR.Jinchal) & "," & Trim(clR.Ymd) & "," & clR.jyDup
        Dim Michal As String = "0"
        Dim newTypeBo As Boolean = True
        Dim startDup = 1
        If UCase(clR.Yongbup) = "ON" Then Michal = "1"
        ' With jyAuto ≤ 0, newTypeBo stays True and startDup stays 1, so rows 1..Ilto are
        ' inserted.
        If clR.jyAuto > 0 Then
            ' When the amount grew, only the new units are added. Example: pIlto 2 and Ilto 4
            ' insert dups 3 and 4.
            If clR.Ilto > clR.pIlto Then
                newTypeBo = True
                startDup = clR.pIlto + 1
            Else
                newTypeBo = False

                ' When the amount shrank, the remaining non-DC rows are refreshed first. Rows with
                ' dup above the new Ilto are then deleted. Example: pIlto 4 and Ilto 2 remove dups
                ' 3 and 4. The rows are matched on eight characters of bo_key starting at position
                ' 21.
                sql = " UPDATE bloodout SET "
                sql &= " bo_oilto = " & clR.pIlto & ", "
                sql &= " bo_key = '" & SqlStr(KeyString) & "', "
                sql &= " bo_byungsil = '" & SqlStr(Byungsil) & "', "
                sql &= " bo_etc2 = '" & Michal & "' "
                sql &= " WHERE bo_jrauto = " & clR.jrAuto & " "
                sql &= " AND MID(bo_key, 21, 8) = '" & SqlStr(clR.Ymd) & "' "
                sql &= " AND bo_jyauto = " & clR.jyAuto & " "
                sql &= " AND bo_dc <> '1' "
                Call My_EXECUTE(myCon, sql, WSREC.DBDir)

                sql = " DELETE FROM bloodout "
                sql &= " WHERE bo_jrauto = " & clR.jrAuto & " "
                sql &= " AND bo_jyauto = " & clR.jyAuto & " "
                sql &= " AND MID(bo_key, 21, 8) = '" & SqlStr(clR.Ymd) & "' "
                sql &= " AND bo_dup > " & clR.Ilto & " "
                Call My_EXECUTE(myCon, sql, WSREC.DBDir)
            End If
        End If
        If newTypeBo = True Then
            For i = startDup To clR.Ilto
                ' REPLACE INTO replaces any existing row that conflicts on a unique key. bo_oilto
                ' records the previous Ilto.
                sql = " REPLACE INTO bloodout "
                sql &= " ( bo_auto, bo_jrauto, bo_jyauto, bo_key, bo_dup, bo_chk, bo_yscode, bo_myung, bo_outymd, bo_barno, bo_suname, bo_sex, bo_nai, bo_jumin, bo_byungsil, bo_abotype, "
                sql &= " bo_rhotype, bo_tester, bo_accepter, bo_etc1, bo_etc2, bo_etc3, bo_dc, bo_oilto, bo_opdate, bo_opuser, bo_acuser, bo_opsign, bo_acsign, bo_opcert, bo_accert, "
                sql &= " bo_etc4, bo_etc5, bo_etc6, bo_etc7, bo_etc8, bo_etc9, bo_etc10 ) "
                sql &= " VALUES ( "
                sql &= " NULL, " & clR.jrAuto & ", " & clR.jyAuto & ", '" & SqlStr(KeyString) & "', " & i & ", " & "'0', '" & SqlStr(clR.ysCode) & "', '" & SqlStr(clR.ysMyung) & "', " & "'', '', '" & SqlStr(jrR.Suname) & "', '" & SqlStr(jrR.Sex) & "', "
                sql &= " '" & SqlStr(jrR.Age) & "', '', '" & SqlStr(Byungsil) & "', '', '', '', '', '', '" & Michal & "', '', '0', " & clR.pIlto & ", '', '', '', NULL, NULL, "
                sql &= " '', '', '', '', '', '', '', '', '' ) "
                Call My_EXECUTE(myCon, sql, WSREC.DBDir)
            Next
        End If
    End Sub

    ''' <summary>
    ''' For each gubun, finds the distinct gdauto values still referenced by non-DC ch or breport
    ''' rows for this visit and date, then updates the matching gd table. Hanbang uses 01 to 04,
    ''' otherwise 01 to 05, 09 and 20.
    ''' </summary>
    Private Sub gdSave(wjR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord,
                      Ymd As String, chTbl As String)
        Dim newdt As DataTable
        Dim gdLix As Integer()
        gdLix = If(Hanbang, {1, 2, 3, 4}, {1, 2, 3, 4, 5, 9, 20})
        For Each g As Integer In gdLix
            ' Format pads to two digits, giving table names such as gd09 or hgd01. Tables that do
            ' not exist are skipped.
            Dim gubun As String = Format(g, "00")
            Dim gdTable As String = If(Hanbang, "hgd", "gd") & gubun
            If Not TableExists(WSREC.DBDir, gdTable) Then
                Continue For
            End If
            Dim Sql As String, gdSql As String
            Dim gdAuto As Double
            Dim okchk As String
            Dim chk As String
            ' Gubun "09" is read from breport; all other gubuns are read from the ch table.
            If Trim(gubun) = "09" Then
                Sql = " SELECT DISTINCT bre_gdauto AS gdauto, bre_sebugubun AS sebugubun FROM breport "
                Sql &= " WHERE bre_saup = '" & SqlStr(wjR.Saup) & "' "
                Sql &= " AND bre_weibgu = '" & SqlStr(wjR.Weibgu) & "' "
                Sql &= " AND bre_chart = '" & SqlStr(wjR.Chart) & "' "
                Sql &= " AND bre_yuhyung = '" & SqlStr(wjR.Yuhyung) & "' "
                ' The jinchal filter is added only when kSetup10 is "M" or kSetup28 is "Y". The
                ' same rule is repeated in the ch query and the gd update so that all three select
                ' the same visit.
                If UCase(Trim(WKSREC(wjR.Saup).kSetup10)) = "M" Or UCase(Trim(WKSREC(wjR.Saup).kSetup28)) = "Y" Then
                    Sql &= " AND bre_jinchal = '" & SqlStr(wjR.Jinchal) & "' "
                End If
                Sql &= " AND bre_ymd = '" & SqlStr(Ymd) & "' "
                Sql &= " AND bre_gubun = '" & gubun & "' "
                Sql &= " AND bre_dc <> '1' "
                Sql &= " ORDER BY bre_gubun ASC, bre_sebugubun ASC, bre_gdauto ASC "
            Else

                ' For gubun 05, when SanjaeYn is set and Setup183 is "Y", ch_sutakchk is also
                ' selected as chjupchk.
                If Trim(gubun) = "05" And WSREC.SanjaeYn And UCase(WSREC.Setup183) = "Y" Then
                    Sql = " SELECT DISTINCT ch_gdauto AS gdauto, ch_sebugubun AS sebugubun, ch_sutakchk AS chjupchk FROM " & chTbl & " "
                Else
                    Sql = " SELECT DISTINCT ch_gdauto AS gdauto, ch_sebugubun AS sebugubun FROM " & chTbl & " "
                End If
                Sql &= " WHERE ch_saup = '" & SqlStr(wjR.Saup) & "' "
                Sql &= " AND ch_weibgu = '" & SqlStr(wjR.Weibgu) & "' "
                Sql &= " AND ch_chart = '" & SqlStr(wjR.Chart) & "' "
                Sql &= " AND ch_yuhyung = '" & SqlStr(wjR.Yuhyung) & "' "
                If UCase(Trim(WKSREC(wjR.Saup).kSetup10)) = "M" Or UCase(Trim(WKSREC(wjR.Saup).kSetup28)) = "Y" Then
                    Sql &= " AND ch_jinchal = '" & SqlStr(wjR.Jinchal) & "' "
                End If
                Sql &= " AND ch_ymd = '" & SqlStr(Ymd) & "' "
                Sql &= " AND ch_gubun = '" & gubun & "' "
                Sql &= " AND ch_dc <> '1' "
                Sql &= " ORDER BY ch_gubun ASC, ch_sebugubun ASC, ch_gdauto ASC "
            End If
            newdt = My_SELECT(myCon, Sql, WSREC.DBDir)
            ' When no source rows remain, every live gd row for this visit, date and gubun is
            ' marked DC.
            If newdt.Rows.Count = 0 Then
                gdSql = " UPDATE " & gdTable & " SET "
                gdSql &= " gd_dc = '1' "
                gdSql &= " WHERE gd_saup = '" & SqlStr(wjR.Saup) & "' "
                gdSql &= " AND gd_weibgu = '" & SqlStr(wjR.Weibgu) & "' "
                gdSql &= " AND gd_chart = '" & SqlStr(wjR.Chart) & "' "
                gdSql &= " AND gd_yuhyung = '" & SqlStr(wjR.Yuhyung) & "' "
                If UCase(Trim(WKSREC(wjR.Saup).kSetup10)) = "M" Or UCase(Trim(WKSREC(wjR.Saup).kSetup28)) = "Y" Then
                    gdSql &= " AND gd_jinchal = '" & SqlStr(wjR.Jinchal) & "' "
                End If
                gdSql &= " AND gd_ymd = '" & SqlStr(Ymd) & "' "
                gdSql &= " AND gd_gubun = '" & gubun & "' "
                gdSql &= " AND gd_dc <> '1' "
                Call My_EXECUTE(myCon, gdSql, WSREC.DBDir)
            Else
                For Each dr2 As DataRow In newdt.Rows
                    ' The column was aliased gdauto. DataRow lookup falls back to a
                    ' case-insensitive match, so "gdAuto" finds it.
                    gdAuto = dr2("gdAuto")
                    okchk = chEndCheck(gdAuto, Ymd, gubun, chTbl)
                    chk = "0"
                    ' gd_chk is '1' only when chEndCheck returns "2"; any other result stores '0'
                    ' alongside the raw okchk.
                    If okchk = "2" Then chk = "1"
                    gdSql = " UPDATE " & gdTable & " SET "
                    gdSql &= " gd_chk = '" & chk & "', "
                    gdSql &= " gd_okchk = '" & okchk & "' "
                    gdSql &= " WHERE gd_auto = " & gdAuto & " "
                    gdSql &= " AND gd_ymd = '" & SqlStr(Ymd) & "' "
                    gdSql &= " AND gd_gubun = '" & gubun & "' "
                    gdSql &= " AND gd_dc <> '1' "
                    Call My_EXECUTE(myCon, gdSql, WSREC.DBDir)
                Next
            End If
            newdt.Dispose()
            newdt = Nothing
        Next

    End Sub

    ''' <summary>
    ''' Escapes text with MySqlHelper.EscapeString for embedding inside single-quoted literals.
    ''' Convert.ToString turns Nothing into an empty string. Numeric values are concatenated
    ''' directly without passing through here.
    ''' </summary>
    Private Shared Function SqlStr(value As Object) As String
        Return Global.MySql.Data.MySqlClient.MySqlHelper.EscapeString(Convert.ToString(value))
    End Function

End Class
