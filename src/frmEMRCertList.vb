' Lists electronic-signature requests for a chosen business, department, ward and date range, and
' lets the user sign the checked rows in one batch. firstSetting fills the filter combos, sets
' certSection from PJINCHAL and the user's department, picks the clinic database and table kind
' from HANBANG, and then loads the list, so it must run before any button is used. ListLoad checks
' the filters and, when asked, first calls EMRCertInsert. That routine scans source tables for
' rows not yet flagged, registers each one through clsCert.Request and flags it. EMRCertList then
' reads the yearly emrcert tables into sprList, storing each record in its row Tag, and
' EMRBatchCert passes the checked Tags to EMRCertAdd.
Imports pelnodexModCommon
Imports pelnodexVarSetup
Imports MySql.Data.MySqlClient

Public Class frmEMRCertList

    ''' <summary>
    ''' User record of the signer. Its Bu, Jinchal, certYes and ID fields decide the section, the
    ''' locked filters, whether signing is enabled, and whose requests are read or created, so it
    ''' must be set before firstSetting.
    ''' </summary>
    Public mUsrR As clsVarSetup.userRecord
    ''' <summary>
    ''' Department code supplied by the caller. When it is not blank, firstSetting locks the
    ''' department combo to it, shows all wards and sets certSection to "01".
    ''' </summary>
    Public PJINCHAL As String = ""
    ''' <summary>
    ''' Chooses the clinic database (WSREC.MisDir or WSREC.JinryoDir), the table kind passed to
    ''' TableCreate, and the program name and code written into clinic and progress-note requests.
    ''' </summary>
    Public HANBANG As Boolean = False

    ''' <summary>
    ''' "00", "01" or "02", set only in firstSetting. EMRCertInsert uses it to choose which source
    ''' tables to register, and EMRCertList uses it to filter ec_index and, for "02", to limit rows
    ''' to the current user.
    ''' </summary>
    Private certSection As String = ""
    Private inChecking As Boolean = False
    ''' <summary>
    ''' Database name prefix; the business number is appended to it to reach the monthly jr tables.
    ''' </summary>
    Private DbNAme As String = ""
    ''' <summary>
    ''' Table kind handed to TableCreate for each monthly clinic table.
    ''' </summary>
    Private JiTEM As String = ""

    'SQL 문자열 값 이스케이프
    Private Shared Function SqlText(value As String) As String
        ' Escapes a value for use inside single quotes in the hand-built SQL below. Nothing is
        ' treated as an empty string, so a missing field never turns the quote pair into an error.
        Return MySqlHelper.EscapeString(If(value, ""))
    End Function

    ''' <summary>
    ''' Sets every credential field of the given certificate record to its empty value and turns off
    ''' certYes.
    ''' </summary>
    Public Sub certRecordClear(certR As clsVarSetup.EMRCertRecord)
        certR.certID = ""
        certR.certPass = ""
        certR.certDN = ""
        certR.certNumber = ""
        certR.certIndex = 0
        certR.certYes = False
        certR.certLib = Nothing
    End Sub

    ''' <summary>
    ''' Callers must set mUsrR, PJINCHAL and HANBANG first. The function always returns True, and
    ''' ends with a list load that reads existing requests without registering new ones.
    ''' </summary>
    Public Function firstSetting() As Boolean

        pelnodexModComSpread.modComSpread.SpreadSetCursor(Me)

        ' Both pickers start on today, so the first load covers a single day.
        dtpSymd.Text = CStr(Date.Now)
        dtpEymd.Text = CStr(Date.Now)

        MCombox_Saup(cmbSaup, lab_saup, HANBANG)

        '진찰 콤보에 값을 채워준다.

        MCombox_Doctor(cmbJinchal, Format(Date.Now, "yyyyMMdd"), False, HANBANG, True)

        MCombox_Bsbase(cmbDong)

        ' Becomes non-blank only for a ward user whose Jinchal is not "00". It is tested for
        ' blankness only, so a ward user with Jinchal "00" keeps a free ward combo.
        Dim bsBunho As String = ""

        '관리부 프로그램 사용자 진찰과 병동의 세팅
        If Trim(mUsrR.Bu) = "11" And Trim(mUsrR.Jinchal) <> "00" Then
            ' Takes the second character of the user's Jinchal; for example, "12" gives "2".
            bsBunho = Mid(mUsrR.Jinchal, 2, 1)
        End If

        ' The default section. In EMRCertInsert it selects only the psychotherapy scan, and
        ' EMRCertList adds no ec_index filter for it because "00" is not greater than "00".
        certSection = "00"

        ' A caller-given department takes priority over the user's own department. The ward is
        ' fixed to all, and chkID becomes visible so the list can be narrowed to the user's own
        ' entries.
        If Trim(PJINCHAL) <> "" Then
            certSection = "01"
            ' The combo text is the code followed by the department name looked up for the start
            ' date. This matches the "code name" format that the combo items use.
            cmbJinchal.Text = PJINCHAL & " " & jinchalMyungSeek(PJINCHAL, Format(dtpSymd.Value, "yyyyMMdd"), "")
            cmbJinchal.Enabled = False
            cmbDong.Text = "0 전체"
            cmbDong.Enabled = False
            chkID.Visible = True
        ElseIf Trim(mUsrR.Bu) = "11" Then
            ' Ward users (Bu "11") get section "02". Their department is forced to all, and the
            ' ward is locked to their own Jinchal when one is set.
            certSection = "02"
            If Trim(bsBunho) <> "" Then
                With cmbDong
                    .Text = mUsrR.Jinchal & " " & bsBaseNameSeek("1", mUsrR.Jinchal)
                    .Enabled = False
                End With
            End If
            cmbJinchal.Text = "00 전체"
            cmbJinchal.Enabled = False
        End If

        '20151123 서명할수있는 권한이 있을때는 서명버튼을 활성화 한다.
        If mUsrR.certYes Then
            cmdCert.Enabled = True
        Else
            cmdCert.Enabled = False
        End If

        '20170113 hanbang
        If HANBANG = True Then
            ' The business number is appended to this at query time, giving one clinic database
            ' per business.
            DbNAme = WSREC.MisDir
            JiTEM = "hjinryo "
        Else
            DbNAme = WSREC.JinryoDir
            JiTEM = "jinryo"
        End If

        ' Registration is not requested here, so opening the form only reads the requests already
        ' stored.
        ListLoad()

        Return True
    End Function

    '미등록 판독조회(2023년 9월 부터...)
    Private Sub NoRegPdListLoad()
        ' Validates the same filters as ListLoad. In place of the section-based registration, it
        ' registers inpatient reading reports through pdCertInsert when WSREC.Setup30 is "Y", and
        ' then lists the requests.
        Dim sSaup As String
        Dim sJinchal As String
        Dim sDong As String
        Dim Symd As String
        Dim Eymd As String
        Dim sType As String = "0"
        Dim sstationSql As String = ""

        ' A non-numeric SelectedValue (nothing chosen) stops the load before any query runs.
        sSaup = cmbSaup.SelectedValue
        If IsNumeric(sSaup) = False Then
            MsgBox("사업자를 선택하세요.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
            Exit Sub
        End If

        sDong = cmbDong.SelectedValue
        ' Val below 1 covers both the "0" entry for all wards and an empty value; both become
        ' "00". Any real ward gets the IN-list fragment from stationSeek, which is later spliced
        ' into the ward filters.
        If Val(sDong) < 1 Then
            sDong = "00"
        Else
            sstationSql = stationSeek(sDong)
        End If

        sJinchal = cmbJinchal.SelectedValue
        If Val(sJinchal) < 1 Then
            sJinchal = "00"
        End If

        Symd = Format(dtpSymd.Value, "yyyyMMdd")
        Eymd = Format(dtpEymd.Value, "yyyyMMdd")


        ' A plain string compare is valid here because both values are fixed-width yyyyMMdd text,
        ' so character order matches date order.
        If Trim(Symd) > Trim(Eymd) Then
            Msg("시작일자가 종료일자보다 큽니다.!!", MessageBoxButtons.OK, 1, "")
            dtpSymd.Focus()
            Exit Sub
        End If

        ' "1" lists unsigned requests (ec_check other than '2'), "2" lists signed ones, and "0"
        ' adds no check filter.
        If optType1.Checked = True Then
            sType = "1"
        ElseIf optType2.Checked = True Then
            sType = "2"
        Else
            sType = "0"
        End If

        '전자서명 보류(2023/09/22)
        If UCase(WSREC.Setup30) = "Y" Then
            pdCertInsert(sSaup, sJinchal, Symd, Eymd)
        End If


        EMRCertList(sSaup, sJinchal, sDong, Symd, Eymd, sType, sstationSql)

    End Sub

    ''' <summary>
    ''' cmdSeek passes True, so source rows in the range are registered before the list is read. The
    ''' other callers only reread the list.
    ''' </summary>
    Private Sub ListLoad(Optional missingCertRecord As Boolean = False)

        Dim sSaup As String
        Dim sJinchal As String
        Dim sDong As String
        Dim Symd As String
        Dim Eymd As String
        Dim sType As String = "0"
        Dim sstationSql As String = ""

        ' Same filter validation as NoRegPdListLoad. "00" for the department or ward means no
        ' filter downstream.
        sSaup = cmbSaup.SelectedValue
        If IsNumeric(sSaup) = False Then
            MsgBox("사업자를 선택하세요.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
            Exit Sub
        End If

        sDong = cmbDong.SelectedValue
        If Val(sDong) < 1 Then
            sDong = "00"
        Else
            sstationSql = stationSeek(sDong)
        End If

        sJinchal = cmbJinchal.SelectedValue
        If Val(sJinchal) < 1 Then
            sJinchal = "00"
        End If

        Symd = Format(dtpSymd.Value, "yyyyMMdd")
        Eymd = Format(dtpEymd.Value, "yyyyMMdd")


        If Trim(Symd) > Trim(Eymd) Then
            Msg("시작일자가 종료일자보다 큽니다.!!", MessageBoxButtons.OK, 1, "")
            dtpSymd.Focus()
            Exit Sub
        End If

        If optType1.Checked = True Then
            sType = "1"
        ElseIf optType2.Checked = True Then
            sType = "2"
        Else
            sType = "0"
        End If

        ' Registration runs before listing so that the newly created requests already appear in
        ' the grid.
        If missingCertRecord Then
            EMRCertInsert(sSaup, sJinchal, sDong, Symd, Eymd, sstationSql)
        End If
        EMRCertList(sSaup, sJinchal, sDong, Symd, Eymd, sType, sstationSql)

    End Sub

    Private Sub EMRCertInsert(sSaup As String,
                              sJinchal As String,
                              sDong As String,
                              Symd As String,
                              Eymd As String,
                              Optional stationSql As String = "00")
        ' Section "01" registers clinic records and progress notes by department. Section "02"
        ' registers nursing notes and the three checklists by ward. Any other section, including
        ' the default "00", registers psychotherapy only.
        Select Case certSection
            Case "01"
                '진찰과
                jinryoCertInsert(sSaup, sJinchal, Symd, Eymd)
                progressCertInsert(sSaup, sJinchal, Symd, Eymd)
            Case "02"
                'NS, LDRG, PNE, SEP
                nsCertInsert(sSaup, sDong, Symd, Eymd, stationSql)
                ldrgCertInsert(sSaup, sDong, Symd, Eymd, stationSql)
                pneCertInsert(sSaup, sDong, Symd, Eymd, stationSql)
                sepCertInsert(sSaup, sDong, Symd, Eymd, stationSql)
            Case Else
                'PSY
                psyCertInsert(sSaup, sDong, Symd, Eymd, stationSql)
        End Select

    End Sub

    ''' <summary>
    ''' Clinic records live in monthly tables named jr plus yyyyMM, so the range is walked one month
    ''' at a time. Each row not yet flagged becomes an index "01" request, and is then flagged with
    ''' jr_etc12 '2' so it is not registered again.
    ''' </summary>
    Private Sub jinryoCertInsert(sSaup As String,
                                 sJinchal As String,
                                 Symd As String, Eymd As String)
        Dim dT As New DataTable
        Dim sSql As String
        Dim jrR As New certTableRecord
        Dim Cnt As Integer = 0
        Dim InYm As Integer = 0
        Dim ToYm As Integer = 0
        Dim Ibwonymd As String = ""
        Dim Tosangymd As String = ""
        Dim bsIbwon As String = ""
        Dim MyTable As String = ""

        ' Mid returns text, and the assignment converts it to an integer month key. For example, a
        ' range from N1115 to (N+1)0210 visits months N11, N12, (N+1)01 and (N+1)02.
        InYm = Mid(Symd, 1, 6)
        Do While Trim(InYm) <= Mid(Eymd, 1, 6)
            ' The month key is split into its year (ToYm) and month (Cnt), both of which the
            ' loop's increment step uses.
            ToYm = Mid(InYm, 1, 4)
            Cnt = Mid(InYm, 5, 2)
            ' Clamps each month's window to the overall range. The first month starts at Symd, the
            ' last month ends at Eymd, and any other month runs from day 01 to the day part that
            ' NalsuGaesan2 returns for that year and month.
            If Mid(Symd, 1, 6) = Trim(InYm) Then
                Ibwonymd = Symd
                If Mid(Eymd, 1, 6) = Trim(InYm) Then
                    Tosangymd = Eymd
                Else
                    Tosangymd = Trim(InYm) & NalsuGaesan2(ToYm, Cnt)
                End If
            Else
                If Mid(Eymd, 1, 6) = Trim(InYm) Then
                    Ibwonymd = Trim(InYm) & "01"
                    Tosangymd = Eymd
                Else
                    Ibwonymd = Trim(InYm) & "01"
                    Tosangymd = Trim(InYm) & NalsuGaesan2(ToYm, Cnt)
                End If
            End If

            MyTable = "jr" & Trim(InYm)

            ' Called for each month's table before it is queried, with the table kind chosen by
            ' HANBANG.
            TableCreate(myCon, JiTEM, DbNAme & sSaup, MyTable)

            sSql = ""
            sSql = sSql & vbLf & "SELECT * "
            sSql = sSql & vbLf & "FROM " & MyTable & " "
            sSql = sSql & vbLf & "WHERE jr_saup = '" & SqlText(sSaup) & "' "
            If Not Trim(sJinchal) = "00" Then
                sSql = sSql & vbLf & "  AND jr_jinchal = '" & SqlText(sJinchal) & "' "
            End If
            sSql = sSql & vbLf & "  AND jr_ymd >= '" & SqlText(Ibwonymd) & "' "
            sSql = sSql & vbLf & "  AND jr_ymd <= '" & SqlText(Tosangymd) & "' "
            ' '2' marks rows already registered (set by the UPDATE below), and rows with jr_dc '1'
            ' are left out.
            sSql = sSql & vbLf & "  AND jr_etc12 <> '2' "
            sSql = sSql & vbLf & "  AND jr_dc <> '1' "
            sSql = sSql & vbLf & "ORDER BY jr_chart ASC, jr_ymd ASC "

            dT = My_SELECT(myCon, sSql, DbNAme & sSaup)

            If dT.Rows.Count > 0 Then
                For i As Integer = 0 To dT.Rows.Count - 1

                    ' One record instance is reused across rows, so it is reinitialised to keep
                    ' values from the previous row out of the next request.
                    jrR.Initialize()

                    jrR.Auto = 0
                    jrR.Saup = Trim(dT.Rows(i).Item("jr_saup") & "")
                    jrR.Weibgu = Trim(dT.Rows(i).Item("jr_weibgu") & "")
                    jrR.Index = "01"
                    jrR.Ymd = Trim(dT.Rows(i).Item("jr_ymd") & "")
                    jrR.Chart = Trim(dT.Rows(i).Item("jr_chart") & "")
                    jrR.Jinchal = Trim(dT.Rows(i).Item("jr_jinchal") & "")
                    jrR.Check = 0
                    jrR.Suname = Trim(dT.Rows(i).Item("jr_suname") & "")
                    jrR.Sex = Trim(dT.Rows(i).Item("jr_sex") & "")
                    jrR.Age = Trim(dT.Rows(i).Item("jr_age") & "")
                    jrR.bsCode = ""

                    ' Only inpatient rows (weibgu "1") get a room code. The admission found by
                    ' itSeek and jrR.bsCode are passed to IbwonJinchal, while outpatient rows keep
                    ' an empty bsCode.
                    If Trim(dT.Rows(i).Item("jr_weibgu") & "") = "1" Then
                        bsIbwon = itSeek(jrR.Chart, jrR.Ymd)
                        IbwonJinchal(jrR.Chart,
                                     bsIbwon,
                                     jrR.Ymd,
                                     jrR.bsCode,
                                     "")
                    End If

                    '한방일 때
                    If HANBANG = True Then
                        ' Code "11" for the herbal clinic and "01" otherwise. EMRCertMaking later
                        ' uses this code to choose xmlMakeHJinryo or xmlMakeJinryo.
                        jrR.Program = "한방진료실"
                        jrR.Code = "11"
                    Else
                        jrR.Program = "진료실"
                        jrR.Code = "01"
                    End If

                    jrR.User = mUsrR.ID
                    jrR.Computer = Trim(COMNAME)
                    ' The source row key is stored with the request and reused as the UPDATE key
                    ' below.
                    jrR.eAuto = CDbl(dT.Rows(i).Item("jr_auto"))

                    clsCert.Request(mUsrR, jrR.Index, jrR.Code, jrR.Saup, jrR.Weibgu, jrR.Chart, jrR.Jinchal, jrR.Ymd, jrR.eAuto,
                                    jrR.Program, jrR.Suname, jrR.Sex, jrR.Age, jrR.bsCode, "", False, "01")

                    ' The flag is written only after Request returns, so an exception thrown by
                    ' Request leaves the row unflagged and it is picked up again on the next
                    ' registration.
                    sSql = ""
                    sSql = sSql & vbLf & "UPDATE " & MyTable & " SET "
                    sSql = sSql & vbLf & " jr_etc12 = '2' "
                    sSql = sSql & vbLf & "WHERE jr_auto = " & jrR.eAuto & " "

                    My_EXECUTE(myCon, sSql, DbNAme & sSaup)


                Next
            End If
            dT = Nothing

            ' Moves to the next month and rolls the year over. For example, year N month 12
            ' becomes month 13, which turns into year N+1 month 1, giving key (N+1)01.
            Cnt = Cnt + 1
            If Cnt > 12 Then
                ToYm = ToYm + 1
                Cnt = 1
            End If
            InYm = Format(ToYm, "0000") & Format(Cnt, "00")
        Loop

    End Sub

    ''' <summary>
    ''' Progress notes sit in one table in WSREC.DBDir. Kinds 'A' and 'B' become index "01" requests
    ''' with codes 02/03, or 12/13 for the herbal clinic, and each one is then flagged with
    ''' prog_etc1 '2'.
    ''' </summary>
    Private Sub progressCertInsert(sSaup As String,
                                   sJinchal As String,
                                   Symd As String, Eymd As String)
        Dim dT As New DataTable
        Dim sSql As String
        Dim progR As New certTableRecord
        Dim _Gubun As String
        Dim bsIbwon As String = ""

        sSql = ""
        sSql = sSql & vbLf & "SELECT * "
        sSql = sSql & vbLf & "FROM progressnote "
        sSql = sSql & vbLf & "WHERE prog_saup = '" & SqlText(sSaup) & "' "
        If Not Trim(sJinchal) = "00" Then
            sSql = sSql & vbLf & " AND prog_jinchal = '" & SqlText(sJinchal) & "' "
        End If
        sSql = sSql & vbLf & " AND prog_ymd >= '" & SqlText(Symd) & "' "
        sSql = sSql & vbLf & " AND prog_ymd <= '" & SqlText(Eymd) & "' "
        sSql = sSql & vbLf & " AND prog_etc1 <> '2' "
        ' Because only 'A' and 'B' are selected, the Select Case below always sets Program and
        ' Code.
        sSql = sSql & vbLf & " AND prog_gubun IN ( 'A', 'B' )"
        sSql = sSql & vbLf & " AND prog_dc <> '1' "
        sSql = sSql & vbLf & "ORDER BY prog_ymd ASC, prog_chart ASC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        If dT.Rows.Count > 0 Then
            For i As Integer = 0 To dT.Rows.Count - 1
                _Gubun = Trim(dT.Rows(i).Item("prog_gubun") & "")
                progR.Initialize()

                progR.Auto = 0
                progR.Saup = Trim(dT.Rows(i).Item("prog_saup") & "")
                progR.Weibgu = Trim(dT.Rows(i).Item("prog_weibgu") & "")
                progR.Index = "01"

                '한방여부에 따라서... 
                Select Case Trim(_Gubun)
                    Case "A"
                        If HANBANG = True Then
                            progR.Program = "한방경과기록"
                            progR.Code = "12"
                        Else
                            progR.Program = "경과기록"
                            progR.Code = "02"
                        End If
                    Case "B"
                        If HANBANG = True Then
                            progR.Program = "한방의사지시기록"
                            progR.Code = "13"
                        Else
                            progR.Program = "의사지시기록"
                            progR.Code = "03"
                        End If

                End Select

                progR.Ymd = Trim(dT.Rows(i).Item("prog_ymd") & "")
                progR.Chart = Trim(dT.Rows(i).Item("prog_chart") & "")
                progR.Jinchal = Trim(dT.Rows(i).Item("prog_jinchal") & "")
                progR.Check = 0
                ' Patient name, sex and age come from injukSeek by chart and date, not from the
                ' progress row.
                injukSeek(progR.Chart, progR.Ymd, progR.Suname, progR.Sex, progR.Age)

                progR.bsCode = ""

                ' Inpatient rows get a room code by the same itSeek and IbwonJinchal lookup used
                ' for clinic records.
                If Trim(progR.Weibgu) = "1" Then
                    bsIbwon = itSeek(progR.Chart, progR.Ymd)
                    IbwonJinchal(progR.Chart,
                                 bsIbwon,
                                 progR.Ymd,
                                 progR.bsCode,
                                 "")
                End If

                progR.User = mUsrR.ID
                progR.Computer = Trim(COMNAME)
                progR.eAuto = CDbl(dT.Rows(i).Item("prog_auto"))

                clsCert.Request(mUsrR, progR.Index, progR.Code, progR.Saup, progR.Weibgu, progR.Chart, progR.Jinchal, progR.Ymd, progR.eAuto,
                                    progR.Program, progR.Suname, progR.Sex, progR.Age, progR.bsCode, "", False, "01")

                sSql = ""
                sSql = sSql & vbLf & "UPDATE progressnote SET "
                sSql = sSql & vbLf & " prog_etc1 = '2' "
                sSql = sSql & vbLf & " WHERE prog_auto = " & progR.eAuto & " "

                My_EXECUTE(myCon, sSql, WSREC.DBDir)


            Next
        End If
        dT = Nothing

    End Sub

    ''' <summary>
    ''' Nursing notes registered by the current user become index "02", code "01" requests. A
    ''' request is made per distinct business, admission, chart, date, department and room
    ''' combination, not per note row.
    ''' </summary>
    Private Sub nsCertInsert(sSaup As String,
                             sDong As String,
                             Symd As String,
                             Eymd As String,
                             Optional stationSql As String = "")
        Dim dT As New DataTable
        Dim sSql As String
        Dim nsR As New certTableRecord
        Dim bsIbwon = ""

        sSql = ""
        ' DISTINCT collapses the many note rows of one patient day into a single request. This is
        ' why there is no row key to store.
        sSql = sSql & vbLf & "SELECT DISTINCT ns_saup, ns_ibymd, ns_chart, ns_ymd, ns_jinchal, ns_bscode"
        sSql = sSql & vbLf & "FROM ns "
        sSql = sSql & vbLf & "WHERE ns_saup = '" & SqlText(sSaup) & "' "
        sSql = sSql & vbLf & "  AND ns_ymd >= '" & SqlText(Symd) & "' "
        sSql = sSql & vbLf & "  AND ns_ymd <= '" & SqlText(Eymd) & "' "
        sSql = sSql & vbLf & "  AND ns_etc5 <> '2' "
        '20170116
        If Not Trim(stationSql) = "" Then
            ' stationSql is the IN list built by stationSeek and is matched against the first
            ' three characters of the room code.
            sSql = sSql & vbLf & " AND LEFT(ns_bscode, 3) IN ( " & stationSql & " ) "
        End If
        sSql = sSql & vbLf & "  AND ns_username = '" & SqlText(mUsrR.ID) & "' "
        sSql = sSql & vbLf & "  AND ns_dc <> '1' "
        sSql = sSql & vbLf & "ORDER BY ns_ymd ASC, ns_chart ASC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        For i As Integer = 0 To dT.Rows.Count - 1
            nsR.Initialize()

            nsR.Auto = 0
            nsR.Saup = Trim(dT.Rows(i).Item("ns_saup") & "")
            nsR.Weibgu = "1"
            nsR.Index = "02"
            nsR.Code = "01"
            nsR.Ymd = Trim(dT.Rows(i).Item("ns_ymd") & "")
            nsR.Chart = Trim(dT.Rows(i).Item("ns_chart") & "")
            nsR.Jinchal = Trim(dT.Rows(i).Item("ns_jinchal") & "")
            nsR.Check = 0
            injukSeek(nsR.Chart, nsR.Ymd, nsR.Suname, nsR.Sex, nsR.Age)
            nsR.bsCode = Trim(dT.Rows(i).Item("ns_bscode") & "")
            nsR.User = mUsrR.ID
            nsR.Computer = Trim(COMNAME)
            ' There is no single source row to point at, so eAuto stays 0 and the flag below is
            ' applied by business, chart, admission date and date.
            nsR.eAuto = 0

            nsR.Program = "간호기록"

            ' The admission date is kept only to use as a key in the flag UPDATE.
            bsIbwon = Trim(dT.Rows(i).Item("ns_ibymd") & "")
            clsCert.Request(mUsrR, nsR.Index, nsR.Code, nsR.Saup, nsR.Weibgu, nsR.Chart, nsR.Jinchal, nsR.Ymd, nsR.eAuto,
                                    nsR.Program, nsR.Suname, nsR.Sex, nsR.Age, nsR.bsCode, "", False, "01")

            sSql = ""
            ' Flags every note row of that patient day, including rows that were not individually
            ' selected, so later scans skip the whole day.
            sSql = sSql & vbLf & " UPDATE ns SET "
            sSql = sSql & vbLf & " ns_etc5 = '2' "
            sSql = sSql & vbLf & " WHERE ns_saup = '" & SqlText(nsR.Saup) & "' "
            sSql = sSql & vbLf & " AND ns_chart = '" & SqlText(nsR.Chart) & "' "
            sSql = sSql & vbLf & " AND ns_ibymd = '" & SqlText(bsIbwon) & "' "
            sSql = sSql & vbLf & " AND ns_ymd = '" & SqlText(nsR.Ymd) & "' "

            My_EXECUTE(myCon, sSql, WSREC.DBDir)
        Next
        dT = Nothing


    End Sub

    ''' <summary>
    ''' Long-term care checklists entered by the current user become index "02", code "51" requests
    ''' keyed by ldl_auto. They are selected by start date and flagged with ldl_etc7 '2'.
    ''' </summary>
    Private Sub ldrgCertInsert(sSaup As String,
                               sDong As String,
                               Symd As String,
                               Eymd As String,
                               Optional stationSql As String = "")
        '장기요양점검표
        Dim dT As New DataTable
        Dim sSql As String
        Dim ldrR As New certTableRecord
        Dim ldrIbwonYmd As String

        sSql = ""
        sSql = sSql & vbLf & "SELECT * "
        sSql = sSql & vbLf & "FROM ltcdrglist "
        sSql = sSql & vbLf & "WHERE ldl_saup = '" & SqlText(sSaup) & "' "
        sSql = sSql & vbLf & "  AND ldl_startymd >= '" & SqlText(Symd) & "' "
        sSql = sSql & vbLf & "  AND ldl_startymd <= '" & SqlText(Eymd) & "' "
        sSql = sSql & vbLf & "  AND ldl_etc7 <> '2' "
        '20170116
        If Not Trim(stationSql) = "" Then
            sSql = sSql & vbLf & " AND LEFT(ldl_byungsil, 3) IN ( " & stationSql & " ) "
        End If
        ' Only the current user's checklists are registered, which fits the user filter that
        ' section "02" applies when listing.
        sSql = sSql & vbLf & "  AND ldl_username = '" & SqlText(mUsrR.ID) & "' "
        sSql = sSql & vbLf & "  AND ldl_dc <> '1' "
        sSql = sSql & vbLf & "ORDER BY ldl_startymd ASC, ldl_chart ASC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        For i As Integer = 0 To dT.Rows.Count - 1
            ldrR.Initialize()

            ldrR.Auto = 0
            ldrR.Saup = Trim(dT.Rows(i).Item("ldl_saup") & "")
            ldrR.Weibgu = "1"
            ldrR.Index = "02"
            ldrR.Code = "51"
            ' The checklist start date becomes the request date, which places the request in that
            ' year's emrcert table when listing.
            ldrR.Ymd = Trim(dT.Rows(i).Item("ldl_startymd") & "")
            ldrR.Chart = Trim(dT.Rows(i).Item("ldl_chart") & "")
            ldrR.Check = 0
            ldrR.Suname = Trim(dT.Rows(i).Item("ldl_suname") & "")
            ldrR.Sex = Trim(dT.Rows(i).Item("ldl_sex") & "")
            ldrR.Age = Trim(dT.Rows(i).Item("ldl_nai") & "")
            ldrR.bsCode = Trim(dT.Rows(i).Item("ldl_byungsil") & "")
            ldrR.User = mUsrR.ID
            ldrR.Computer = Trim(COMNAME)
            ldrR.eAuto = CDbl(dT.Rows(i).Item("ldl_auto"))
            ldrR.Program = "장기요양점검표"
            ldrIbwonYmd = Trim(dT.Rows(i).Item("ldl_ibymd") & "")

            clsCert.Request(mUsrR, ldrR.Index, ldrR.Code, ldrR.Saup, ldrR.Weibgu, ldrR.Chart, ldrR.Jinchal, ldrR.Ymd, ldrR.eAuto,
                                    ldrR.Program, ldrR.Suname, ldrR.Sex, ldrR.Age, ldrR.bsCode, "", False, "01")

            sSql = ""
            sSql = sSql & vbLf & " UPDATE ltcdrglist SET "
            sSql = sSql & vbLf & " ldl_etc7 = '2' "
            sSql = sSql & vbLf & " WHERE ldl_auto = " & ldrR.eAuto & " "
            sSql = sSql & vbLf & " AND ldl_dc <> '1' "

            My_EXECUTE(myCon, sSql, WSREC.DBDir)
        Next
        dT = Nothing


    End Sub

    ''' <summary>
    ''' Pneumonia checklists entered by the current user become index "02", code "52" requests keyed
    ''' by pne_auto, and are flagged with pne_etc2 '2'.
    ''' </summary>
    Private Sub pneCertInsert(sSaup As String,
                              sDong As String,
                              Symd As String,
                              Eymd As String,
                              Optional stationSql As String = "")
        '폐렴점검표
        Dim dT As New DataTable
        Dim sSql As String
        Dim pneR As New certTableRecord
        Dim pneIbwonYmd As String

        sSql = ""
        ' This query does not filter by business. Each request takes its business from the chosen
        ' sSaup.
        sSql = sSql & vbLf & "SELECT * FROM pnelist "
        sSql = sSql & vbLf & "WHERE pne_startymd >= '" & SqlText(Symd) & "' "
        sSql = sSql & vbLf & "  AND pne_startymd <= '" & SqlText(Eymd) & "' "
        sSql = sSql & vbLf & "  AND pne_etc2 <> '2' "
        '20170116
        If Not Trim(stationSql) = "" Then
            sSql = sSql & vbLf & "  AND LEFT(pne_byungsil, 3) IN ( " & stationSql & " ) "
        End If
        sSql = sSql & vbLf & "  AND pne_inuser = '" & SqlText(mUsrR.ID) & "' "
        sSql = sSql & vbLf & "  AND pne_dc <> '1' "
        sSql = sSql & vbLf & "ORDER BY pne_startymd ASC, pne_chart ASC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        For i As Integer = 0 To dT.Rows.Count - 1
            pneR.Initialize()

            pneR.Auto = 0
            ' Set from the argument, not from the row.
            pneR.Saup = sSaup
            pneR.Weibgu = "1"
            pneR.Index = "02"
            pneR.Code = "52"
            pneR.Ymd = Trim(dT.Rows(i).Item("pne_startymd") & "")
            pneR.Chart = Trim(dT.Rows(i).Item("pne_chart") & "")
            pneR.Check = 0
            pneR.Suname = Trim(dT.Rows(i).Item("pne_suname") & "")
            pneR.Sex = Trim(dT.Rows(i).Item("pne_sex") & "")
            pneR.Age = Trim(dT.Rows(i).Item("pne_nai") & "")
            pneR.bsCode = Trim(dT.Rows(i).Item("pne_byungsil") & "")
            pneR.User = mUsrR.ID
            pneR.Computer = Trim(COMNAME)
            pneR.eAuto = CDbl(dT.Rows(i).Item("pne_auto"))
            pneR.Program = "폐렴점검표"
            pneIbwonYmd = Trim(dT.Rows(i).Item("pne_ibymd") & "")

            clsCert.Request(mUsrR, pneR.Index, pneR.Code, pneR.Saup, pneR.Weibgu, pneR.Chart, pneR.Jinchal, pneR.Ymd, pneR.eAuto,
                                    pneR.Program, pneR.Suname, pneR.Sex, pneR.Age, pneR.bsCode, "", False, "01")

            sSql = ""
            sSql = sSql & vbLf & "UPDATE pnelist SET "
            sSql = sSql & vbLf & "      pne_etc2 = '2' "
            sSql = sSql & vbLf & "WHERE pne_auto = " & pneR.eAuto & " "
            sSql = sSql & vbLf & "  AND pne_dc <> '1' "

            My_EXECUTE(myCon, sSql, WSREC.DBDir)
        Next
        dT = Nothing
    End Sub

    ''' <summary>
    ''' Sepsis checklists entered by the current user become index "02", code "53" requests keyed by
    ''' sep_auto, and are flagged with sep_etc2 '2'.
    ''' </summary>
    Private Sub sepCertInsert(sSaup As String,
                              sDong As String,
                              Symd As String,
                              Eymd As String,
                              Optional stationSql As String = "")
        '패혈증점검표
        Dim dT As New DataTable
        Dim sSql As String
        Dim sepR As New certTableRecord
        Dim sepIbwonYmd As String

        sSql = ""
        sSql = sSql & vbLf & "SELECT * FROM seplist "
        sSql = sSql & vbLf & "WHERE sep_startymd >= '" & SqlText(Symd) & "' "
        sSql = sSql & vbLf & "  AND sep_startymd <= '" & SqlText(Eymd) & "' "
        sSql = sSql & vbLf & "  AND sep_etc2 <> '2' "
        '20170116
        If Not Trim(stationSql) = "" Then
            sSql = sSql & vbLf & "  AND LEFT(sep_byungsil, 3) IN ( " & stationSql & " ) "
        End If
        sSql = sSql & vbLf & "  AND sep_inuser = '" & SqlText(mUsrR.ID) & "' "
        sSql = sSql & vbLf & "  AND sep_dc <> '1' "
        sSql = sSql & vbLf & "ORDER BY sep_startymd ASC, sep_chart ASC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        For i As Integer = 0 To dT.Rows.Count - 1
            sepR.Initialize()

            sepR.Auto = 0
            ' As with the pneumonia list, the business comes from the argument, not from the row.
            sepR.Saup = sSaup
            sepR.Weibgu = "1"
            sepR.Index = "02"
            sepR.Code = "53"
            sepR.Ymd = Trim(dT.Rows(i).Item("sep_startymd") & "")
            sepR.Chart = Trim(dT.Rows(i).Item("sep_chart") & "")
            sepR.Check = 0
            sepR.Suname = Trim(dT.Rows(i).Item("sep_suname") & "")
            sepR.Sex = Trim(dT.Rows(i).Item("sep_sex") & "")
            sepR.Age = Trim(dT.Rows(i).Item("sep_nai") & "")
            sepR.bsCode = Trim(dT.Rows(i).Item("sep_byungsil") & "")
            sepR.User = mUsrR.ID
            sepR.Computer = Trim(COMNAME)
            sepR.eAuto = CDbl(dT.Rows(i).Item("sep_auto"))
            sepR.Program = "폐혈증점검표"
            sepIbwonYmd = Trim(dT.Rows(i).Item("sep_ibymd") & "")

            clsCert.Request(mUsrR, sepR.Index, sepR.Code, sepR.Saup, sepR.Weibgu, sepR.Chart, sepR.Jinchal, sepR.Ymd, sepR.eAuto,
                                    sepR.Program, sepR.Suname, sepR.Sex, sepR.Age, sepR.bsCode, "", False, "01")

            sSql = ""
            sSql = sSql & vbLf & " UPDATE seplist SET "
            sSql = sSql & vbLf & " sep_etc2 = '2' "
            sSql = sSql & vbLf & " WHERE sep_auto = " & sepR.eAuto & " "
            sSql = sSql & vbLf & " AND sep_dc <> '1' "

            My_EXECUTE(myCon, sSql, WSREC.DBDir)
        Next
        dT = Nothing
    End Sub

    ''' <summary>
    ''' Psychotherapy sessions entered by the current user become index "06" requests. Their code is
    ''' taken from ps_gubun, and rows are flagged with ps_etc6 '2'.
    ''' </summary>
    Private Sub psyCertInsert(sSaup As String,
                              sDong As String,
                              Symd As String,
                              Eymd As String,
                              Optional stationSql As String = "")
        '정신과 일반 Therapy
        Dim dT As New DataTable
        Dim sSql As String
        Dim psyR As New certTableRecord

        sSql = ""
        sSql = sSql & vbLf & "SELECT * FROM psysingletherapy "
        sSql = sSql & vbLf & "WHERE ps_saup = '" & SqlText(sSaup) & "' "
        sSql = sSql & vbLf & "  AND ps_ymd >= '" & SqlText(Symd) & "' "
        sSql = sSql & vbLf & "  AND ps_ymd <= '" & SqlText(Eymd) & "' "
        sSql = sSql & vbLf & "  AND ps_etc6 <> '2' "
        If Not Trim(stationSql) = "" Then
            sSql = sSql & vbLf & " AND LEFT(ps_bscode, 3) IN ( " & stationSql & " ) "
        End If
        sSql = sSql & vbLf & "  AND ps_username = '" & SqlText(mUsrR.ID) & "' "
        ' Rows with ps_cancel '1' are left out.
        sSql = sSql & vbLf & "  AND ps_cancel <> '1' "
        sSql = sSql & vbLf & "ORDER BY ps_ymd ASC, ps_chart ASC "

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        For Each dr As DataRow In dT.Rows

            psyR.Initialize()

            psyR.Auto = 0
            psyR.Saup = Trim(dr("ps_saup") & "")
            psyR.Weibgu = Trim(dr("ps_weibgu") & "")
            psyR.Index = "06"
            ' The request code comes from the row itself, so the program name below is looked up
            ' from the index and code rather than fixed.
            psyR.Code = Trim(dr("ps_gubun") & "")
            psyR.Ymd = Trim(dr("ps_ymd") & "")
            psyR.Chart = Trim(dr("ps_chart") & "")
            psyR.Jinchal = Trim(dr("ps_jinchal") & "")
            psyR.Check = 0
            psyR.Suname = Trim(dr("ps_suname") & "")
            psyR.Sex = Trim(dr("ps_sex") & "")
            psyR.Age = Trim(dr("ps_age") & "")
            psyR.bsCode = Trim(dr("ps_bscode") & "")
            psyR.User = mUsrR.ID
            psyR.Computer = Trim(COMNAME)
            psyR.eAuto = CDbl(dr("ps_auto"))

            ' certCodeNameSeek turns index "06" and the row's code into the display name, which is
            ' the same lookup EMRCertList uses for its name column.
            psyR.Program = certCodeNameSeek(psyR.Index, psyR.Code, "")


            '전자서명 요청 등록
            clsCert.Request(mUsrR, psyR.Index, psyR.Code, psyR.Saup, psyR.Weibgu, psyR.Chart, psyR.Jinchal, psyR.Ymd, psyR.eAuto,
                                    psyR.Program, psyR.Suname, psyR.Sex, psyR.Age, psyR.bsCode, "", False, "01")

            sSql = ""
            sSql = sSql & vbLf & " UPDATE psysingletherapy SET "
            sSql = sSql & vbLf & " ps_etc6 = '2' "
            ' The key is quoted, and chart and date are also matched, so only the session just
            ' requested is flagged.
            sSql = sSql & vbLf & " WHERE ps_auto = '" & psyR.eAuto & "' "
            sSql = sSql & vbLf & " AND ps_chart = '" & SqlText(psyR.Chart) & "' "
            sSql = sSql & vbLf & " AND ps_ymd = '" & SqlText(psyR.Ymd) & "' "

            My_EXECUTE(myCon, sSql, WSREC.DBDir)

        Next

        dT = Nothing

    End Sub

    '판독결과 전자서명
    Private Sub pdCertInsert(sSaup As String, sJinchal As String, Symd As String, Eymd As String)
        ' Inpatient reading reports (bre_weibgu '1') in the range and not yet flagged are passed
        ' to clsCert.RequestE as Breport requests. Unlike the other scans, the flag value is '1'
        ' in bre_etc5, and it is written only when RequestE returns True.
        Dim dT As New DataTable
        Dim sSql As String
        Dim _BrtpReport As BreportModel
        Dim logKind As SaveLogKind
        Dim certReq As RequestKind = RequestKind.Breport

        sSql = String.Format(" SELECT * FROM breport
             WHERE bre_saup = '{0}'
             AND bre_weibgu = '1'", SqlText(sSaup))

        If sJinchal <> "00" Then
            sSql = sSql & String.Format(" And bre_jinchal = '{0}'", SqlText(sJinchal))
        End If

        sSql = sSql & String.Format(" And (bre_ymd >= '{0}' AND bre_ymd <= '{1}')
              And bre_dc <> '1' 
              And bre_etc5 <> '1' ", SqlText(Symd), SqlText(Eymd))

        dT = My_SELECT(myCon, sSql, WSREC.DBDir)

        ' The row count is used directly as a Boolean, so any non-zero count enters the loop.
        If dT.Rows.Count Then
            For Each dr As DataRow In dT.Rows
                _BrtpReport = New BreportModel()
                _BrtpReport.Auto = dr("bre_auto")
                _BrtpReport.Gdauto = dr("bre_gdauto")
                _BrtpReport.Jrauto = dr("bre_jrauto")
                _BrtpReport.Chart = dr("bre_chart")
                _BrtpReport.Ymd = dr("bre_ymd")
                _BrtpReport.Yscode = dr("bre_yscode")
                _BrtpReport.Myung = dr("bre_myung")
                _BrtpReport.Result = dr("bre_result")
                _BrtpReport.Pandokjinchal = dr("bre_pandokjinchal")
                _BrtpReport.Meonheo = dr("bre_meonheo")
                _BrtpReport.Docname = dr("bre_docname")
                ' The three extra columns are passed on as the film date, reading date and reading
                ' time of the request key.
                _BrtpReport.Etc1 = dr("bre_etc1")
                _BrtpReport.Etc2 = dr("bre_etc2")
                _BrtpReport.Etc3 = dr("bre_etc3")
                logKind = SaveLogKind.View

                ' Each report is sent with a View log kind and a key built from the report's own
                ' fields. A False result leaves the report unflagged, so it is offered again on
                ' the next search.
                If clsCert.RequestE(mUsrR,
                                    logKind,
                                    certReq,
                                    New Cert.RequestKey(_BrtpReport.Auto) With {
                                        .gdAuto = _BrtpReport.Gdauto,
                                        .jrAuto = _BrtpReport.Jrauto,
                                        .chart = _BrtpReport.Chart,
                                        .ymd = _BrtpReport.Ymd,
                                        .ysCode = _BrtpReport.Yscode,
                                        .Myung = _BrtpReport.Myung,
                                        .Result = _BrtpReport.Result,
                                        .jinchal = _BrtpReport.Pandokjinchal,
                                        .MeonHeo = _BrtpReport.Meonheo,
                                        .DocName = _BrtpReport.Docname,
                                        .FilmDate = _BrtpReport.Etc1,
                                        .PdDate = _BrtpReport.Etc2,
                                        .PdTime = _BrtpReport.Etc3
                                    },
                                    Nothing,
                                    Nothing
                                    ) Then

                    sSql = String.Format(" UPDATE breport SET bre_etc5 = '1' WHERE bre_auto = {0} ", _BrtpReport.Auto)

                    My_EXECUTE(myCon, sSql, WSREC.DBDir)

                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Clears the grid and then reads requests from one emrcert table per year, limiting each year
    ''' to its part of the range. Rows from later years are appended after earlier ones.
    ''' </summary>
    Private Sub EMRCertList(sSaup As String,
                            sJinchal As String,
                            sDong As String,
                            Symd As String, Eymd As String, certType As String,
                            Optional stationSql As String = "")
        Dim dT As DataTable
        Dim sSql As String
        Dim ecR As New certTableRecord
        Dim nTable As String = ""
        Dim snYY As Integer = 0
        Dim symd2 As String = ""
        Dim eymd2 As String = ""
        Dim nRow As Integer = -1

        ' The grid is emptied first, so every call shows only the current filter's results.
        With sprList.ActiveSheet
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With

        ' For example, a range from N1115 to (N+1)0210 reads emrcertN for N1115 to N1231, and then
        ' emrcert(N+1) for (N+1)0101 to (N+1)0210.
        snYY = Val(Mid(Symd, 1, 4))

        Do While snYY <= Val(Mid(Eymd, 1, 4))

            nTable = "emrcert" & Format(snYY, "0000")

            If snYY = Val(Mid(Symd, 1, 4)) Then
                symd2 = Symd

                If snYY = Val(Mid(Eymd, 1, 4)) Then
                    eymd2 = Eymd
                Else
                    eymd2 = Format(snYY, "0000") & "1231"
                End If
            Else
                If snYY = Val(Mid(Eymd, 1, 4)) Then
                    symd2 = Format(snYY, "0000") & "0101"
                    eymd2 = Eymd
                Else
                    symd2 = Format(snYY, "0000") & "0101"
                    eymd2 = Format(snYY, "0000") & "1231"
                End If
            End If

            ' Years whose table does not exist are skipped, so a range reaching past the stored
            ' years still loads.
            If TableExists(WSREC.DBDir, nTable) = True Then

                sSql = ""
                sSql = sSql & vbLf & "SELECT * "
                sSql = sSql & vbLf & "FROM " & nTable & " "
                sSql = sSql & vbLf & "WHERE ec_saup = '" & SqlText(sSaup) & "' "
                sSql = sSql & vbLf & "And ec_ymd >= '" & SqlText(symd2) & "' "
                sSql = sSql & vbLf & "And ec_ymd <= '" & SqlText(eymd2) & "' "
                ' Sections "01" and "02" compare greater than "00", so only requests of the
                ' matching index are shown. Section "00" shows every index.
                If Trim(certSection) > "00" Then
                    sSql = sSql & vbLf & "AND ec_index = '" & certSection & "' "
                End If
                ' The department filter applies only when a department is chosen, and the
                ' own-entries check box narrows only within it.
                If Trim(sJinchal) <> "00" Then
                    sSql = sSql & vbLf & "AND ec_jinchal = '" & SqlText(sJinchal) & "' "
                    If chkID.Checked = True Then
                        sSql = sSql & vbLf & "AND ec_user = '" & SqlText(mUsrR.ID) & "' "
                    End If
                End If
                '20170116
                If Not Trim(stationSql) = "" Then
                    sSql = sSql & vbLf & "AND LEFT(ec_bscode, 3) IN ( " & stationSql & " ) "
                End If
                '20151125 인증/미인증 선택
                Select Case Trim(certType)
                    Case "1"
                        sSql = sSql & vbLf & "AND ec_check <> '2' "
                    Case "2"
                        sSql = sSql & vbLf & "AND ec_check = '2' "
                End Select

                ' Ward users see only requests they created themselves.
                Select Case Trim(certSection)
                    Case "02"
                        sSql = sSql & vbLf & "AND ec_user = '" & SqlText(mUsrR.ID) & "' "
                End Select

                sSql = sSql & vbLf & "AND ec_dc <> '1' "

                sSql = sSql & vbLf & "ORDER BY ec_ymd ASC, ec_chart ASC, ec_index ASC, ec_code ASC "

                dT = My_SELECT(myCon, sSql, WSREC.DBDir)

                ' An empty year adds no grid rows.
                If dT.Rows.Count < 1 Then
                    dT.Dispose()
                    dT = Nothing
                Else

                    With sprList.ActiveSheet
                        ' The sheet grows by this year's count before filling. nRow keeps counting
                        ' from the previous year so that rows append without gaps.
                        .RowCount = .RowCount + dT.Rows.Count

                        For Each dr As DataRow In dT.Rows

                            ecR = ecReadFromRs(dr)
                            ecR.ecTable = nTable

                            ' Requests with status "0" and no stored document get it built now.
                            ' EMRCertMaking also saves it, so later loads read it back instead of
                            ' rebuilding it.
                            If Trim(ecR.Status) = "0" And Trim(ecR.Decryption) = "" Then
                                ecR.Decryption = EMRCertMaking(ecR)
                            End If

                            nRow = nRow + 1
                            ' The whole record is kept in the row's first cell, and EMRBatchCert
                            ' signs from this Tag, not from the visible cells.
                            .Cells(nRow, 0).Tag = ecR

                            ' Val strips the text to a number, and the mask inserts dashes. For
                            ' example, 12345678 is shown as 1234-56-78.
                            .Cells(nRow, .Columns("일자").Index).Value = Format(Val(ecR.Ymd), "0000-00-00")
                            .Cells(nRow, .Columns("차트번호").Index).Value = ecR.Chart
                            .Cells(nRow, .Columns("수진자").Index).Value = ecR.Suname
                            .Cells(nRow, .Columns("성").Index).Value = ecR.Sex
                            .Cells(nRow, .Columns("나이").Index).Value = ecR.Age
                            .Cells(nRow, .Columns("외/입").Index).Value = If(ecR.Weibgu = "1", "입원", "외래")
                            .Cells(nRow, .Columns("병실").Index).Value = Bstrim(ecR.bsCode, 0)
                            .Cells(nRow, .Columns("분류").Index).Value = certIndexNameSeek(ecR.Index)
                            .Cells(nRow, .Columns("대상명").Index).Value = certCodeNameSeek(ecR.Index, ecR.Code, "")

                            .Cells(nRow, .Columns("입력자").Index).Value = Trim(ecR.User)
                            ' The fourteen-digit creation stamp is shown through the same kind of
                            ' mask, with date and time separators.
                            .Cells(nRow, .Columns("입력일시").Index).Value = Format(Val(ecR.DateC), "0000-00-00 00:00:00")

                            ' The key and code columns repeat fields of the Tag record in the
                            ' grid.
                            .Cells(nRow, .Columns("ecAuto").Index).Value = ecR.Auto
                            .Cells(nRow, .Columns("eAuto").Index).Value = ecR.eAuto
                            .Cells(nRow, .Columns("ecIndex").Index).Value = ecR.Index
                            .Cells(nRow, .Columns("ecCode").Index).Value = ecR.Code
                            .Cells(nRow, .Columns("ecTable").Index).Value = ecR.ecTable
                            .Cells(nRow, .Columns("사업").Index).Value = ecR.Saup
                            .Cells(nRow, .Columns("진찰").Index).Value = ecR.Jinchal
                            .Cells(nRow, .Columns("Username").Index).Value = ecR.userName
                            .Cells(nRow, .Columns("ecType").Index).Value = ecR.Type
                            .Cells(nRow, .Columns("ecStatus").Index).Value = ecR.Status
                            .Cells(nRow, .Columns("ecDecryption").Index).Value = ecR.Decryption

                        Next

                    End With

                    dT.Dispose()

                End If

            End If

            snYY = snYY + 1

        Loop

    End Sub

    ''' <summary>
    ''' Chooses the XML builder by request index and code, and stores the result in ec_decryption of
    ''' the request's own year table by ec_auto. Combinations it does not handle produce an empty
    ''' document. The built text is returned to the caller.
    ''' </summary>
    Private Function EMRCertMaking(ecR As certTableRecord) As String
        Dim XmlStr As String = ""

        Select Case Trim(ecR.Index)
            Case "01"
                Select Case Trim(ecR.Code)
                    Case "01"
                        ecR.xmlStr = xmlMakeJinryo(ecR)
                    ' Progress notes use one builder for both the standard (02, 03) and herbal
                    ' (12, 13) codes.
                    Case "02", "03"
                        ecR.xmlStr = xmlMakeProgress(ecR)
                    Case "11"
                        ecR.xmlStr = xmlMakeHJinryo(ecR)
                    Case "12", "13"
                        ecR.xmlStr = xmlMakeProgress(ecR)
                    Case Else
                        ecR.xmlStr = ""
                End Select
            Case "02"
                Select Case Trim(ecR.Code)
                    Case "01"
                        ecR.xmlStr = xmlMakeNs(ecR)
                    Case "51"
                        ecR.xmlStr = xmlMakeLDRG(ecR)
                    Case "52"
                        ecR.xmlStr = xmlMakePNE(ecR)
                    Case "53"
                        ecR.xmlStr = xmlMakeSEP(ecR)
                    Case Else
                        ecR.xmlStr = ""
                End Select
            Case "06"
                ' Every psychotherapy code uses the same builder.
                ecR.xmlStr = xmlMakePsyTherapy(ecR)
            Case Else
                ecR.xmlStr = ""
        End Select

        ' The variable is reused to hold the UPDATE statement, and the XML text is escaped before
        ' being placed inside the quotes.
        XmlStr = ""
        XmlStr = XmlStr & vbLf & "UPDATE " & ecR.ecTable & " SET "
        XmlStr = XmlStr & vbLf & "      ec_decryption = '" & SqlText(ecR.xmlStr) & "' "
        XmlStr = XmlStr & vbLf & "WHERE ec_auto = " & ecR.Auto & " "

        My_EXECUTE(myCon, XmlStr, WSREC.DBDir)

        Return ecR.xmlStr
    End Function


    '그룹핑한 인증서값과 인증서프로그램을 이용하여 전자서명을 실행한다.
    Private Sub EMRBatchCert()
        ' Signs every checked grid row by passing its stored record to EMRCertAdd, after making
        ' sure a certificate login exists. The grid is cleared afterwards only if at least one
        ' record was sent.
        Dim ii As Long

        Dim oneRecord As New certTableRecord

        ' An empty grid, or a No answer to the confirmation, ends the batch before any login
        ' attempt.
        If sprList.ActiveSheet.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) < 0 Then Exit Sub
        If MsgBox("일괄 전자서명 하시겠습니까?", MsgBoxStyle.YesNo, "예 시 회 사 (주)") = MsgBoxResult.No Then Exit Sub

        ' Index 1 attempts a certificate login on every batch. Indexes 2 and 3 require an earlier
        ' successful login, and any other index goes on without a check.
        Select Case modCommon.certR.certIndex
            Case 1 '로그인 않했으면 전자서명 시 인증서 로그인을 한번 시도하자...
                modCommon.certR.certYes = EMRCertLogin(False, True)
                If modCommon.certR.certYes = True Then
                Else
                    MsgBox("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
                    Exit Sub
                End If

            Case 2, 3

                If Not modCommon.certR.certYes Then
                    MsgBox("인증서 로그인을 하지 않으면 저장 할 수 없습니다.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
                    Exit Sub
                End If

        End Select

        Bar.Value = 0

        Dim nowCount As Long = 0
        Dim isCertRecord As Boolean = False

        With sprList.ActiveSheet
            ' The loop covers rows up to the last one holding data, so unused rows at the bottom
            ' are skipped.
            Dim maxRow As Long = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
            For ii = 0 To maxRow - 1
                Application.DoEvents()
                nowCount = nowCount + 1

                ' Not applies to the whole comparison, so only rows whose check cell is not False
                ' are signed. An empty cell compares equal to False and is skipped.
                If Not .Cells(ii, .Columns("C").Index).Value = False Then

                    oneRecord.Initialize()

                    ' Rows without a certTableRecord in their Tag are ignored, so they never count
                    ' toward isCertRecord.
                    If TypeOf (.Cells(ii, 0).Tag) Is certTableRecord Then
                        oneRecord = .Cells(ii, 0).Tag

                        ' The document built or read during listing becomes the text handed to
                        ' EMRCertAdd.
                        oneRecord.xmlStr = oneRecord.Decryption
                        EMRCertAdd(oneRecord)

                        isCertRecord = True
                    End If

                End If

                ' The percentage is taken over all rows, not only checked ones. For example, row 3
                ' of 12 gives 25.
                Bar.Value = CLng(nowCount / maxRow * 100)
                Bar.Text = Bar.Value & "%"

            Next
        End With

        ' If no row was checked, the grid is left as it is so the user can tick rows and try
        ' again.
        If Not isCertRecord Then
            MsgBox("선택된 일괄 전자서명할 데이터가 없습니다.!!", MsgBoxStyle.Information, "예 시 회 사 (주)")
            Exit Sub
        End If

        ' After a batch the grid is emptied, so the user must reload to see the updated signing
        ' state.
        With sprList.ActiveSheet
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With

    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    Private Sub frmEMRCertList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed once it has closed, so an instance cannot be shown again.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Clicking header column 7 toggles every row's check. The header cell Tag "C" remembers that
    ''' all rows were last checked, so the first click checks all rows and the next click clears
    ''' them.
    ''' </summary>
    Private Sub sprList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellClick
        If e.ColumnHeader = True Then
            With sprList.ActiveSheet
                Select Case e.Column
                    Case 7
                        Dim bb As Boolean = If(.ColumnHeader.Cells(0, 7).Tag <> "C", True, False)
                        spreadAllChecked(bb)
                        .ColumnHeader.Cells(0, 7).Tag = If(bb = True, "C", "")
                End Select
            End With
        End If
    End Sub

    Private Sub spreadAllChecked(nChecked As Boolean)
        Dim i As Integer = 0

        ' The last data row index is -1 on an empty grid, which makes the loop below run zero
        ' times.
        Dim maxRow As Integer = sprList.ActiveSheet.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)

        For i = 0 To maxRow
            spreadOneChecked(i, 7, nChecked)
        Next
    End Sub

    Private Sub spreadOneChecked(Row As Integer, Col As Integer, nChecked As Boolean)
        sprList.ActiveSheet.Cells(Row, Col).Value = nChecked
    End Sub

    Private Sub cmdSeek_Click(sender As Object, e As EventArgs) Handles cmdSeek.Click
        ' Registers source rows not yet requested before reading the list.
        ListLoad(True)
    End Sub

    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        ' Rereads the list without registering anything.
        ListLoad()
    End Sub

    Private Sub cmdCert_Click(sender As Object, e As EventArgs) Handles cmdCert.Click
        EMRBatchCert()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Reloads the list, which also discards any checks made in the grid.
        ListLoad()
    End Sub

    Private Sub btnPdSearch_Click(sender As Object, e As EventArgs) Handles btnPdSearch.Click
        ' Runs the reading-report search, which can register reports before listing.
        NoRegPdListLoad()
    End Sub

End Class
