' Writes brought-in medicine orders into a visit's order tables one day at a time and keeps
' history rows in step with them. jyDayInsert drives the work. For each pending order whose day
' flag allows the visit date, it stamps a one-day copy with the visit's keys and passes it to
' jyTableInsert and syTableInsert, and it may also write a third table. It then takes one day off
' the caller's order, adds history, and updates the visit row and order history. All SQL is built
' by concatenation: strings go through SqlText inside quotes, and numbers go in unquoted. The
' other members look up usage text, reset the grid and fields, and reload the code list.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports MySql.Data.MySqlClient
Imports pelnodexModCommon.modCommon
Imports pelnodexModComRecord.modRecord
Imports pelnodexCalculateStructure.clsCalculateStructure.PairedDrugHistoryRecord
Imports pelnodexVarSetup
Imports pelnodexRefInterface

Partial Public Class frmSelfMedicine
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Converts any value to text (Nothing becomes an empty string through Convert.ToString) and
    ''' escapes it with MySqlHelper.EscapeString. It adds no quotes itself, so every caller must
    ''' still wrap the result in single quotes.
    ''' </summary>
    Private Shared Function SqlText(value As Object) As String
        Return MySqlHelper.EscapeString(Convert.ToString(value))
    End Function

    ''' <summary>
    ''' Builds one REPLACE statement for the given table, so a row whose key already exists is
    ''' replaced rather than added twice. The table name and the numeric members (Auto, jrAuto, Dup,
    ''' Danga, Chongto and so on) are concatenated as they are, so they must hold plain names and
    ''' numbers.
    ''' </summary>
    Private Sub jyTableInsert(ByRef jyR As jyRecord, jyTable As String) '지정된 처방테이블에 처방레코드를 Replace
        Dim sqlstr As String = ""
        sqlstr = sqlstr & vbLf & "REPLACE INTO " & jyTable & " "
        sqlstr = sqlstr & vbLf & " (jy_auto , jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_dd, jy_ymd, jy_dup, jy_mcauto, jy_yscode, jy_myung, jy_gu, jy_wecode,"
        sqlstr = sqlstr & vbLf & " jy_hcode , jy_mcode, jy_danga, jy_jumsu, jy_ilto, jy_haesu, jy_chongto, jy_htoyak, jy_yongbup, jy_simya, jy_extendcode, jy_gyobu, jy_kumak, jy_gumymd, "
        sqlstr = sqlstr & vbLf & " jy_changeymd, jy_gschk, jy_username, jy_giwang, jy_dpgubun, jy_dpcode, jy_sutakkiho, jy_send, jy_bcode, jy_jcode, jy_chamgo, jy_bs, jy_rilto, jy_milto, "
        sqlstr = sqlstr & vbLf & " jy_lilto, jy_dilto, jy_bilto, jy_ybchasu, jy_etc1, jy_etc2, jy_etc3, jy_etc4, jy_etc5, jy_dc, jy_orderday, jy_orderchongto, jy_tewonyak, jy_ogu, "
        sqlstr = sqlstr & vbLf & " jy_owecode, jy_oilto, jy_ohaesu, jy_ochongto, jy_oyongbup, jy_osimya, jy_ogonghyu, jy_ostat, jy_ogschk, jy_oextendcode, jy_ochamgo, jy_ogiwang, "
        sqlstr = sqlstr & vbLf & " jy_odpgubun, jy_odpcode, jy_osend, jy_docdate, jy_dcdate, jy_pudate, jy_actdate, jy_docuser, jy_upuser, jy_dcuser, jy_puuser, jy_actuser, jy_insign, "
        sqlstr = sqlstr & vbLf & " jy_docsign, jy_upsign, jy_dcsign, jy_pusign, jy_actsign, jy_incert, jy_doccert, jy_upcert, jy_dccert, jy_pucert, jy_actcert, jy_etc6, Jy_etc7, jy_etc8, "
        sqlstr = sqlstr & vbLf & " jy_etc9, jy_etc10, jy_etc11, jy_etc12, jy_etc13, jy_etc14, jy_etc15, jy_ordernumber ) "
        sqlstr = sqlstr & vbLf & " VALUES ( "
        sqlstr = sqlstr & vbLf & " " & jyR.Auto & ", " & jyR.jrAuto & ", '" & SqlText(jyR.Saup) & "', '" & SqlText(jyR.Weibgu) & "', '" & SqlText(jyR.Chart) & "', '" & SqlText(jyR.Yuhyung) & "', '" & SqlText(jyR.Jinchal) & "', '" & SqlText(jyR.Dd) & "', "
        sqlstr = sqlstr & vbLf & " '" & SqlText(jyR.Ymd) & "', " & jyR.Dup & ", " & jyR.mcAuto & ", '" & SqlText(jyR.ysCode) & "', '" & SqlText(jyR.Myung) & "', '" & SqlText(jyR.Gu) & "', '" & SqlText(jyR.Wecode) & "', '" & SqlText(jyR.hCode) & "', '" & SqlText(jyR.mCode) & "', "
        sqlstr = sqlstr & vbLf & " " & jyR.Danga & ", " & jyR.Jumsu & ", " & jyR.Ilto & ", " & jyR.Haesu & ", " & jyR.Chongto & ", " & jyR.Htoyak & ", '" & SqlText(jyR.Yongbup) & "', '" & SqlText(jyR.Simya) & "', '" & SqlText(jyR.Extendcode) & "', "
        sqlstr = sqlstr & vbLf & " " & jyR.Gyobu & ", " & jyR.Kumak & ", '" & SqlText(jyR.Gumsaymd) & "', '" & SqlText(jyR.Changeymd) & "', '" & SqlText(jyR.gsChk) & "', '" & SqlText(jyR.Username) & "', '" & SqlText(jyR.Giwang) & "', '" & SqlText(jyR.dpGubun) & "', "
        sqlstr = sqlstr & vbLf & " '" & SqlText(jyR.dpCode) & "', '" & SqlText(jyR.SutakKiho) & "', '" & SqlText(jyR.Send) & "', '" & SqlText(jyR.bCode) & "', '" & SqlText(jyR.jCode) & "', '" & SqlText(jyR.Chamgo) & "', '" & SqlText(jyR.Bs) & "', " & jyR.rIlto & ", " & jyR.mIlto & ", "
        ' The record's Etc2 is never used: jy_etc2 is filled by the server with the current time
        ' as a 14-digit yyyyMMddHHmmss string.
        sqlstr = sqlstr & vbLf & " " & jyR.lIlto & ", " & jyR.dIlto & ", " & jyR.bIlto & ", '" & SqlText(jyR.ybChasu) & "', '" & SqlText(jyR.Etc1) & "', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), '" & SqlText(jyR.Etc3) & "', '" & SqlText(jyR.Etc4) & "', '" & SqlText(jyR.Etc5) & "', "
        ' After TewonYak, the o-prefixed columns and the following date columns are written as
        ' blanks and zeros. A replaced row therefore loses whatever those columns held before.
        sqlstr = sqlstr & vbLf & " '" & SqlText(jyR.DC) & "', '" & SqlText(jyR.OrderDay) & "', " & jyR.OrderChongto & ", '" & SqlText(jyR.TewonYak) & "', '', '', 0, 0, 0, '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', "
        ' Among the user, sign and certificate columns, only docUser and the two sign values from
        ' EMRSignAuto and EMRDocSignAuto are filled. Four certificate columns get SQL NULL and the
        ' rest are blank.
        sqlstr = sqlstr & vbLf & " '" & SqlText(jyR.docUser) & "', '', '', '', '', '" & SqlText(EMRSignAuto) & "', '" & SqlText(EMRDocSignAuto) & "', NULL, NULL, NULL, NULL, '', '', '', '', '', '', '" & SqlText(jyR.Etc6) & "', '" & SqlText(jyR.Etc7) & "', '" & SqlText(jyR.Etc8) & "', '" & SqlText(jyR.Etc9) & "', "
        sqlstr = sqlstr & vbLf & " '" & SqlText(jyR.Etc10) & "', '" & SqlText(jyR.Etc11) & "', '" & SqlText(jyR.Etc12) & "', '" & SqlText(jyR.Etc13) & "', '" & SqlText(jyR.Etc14) & "', '" & SqlText(jyR.Etc15) & "' , '" & SqlText(jyR.orderNumber) & "' ) "
        ' The target passed to My_EXECUTE is WSREC.JinryoDir joined with the record's Saup, and
        ' the record's Auto is passed as well.
        My_EXECUTE(myCon, sqlstr, WSREC.JinryoDir & jyR.Saup, jyR.Auto)

    End Sub

    ''' <summary>
    ''' Writes a companion row for the same order into the given table, linked to it by sy_jyauto =
    ''' jyR.Auto. It also uses REPLACE, and it only reads the record.
    ''' </summary>
    Private Sub syTableInsert(jyR As jyRecord, syTable As String)
        Dim sqlstr As String = ""

        sqlstr = sqlstr & vbLf & "REPLACE INTO " & syTable & " "
        sqlstr = sqlstr & vbLf & "    (sy_jyauto, sy_saup, sy_weibgu, sy_chart, sy_yuhyung, sy_jinchal, sy_dd, sy_ymd, sy_gubun, sy_time"
        sqlstr = sqlstr & vbLf & "   , sy_dup, sy_yscode, sy_myung, sy_gu, sy_wecode, sy_hcode, sy_mcode, sy_danga, sy_jumsu, sy_ilto"
        sqlstr = sqlstr & vbLf & "   , sy_haesu, sy_chongto, sy_htoyak, sy_yongbup, sy_simya, sy_extendcode, sy_gyobu, sy_kumak, sy_gumymd, sy_changeymd"
        sqlstr = sqlstr & vbLf & "   , sy_gschk, sy_username, sy_deletetime, sy_deleteuser, sy_etc1, sy_etc2, sy_etc3, sy_giwang, sy_dpgubun, sy_sutakgu"
        sqlstr = sqlstr & vbLf & "   , sy_sutakkiho, sy_send, sy_bcode, sy_jcode, sy_chamgo, sy_bs, sy_rilto, sy_milto, sy_lilto, sy_dilto"
        sqlstr = sqlstr & vbLf & "   , sy_bilto, sy_ybchasu, sy_etc4, sy_etc5, sy_dc, sy_ogu, sy_owecode, sy_oilto, sy_ohaesu, sy_ochongto"
        sqlstr = sqlstr & vbLf & "   , sy_oyongbup, sy_osimya, sy_ogonghyu, sy_ostat, sy_ogschk, sy_oextendcode, sy_ochamgo, sy_ogiwang, sy_odpgubun, sy_odpcode"
        sqlstr = sqlstr & vbLf & "   , sy_osend, sy_docdate, sy_dcdate, sy_docuser, sy_dcuser, sy_insign, sy_docsign, sy_upsign, sy_dcsign, sy_incert"
        sqlstr = sqlstr & vbLf & "   , sy_doccert, sy_upcert, sy_dccert, sy_etc6, sy_etc7, sy_etc8, sy_etc9, sy_etc10 ) "
        sqlstr = sqlstr & vbLf & " VALUES ( "
        sqlstr = sqlstr & vbLf & "      " & jyR.Auto & ", '" & SqlText(jyR.Saup) & "', '" & SqlText(jyR.Weibgu) & "', '" & SqlText(jyR.Chart) & "', '" & SqlText(jyR.Yuhyung) & "'"
        ' sy_dd takes characters 7–8 of Ymd, which is the day part of an eight-digit yyyyMMdd
        ' value. sy_gubun is fixed to 'A', and sy_time is the server's current time.
        sqlstr = sqlstr & vbLf & "   , '" & SqlText(jyR.Jinchal) & "', '" & SqlText(Mid(jyR.Ymd, 7, 2)) & "', '" & SqlText(jyR.Ymd) & "', 'A', DATE_FORMAT(now(),'%Y%m%d%H%i%s')"
        sqlstr = sqlstr & vbLf & "   , " & jyR.Dup & ", '" & SqlText(jyR.ysCode) & "', '" & SqlText(jyR.Myung) & "', '" & SqlText(jyR.Gu) & "', '" & SqlText(jyR.Wecode) & "'"
        sqlstr = sqlstr & vbLf & "   , '" & SqlText(jyR.hCode) & "', '" & SqlText(jyR.mCode) & "', " & jyR.Danga & ", " & jyR.Jumsu & ", " & jyR.Ilto & ""
        sqlstr = sqlstr & vbLf & "   , " & jyR.Haesu & ", " & jyR.Chongto & ", " & jyR.Htoyak & ", '" & SqlText(jyR.Yongbup) & "', '" & SqlText(jyR.Simya) & "'"
        sqlstr = sqlstr & vbLf & "   , '" & SqlText(jyR.Extendcode) & "', " & jyR.Gyobu & ", " & jyR.Kumak & ", '" & SqlText(jyR.Gumsaymd) & "', '" & SqlText(jyR.Changeymd) & "'"
        ' The delete time and delete user start blank, and sy_etc1 is '0'.
        sqlstr = sqlstr & vbLf & "   , '" & SqlText(jyR.gsChk) & "', '" & SqlText(jyR.Username) & "', '', '', '0'"
        sqlstr = sqlstr & vbLf & "   , '', '', '" & SqlText(jyR.Giwang) & "', '" & SqlText(jyR.dpGubun) & "', '" & SqlText(jyR.dpCode) & "'"
        sqlstr = sqlstr & vbLf & "   , '" & SqlText(jyR.SutakKiho) & "', '" & SqlText(jyR.Send) & "', '" & SqlText(jyR.bCode) & "', '" & SqlText(jyR.jCode) & "', '" & SqlText(jyR.Chamgo) & "'"
        sqlstr = sqlstr & vbLf & "   , '" & SqlText(jyR.Bs) & "', " & jyR.rIlto & ", " & jyR.mIlto & ", " & jyR.lIlto & ", " & jyR.dIlto & ""
        ' sy_etc4 gets a fixed Korean label. sy_etc5 gets the logged-in user's ID rather than the
        ' record's Username.
        sqlstr = sqlstr & vbLf & "   , " & jyR.bIlto & ", '" & SqlText(jyR.ybChasu) & "', '지참약처방', '" & SqlText(CurrentUser.ID) & "', '0', ''"
        sqlstr = sqlstr & vbLf & "   , 0, 0, 0, 0, '', '', '', '', '', '', '', '', '', '', '', '" & SqlText(jyR.docDate) & "', '', '" & SqlText(jyR.docUser) & "', '', '" & SqlText(EMRSignAuto) & "', '" & SqlText(EMRDocSignAuto) & "', NULL, NULL, "
        sqlstr = sqlstr & vbLf & " '" & SqlText(jyR.inCert) & "', '', '', '', '', '', '', '', '' ) "

        My_EXECUTE(myCon, sqlstr, WSREC.JinryoDir & jyR.Saup)
    End Sub

    ''' <summary>
    ''' Returns False at once when the order has no days left (Chongto &lt; 1). Otherwise it counts
    ''' the days from JinryoRecord.Ymd to wjrR.Ymd and uses that number as an index into Jy10, a
    ''' tab-separated list of per-day flags. Only a "1" at that position blocks nothing.
    ''' </summary>
    Private Function DayCheck(jyR As jyRecord, wjrR As jrRecord) As Boolean
        Dim tmpDate As TimeSpan
        Dim tmpDayArr As String()


        If jyR.Chongto < 1 Then
            DayCheck = False
            Exit Function
        End If

        ' Val reduces the text to a number, and the "0000-00-00" mask turns eight digits yyyyMMdd
        ' into yyyy-MM-dd so IsDate can test it. If either date fails, the flag check is skipped
        ' and the result is True.
        If IsDate(Format(Val(wjrR.Ymd), "0000-00-00")) And IsDate(Format(Val(JinryoRecord.Ymd), "0000-00-00")) Then
            tmpDate = CDate(Format(Val(wjrR.Ymd), "0000-00-00")) - CDate(Format(Val(JinryoRecord.Ymd), "0000-00-00"))
            tmpDayArr = Split(jyR.Jy10, vbTab)

            ' Example: with Jy10 = "1<tab>0<tab>1", UBound is 2. An offset of 2 reads "1" and
            ' passes, an offset of 1 reads "0" and fails, and an offset of 5 lies past the list,
            ' so the check is skipped and the day passes.
            If UBound(tmpDayArr) >= tmpDate.Days Then
                If tmpDayArr(tmpDate.Days) <> "1" Then
                    DayCheck = False
                    Exit Function
                End If
            End If
        End If

        DayCheck = True
    End Function

    ''' <summary>
    ''' Writes one day of each pending order in jyR for the visit wjrR. smhR is read in parallel
    ''' with jyR, so smhR(i) must exist for every order that gets written. When firstInsert is True,
    ''' numbering starts from zero instead of the table maxima, and the visit row is not updated at
    ''' the end.
    ''' </summary>
    Private Sub jyDayInsert(wjrR As jrRecord, jyR() As jyRecord, jrTable As String, jyTable As String,
                            syTable As String, jiTable As String, ddTable As String, firstInsert As Boolean,
                            smhR() As SelfMedicineHistoryRecord)
        Dim sqlStr As String
        Dim sendjyR As jyRecord
        Dim i As Long
        Dim j As Long

        Dim jyDup As Long
        Dim jySeq As Long
        Dim jiDup As Long
        Dim jiSeq As Long

        Dim dayInsert As Boolean

        jyDup = 0
        jySeq = 0

        ' For a visit that already has rows, Dup and the sequence number (stored in mIlto)
        ' continue from the table's current maxima. For example, a maximum Dup of 4 gives the next
        ' two written orders 5 and 6. On a first insert they start at 1.
        If firstInsert = False Then
            jyDup = jyMaxDupSeek(DBName, jyTable, wjrR.Saup, wjrR.Auto)
            jySeq = jyMaxSeqSeek(DBName, jyTable, wjrR.Saup, wjrR.Auto)
        End If

        ' The extra table keeps its own Dup and sequence counters, read only when Setup204 is "Y"
        ' (case-insensitive). This matches the condition that later writes to that table.
        If UCase(WSREC.Setup204) = "Y" Then
            jiDup = jyMaxDupSeek(DBName, jiTable, wjrR.Saup, wjrR.Auto)
            jiSeq = jyMaxSeqSeek(DBName, jiTable, wjrR.Saup, wjrR.Auto)
        End If

        dayInsert = False

        For i = 0 To UBound(jyR)

            ' Orders with no days left, or whose day flag rejects this visit date, are skipped
            ' without touching the counters, the caller's count or the history.
            If jyR(i).Chongto < 1 Then
                GoTo NextPg
            End If

            sendjyR = jyR(i)

            If DayCheck(sendjyR, wjrR) = False Then
                GoTo NextPg
            End If

            ' Marks that at least one order was written; the visit row update after the loop
            ' depends on this flag.
            dayInsert = True

            ' Each written row stands for a single day, so Chongto is set to 1 (j) while the
            ' record's other quantities are kept.
            j = 1
            jyDup += 1
            jySeq += 1

            ' The copy takes the visit's keys (jrAuto, Saup, chart, dates) from wjrR so the row
            ' belongs to this visit, along with the running numbers. The visit's Etc9–Etc11 go
            ' into the record's Etc8–Etc10.
            sendjyR.jrAuto = wjrR.Auto
            sendjyR.Saup = wjrR.Saup
            sendjyR.Weibgu = wjrR.Weibgu
            sendjyR.Chart = wjrR.Chart
            sendjyR.Yuhyung = wjrR.Yuhyung
            sendjyR.Jinchal = wjrR.Jinchal
            sendjyR.Ymd = wjrR.Ymd
            sendjyR.Dd = wjrR.Dd
            sendjyR.Dup = jyDup
            sendjyR.mIlto = jySeq
            sendjyR.Chongto = j
            sendjyR.Etc8 = wjrR.Etc9
            sendjyR.Etc9 = wjrR.Etc10
            sendjyR.Etc10 = wjrR.Etc11
            sendjyR.Username = CurrentUser.ID
            ' docUser is replaced by the current user only when PJINCHAL is not empty; otherwise
            ' the record keeps its own value.
            If PJINCHAL <> "" Then
                sendjyR.docUser = CurrentUser.ID
            End If

            jyTableInsert(sendjyR, jyTable)
            syTableInsert(sendjyR, syTable)

            ' The extra row gets jy_auto NULL and points back to the order row through jy_oauto =
            ' Auto. Dup and mIlto are then overwritten with this table's own counters, so this
            ' must come after the two inserts above.
            If UCase(WSREC.Setup204) = "Y" And Trim(sendjyR.ysCode) <> "" Then
                jiDup += 1
                jiSeq += 1
                sendjyR.oAuto = sendjyR.Auto
                sendjyR.Dup = jiDup
                sendjyR.mIlto = jiSeq

                sqlStr = ""
                sqlStr = sqlStr & vbLf & "REPLACE INTO " & jiTable & " "
                sqlStr = sqlStr & vbLf & " ( jy_auto, jy_oauto, jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_dd, jy_ymd, jy_dup, jy_mcauto, jy_yscode, jy_myung, jy_gu, "
                sqlStr = sqlStr & vbLf & " jy_wecode, jy_hcode, jy_mcode, jy_danga, jy_jumsu, jy_ilto, jy_haesu, jy_chongto, jy_htoyak, jy_yongbup, jy_simya, jy_extendcode, jy_gyobu, jy_kumak, "
                sqlStr = sqlStr & vbLf & " jy_gumymd, jy_changeymd, jy_gschk, jy_username, jy_giwang, jy_dpgubun, jy_dpcode, jy_sutakkiho, jy_send, jy_bcode, jy_jcode, jy_chamgo, jy_bs, jy_rilto, "
                sqlStr = sqlStr & vbLf & " jy_milto, jy_lilto, jy_dilto, jy_bilto, jy_ybchasu, jy_etc1, jy_etc2, jy_etc3, jy_etc4, jy_etc5, jy_ogu, jy_owecode, jy_oilto, jy_ohaesu, jy_ochongto, "
                sqlStr = sqlStr & vbLf & " jy_oyongbup, jy_osimya, jy_ogonghyu, jy_ostat, jy_ogschk, jy_oextendcode, jy_ochamgo, jy_ogiwang, jy_odpgubun, jy_odpcode, jy_osend, jy_changed, jy_etc6, "
                sqlStr = sqlStr & vbLf & " jy_etc7, jy_etc8, jy_etc9, jy_etc10, jy_etc11, jy_etc12, jy_etc13, jy_etc14, jy_etc15, jy_etc16, jy_etc17, jy_etc18, jy_etc19, jy_etc20, jy_dc, "
                sqlStr = sqlStr & vbLf & " jy_orderday, jy_orderchongto, jy_tewonyak, jy_docdate, jy_dcdate, jy_pudate, jy_actdate, jy_docuser, jy_upuser, jy_dcuser, jy_puuser, jy_actuser, "
                sqlStr = sqlStr & vbLf & " jy_insign, jy_docsign, jy_upsign, jy_dcsign, jy_pusign, jy_actsign, jy_incert, jy_doccert, jy_upcert, jy_dccert, jy_pucert, jy_actcert, jy_ordernumber ) "
                sqlStr = sqlStr & vbLf & " VALUES ( "
                sqlStr = sqlStr & vbLf & " NULL, " & sendjyR.oAuto & ", " & sendjyR.jrAuto & ", '" & SqlText(sendjyR.Saup) & "', '" & SqlText(sendjyR.Weibgu) & "', '" & SqlText(sendjyR.Chart) & "', '" & SqlText(sendjyR.Yuhyung) & "', '" & SqlText(sendjyR.Jinchal) & "', "
                sqlStr = sqlStr & vbLf & " '" & SqlText(Mid(sendjyR.Ymd, 7, 2)) & "', '" & SqlText(sendjyR.Ymd) & "', " & sendjyR.Dup & ", " & sendjyR.mcAuto & ", '" & SqlText(sendjyR.ysCode) & "', '" & SqlText(sendjyR.Myung) & "', '" & SqlText(sendjyR.Gu) & "', '" & SqlText(sendjyR.Wecode) & "', "
                sqlStr = sqlStr & vbLf & " '" & SqlText(sendjyR.hCode) & "', '" & SqlText(sendjyR.mCode) & "', " & sendjyR.Danga & ", " & sendjyR.Jumsu & ", " & sendjyR.Ilto & ", " & sendjyR.Haesu & ", " & sendjyR.Chongto & ", " & sendjyR.Htoyak & ", '" & SqlText(sendjyR.Yongbup) & "', "
                sqlStr = sqlStr & vbLf & " '" & SqlText(sendjyR.Simya) & "', '" & SqlText(sendjyR.Extendcode) & "', " & sendjyR.Gyobu & ", " & sendjyR.Kumak & ", '" & SqlText(sendjyR.Gumsaymd) & "', '" & SqlText(sendjyR.Changeymd) & "', '" & SqlText(sendjyR.gsChk) & "', '" & SqlText(sendjyR.Username) & "', "
                sqlStr = sqlStr & vbLf & " '" & SqlText(sendjyR.Giwang) & "', '" & SqlText(sendjyR.dpGubun) & "', '" & SqlText(sendjyR.dpCode) & "', '" & SqlText(sendjyR.SutakKiho) & "', '" & SqlText(sendjyR.Send) & "', '" & SqlText(sendjyR.bCode) & "', '" & SqlText(sendjyR.jCode) & "', '" & SqlText(sendjyR.Chamgo) & "', "
                sqlStr = sqlStr & vbLf & " '" & SqlText(sendjyR.Bs) & "', " & sendjyR.rIlto & ", " & sendjyR.mIlto & ", " & sendjyR.lIlto & ", " & sendjyR.dIlto & ", " & sendjyR.bIlto & ", '" & SqlText(sendjyR.ybChasu) & "', '', DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
                ' jy_etc4 gets Jy6, Jy7 and Jy8 run together, and jy_etc5 gets Jy14 and Jy15
                ' separated by a tab. The o-prefixed quantity columns repeat the current values,
                ' so jy_ochongto is 1.
                sqlStr = sqlStr & vbLf & " '', '" & SqlText(sendjyR.Jy6 & sendjyR.Jy7 & sendjyR.Jy8) & "', '" & SqlText(sendjyR.Jy14 & vbTab & sendjyR.Jy15) & "', '" & SqlText(sendjyR.Gu) & "', '" & SqlText(sendjyR.Wecode) & "', " & sendjyR.Ilto & ", " & sendjyR.Haesu & ", " & sendjyR.Chongto & ", "
                ' jy_ogonghyu takes Jy7 and jy_ostat takes Jy6; the other o-prefixed columns copy
                ' their current counterparts.
                sqlStr = sqlStr & vbLf & " '" & SqlText(sendjyR.Yongbup) & "', '" & SqlText(sendjyR.Simya) & "', '" & SqlText(sendjyR.Jy7) & "', '" & SqlText(sendjyR.Jy6) & "', '" & SqlText(sendjyR.gsChk) & "', '" & SqlText(sendjyR.Extendcode) & "', '" & SqlText(sendjyR.Chamgo) & "', '" & SqlText(sendjyR.Giwang) & "', "
                ' jy_changed is '0', jy_etc6 to jy_etc20 are blank, and jy_dc is '0'.
                sqlStr = sqlStr & vbLf & " '" & SqlText(sendjyR.dpGubun) & "', '" & SqlText(sendjyR.dpCode) & "', '" & SqlText(sendjyR.Send) & "', '0', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '', '0', '" & SqlText(sendjyR.OrderDay) & "', "
                sqlStr = sqlStr & vbLf & " " & sendjyR.OrderChongto & ", '" & SqlText(sendjyR.TewonYak) & "', '" & SqlText(sendjyR.docDate) & "', '', '', '', '" & SqlText(sendjyR.docUser) & "', '', '', '', '', '" & SqlText(EMRSignAuto) & "', "
                sqlStr = sqlStr & vbLf & " '" & SqlText(EMRDocSignAuto) & "', NULL, NULL, NULL, NULL, '" & SqlText(sendjyR.inCert) & "', '" & SqlText(sendjyR.docCert) & "', '', '', '', '', '" & SqlText(sendjyR.orderNumber) & "' ) "
                My_EXECUTE(myCon, sqlStr, WSREC.JinryoDir & sendjyR.Saup)
            End If

            ' Takes one day off the caller's order. The array parameter still refers to the
            ' caller's array, so a later call for the next visit starts from the reduced count.
            jyR(i).Chongto -= 1

            ' The history uses the order's chart, falling back to the chart typed on the form when
            ' the order has none.
            Dim wChart As String = jyR(i).Chart
            If jyR(i).Chart = "" Then wChart = txtChart.Text


            Dim aDate As String
            ' aDate is the visit date plus the days still left. For example, 3 remaining days give
            ' the date three days after the visit, and 0 gives the visit date. ParseExact throws
            ' unless wjrR.Ymd is exactly yyyyMMdd.
            aDate = DateTime.ParseExact(wjrR.Ymd, "yyyyMMdd", System.Globalization.CultureInfo.InvariantCulture).AddDays(jyR(i).Chongto).ToString("yyyyMMdd")

            ' A history entry without a hospital name takes hospital, code and note from the form
            ' instead.
            If Trim(smhR(i).HpName) = "" Then
                SelfMedicineHistoryAdd(jyR(i).orderNumber, smhR(i).Ymd, aDate, wChart, cmbHospital.Text, txtHpCode.Text, txtBigo.Text, CurrentUser.ID)

            Else
                ' Here the history keeps its own order number, hospital, code and note, whereas
                ' the branch above uses the order's orderNumber.
                SelfMedicineHistoryAdd(smhR(i).OrderNumber, smhR(i).Ymd, aDate, wChart, smhR(i).HpName, smhR(i).HpCode, smhR(i).Bigo, CurrentUser.ID)

            End If
NextPg:
        Next

        ' The visit row is updated only when rows were added to an existing visit. Any of Etc3,
        ' Etc4 or Etc12 that reads "2" is set to "1", and other values stay as they are.
        If firstInsert = False And dayInsert = True Then
            If Trim(wjrR.Etc3) = "2" Then
                wjrR.Etc3 = "1"
            End If
            If Trim(wjrR.Etc4) = "2" Then
                wjrR.Etc4 = "1"
            End If
            If Trim(wjrR.Etc12) = "2" Then
                wjrR.Etc12 = "1"
            End If

            sqlStr = ""
            sqlStr = sqlStr & vbLf & "UPDATE " & jrTable & " SET "
            sqlStr = sqlStr & vbLf & " jr_enctype = '" & SqlText(WSREC.Setup237) & "', "
            ' jr_jumin takes whatever Encryptsql returns, unquoted, so that value must already be
            ' a complete SQL expression. jr_enctype is set from Setup237 in the same statement.
            sqlStr = sqlStr & vbLf & " jr_jumin = " & Encryptsql(wjrR.Jumin) & ", "
            sqlStr = sqlStr & vbLf & " jr_birthday = '" & SqlText(wjrR.Jr11) & "', "
            sqlStr = sqlStr & vbLf & " jr_etc3 = '" & SqlText(wjrR.Etc3) & "', "
            sqlStr = sqlStr & vbLf & " jr_etc4 = '" & SqlText(wjrR.Etc4) & "', "
            sqlStr = sqlStr & vbLf & " jr_etc12 = '" & SqlText(wjrR.Etc12) & "', "
            sqlStr = sqlStr & vbLf & " jr_update = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
            sqlStr = sqlStr & vbLf & " jr_upuser = '" & SqlText(CurrentUser.ID) & "', "
            sqlStr = sqlStr & vbLf & " jr_upsign = '" & SqlText(EMRSignAuto) & "', "
            sqlStr = sqlStr & vbLf & " jr_upcert = '" & SqlText(wjrR.upCert) & "' "
            sqlStr = sqlStr & vbLf & " WHERE jr_auto = " & wjrR.Auto & " "

            My_EXECUTE(myCon, sqlStr, WSREC.JinryoDir & wjrR.Saup)
        End If

        ' The order history is added for the visit date whether or not any order was written.
        OrderHistoryAdd(wjrR, wjrR.Ymd, ddTable)
    End Sub

    ''' <summary>
    ''' Calls BrSearch on clsSeek, loaded by reflection from pelnodexSeek.dll, with "Y" and the
    ''' given code, and reads the result from tmp afterwards. The first three characters are dropped
    ''' and spaces trimmed, so "12 abc" gives "abc"; an empty tmp gives an empty string.
    ''' </summary>
    Private Function yongbupSeek(brGubun As String) As String
        Dim tmp As String = ""
        DllReflection("pelnodexSeek.dll", "clsSeek").BrSearch(WSREC, myCon, "Y", tmp, brGubun)
        yongbupSeek = Trim(Mid(tmp, 4))
    End Function

    ''' <summary>
    ''' Setting RowCount to 0 and then to 100 leaves the first sheet with 100 empty rows, so no
    ''' earlier entries survive. The hospital, code and note fields are then cleared.
    ''' </summary>
    Private Sub ClearAll()
        With sprSelf.Sheets(0)
            .RowCount = 0
            .RowCount = 100
        End With

        cmbHospital.Text = ""
        txtHpCode.Text = ""
        txtBigo.Text = ""
    End Sub

    ''' <summary>
    ''' Reloads the code list with "03" when the option changes, but only once a chart number has
    ''' been entered; with an empty chart nothing happens.
    ''' </summary>
    Private Sub optToYak_CheckValueChanged(sender As Object, e As EventArgs) Handles optToYak.CheckedChanged
        If txtChart.Text <> "" Then codeListLoad("03", "", "")
    End Sub
End Class
