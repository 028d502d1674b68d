' Lists the medication and treatment orders for one business and one day in a spread grid, with
' each order's patient, room, dose, days, total and order date. It can also show a per-code
' summary. The Load handler fills the combo boxes and runs ListLoad once. After that, changes to
' the date, doctor or ward, and the Search button, call ListLoad again. ListLoad rebuilds one SQL
' query over a monthly order table and fills the grid row by row. FormLoadchk is the shared gate:
' it stays False during construction, loading and combo rebuilding, so the change events fired
' then do not start a reload. Hanbang switches the doctor-specialty range, the data folder and the
' visible treatment-type boxes. The print and layout buttons act on the current grid and form.
Imports ComPublic.clsRegLayoutData
Imports ComPublic.RcpJSON
Imports pelnodexCalculateStructure.clsCalculate
Imports calbeLor.clsModels
Imports pelnodexModCommon.modCommon
Imports pelnodexModComSpread.modComSpread
Imports pelnodexVarSetup.clsVarSetup
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports GrapeCity.Win.Spread.Extender.InputMan.WinForms
Imports System.Resources
Public Class frmOrderDayList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' One key is shared by LoadLayout, SaveLayout and ClearLayout, so a layout saved here is the
    ''' one restored when the form is built.
    ''' </summary>
    Private Const LAYOUT_KEY As String = "calbeLor|frmOrderDayList"

    ''' <summary>
    ''' FormLoadchk is cleared before InitializeComponent so that change events raised while
    ''' controls are created do not call ListLoad. Hanbang and mUsrR are read in Load, so a caller
    ''' must set them after New and before the form is shown.
    ''' </summary>
    Public Sub New()

        FormLoadchk = False

        Hanbang = False

        '이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        '스프레드 내부 마우스 설정
        SpreadSetCursor(Me)
        '그리드 클리어
        sprList.Sheets(0).RowCount = 0

        LoadLayout(Me, LAYOUT_KEY)
    End Sub

#Region "요구사항 시트(ODL)"

    Private PULTBL As String
    Private PUTBL As String
    Private DBNAME As String

#End Region

    ''' <summary>
    ''' While False, the date, doctor and ward change handlers and chkAll_CheckedChanged return at
    ''' once. It becomes True at the end of Load and at the end of each combo rebuild.
    ''' </summary>
    Private FormLoadchk As Boolean
    ''' <summary>
    ''' Bu "11" is treated as a doctor login, and Jinchal then fixes the ward combo.
    ''' </summary>
    Friend mUsrR As userRecord
    ''' <summary>
    ''' True selects doctor_kwamok &gt;= '80', the WSREC.MisDir folder and three relabelled type
    ''' boxes. False selects kwamok &lt; '80' and WSREC.JinryoDir.
    ''' </summary>
    Friend Hanbang As Boolean

    ''' <summary>
    ''' Preset doctor code; when not blank, Load shows it with its name in cmbJinchal.
    ''' </summary>
    Friend PJINCHAL As String

    Private Sub frmOrderDayList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dt As DataTable
        Dim strSql As String

        strSql = " SELECT DISTINCT doctor_saup FROM doctor "
        If Hanbang Then
            strSql += " WHERE doctor_kwamok >= '80' "
        Else
            strSql += " WHERE doctor_kwamok < '80' "
        End If
        strSql += " ORDER BY doctor_saup ASC "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)
        ' With no business rows the handler stops here: FormLoadchk stays False and ListLoad is
        ' not run, so the change events do nothing until a combo Enter handler sets the flag.
        If dt.Rows.Count = 0 Then
            cmbSaup.Enabled = False
            Exit Sub
        End If

        For Each r As DataRow In dt.Rows
            ' Items read "NN 사업자"; ListLoad takes the first two characters as the business code.
            cmbSaup.Items.Add(r.Item("doctor_saup") & " 사업자")
        Next

        dt = Nothing

        cmbSaup.SelectedIndex = 0
        If cmbSaup.Items.Count < 2 Then cmbSaup.Enabled = False

        ' Setting the date raises ValueChanged, but FormLoadchk is still False, so no reload
        ' happens yet.
        dtiYmd.Value = DateTime.Now

        '조회구분 콤보박스 내용
        With cmbOrderDay
            ' ListLoad reads only the leading digit of these items as the view mode (0-3).
            .Items.Add("0 당일처방별")
            .Items.Add("1 처방일자별")
            .Items.Add("2 오더일자별")
            .Items.Add("3 코드별통계")
            .SelectedIndex = 0
        End With

        '111126추가 의사ID로 로그인 했을때 해당의사의 진료실로 제한
        If Trim$(mUsrR.Bu) = "11" Then
            cmbDong.Text = mUsrR.Jinchal & " " & bsBaseNameSeek("1", mUsrR.Jinchal)
            ' A Jinchal of "00" gives Val 0, so the ward combo stays editable for such users.
            If Val(mUsrR.Jinchal) <> 0 Then
                cmbDong.Enabled = False
            End If
        Else
            If cmbDong.Items.Count > 0 Then cmbDong.SelectedIndex = 0
        End If

        If Trim$(PJINCHAL) <> "" Then
            cmbJinchal.Text = PJINCHAL & " " & jinchalMyungSeek(PJINCHAL, Format(dtiYmd.Value, "yyyyMMdd"), "")
        End If

        ' The chkAll handler returns early while loading, so pnlHcode is disabled explicitly
        ' below.
        chkAll.Checked = True

        ' Boxes 5-9 are hidden, and hCodeCheckedSeek also ignores them in this mode, so only codes
        ' '03' to '07' can be chosen.
        If Hanbang Then
            chkType1.Text = "시술"
            chkType2.Text = "검사"
            chkType3.Text = "물리치료"

            chkType5.Visible = False
            chkType6.Visible = False
            chkType7.Visible = False
            chkType8.Visible = False
            chkType9.Visible = False

        End If

        ' Matches the "all types" state; the panel is enabled only when chkAll is unchecked.
        pnlHcode.Enabled = False

        ListLoad()

        FormLoadchk = True

    End Sub

    ''' <summary>
    ''' Can be called from outside the form. It locks the ward combo when Bu is "11" and Jinchal is
    ''' not the string "00", and puts the user's ID and name in the caption.
    ''' </summary>
    Public Sub firstSetting()
        If Trim$(mUsrR.Bu) = "11" And Trim$(mUsrR.Jinchal) <> "00" Then
            cmbDong.Text = mUsrR.Jinchal & " " & bsBaseNameSeek("1", mUsrR.Jinchal)
            cmbDong.Enabled = False
        End If
        Me.Text = "일자별 환자 처방리스트 [" & mUsrR.ID & "-" & mUsrR.Name & "]"

    End Sub


    ''' <summary>
    ''' Builds the quoted, comma-separated list used in ListLoad's "jy_hcode IN (...)". For example,
    ''' with chkType0 and chkType3 checked it returns "'03','06'". It returns "" when nothing is
    ''' checked, and ListLoad treats that as an error.
    ''' </summary>
    Private Function hCodeCheckedSeek() As String
        hCodeCheckedSeek = ""

        If chkType0.Checked Then '투약
            hCodeCheckedSeek = "'03'"
        End If

        If chkType1.Checked Then '주사
            If hCodeCheckedSeek = "" Then
                hCodeCheckedSeek = "'04'"
            Else
                hCodeCheckedSeek += ",'04'"
            End If
        End If

        If chkType2.Checked Then '마취
            If hCodeCheckedSeek = "" Then
                hCodeCheckedSeek = "'05'"
            Else
                hCodeCheckedSeek += ",'05'"
            End If
        End If

        If chkType3.Checked Then '이학요법
            If hCodeCheckedSeek = "" Then
                hCodeCheckedSeek = "'06'"
            Else
                hCodeCheckedSeek += ",'06'"
            End If
        End If

        If chkType4.Checked Then '정신요법
            If hCodeCheckedSeek = "" Then
                hCodeCheckedSeek = "'07'"
            Else
                hCodeCheckedSeek += ",'07'"
            End If
        End If

        If Hanbang = False Then

            If chkType5.Checked Then '처치수술
                If hCodeCheckedSeek = "" Then
                    hCodeCheckedSeek = "'08'"
                Else
                    hCodeCheckedSeek += ",'08'"
                End If
            End If

            If chkType6.Checked Then '검사
                If hCodeCheckedSeek = "" Then
                    hCodeCheckedSeek = "'09'"
                Else
                    hCodeCheckedSeek += ",'09'"
                End If
            End If

            If chkType7.Checked Then '방사선
                If hCodeCheckedSeek = "" Then
                    hCodeCheckedSeek = "'10'"
                Else
                    hCodeCheckedSeek += ",'10'"
                End If
            End If

            If chkType8.Checked Then 'CT
                If hCodeCheckedSeek = "" Then
                    hCodeCheckedSeek = "'11'"
                Else
                    hCodeCheckedSeek += ",'11'"
                End If
            End If

            If chkType9.Checked Then 'MRI
                If hCodeCheckedSeek = "" Then
                    hCodeCheckedSeek = "'12'"
                Else
                    hCodeCheckedSeek += ",'12'"
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Rebuilds the grid from the form's current filters. The steps are: validate input, build the
    ''' order query, optionally wrap it for code totals, then fill the sheet. In mode 2 each row is
    ''' also filtered against the patient's dosing schedule. Every exit path re-enables the two top
    ''' panels.
    ''' </summary>
    Private Sub ListLoad()

        Dim saup As String
        Dim ymd As String
        Dim orderday As Integer
        Dim daysu As String
        Dim hCodeChk As String = Nothing
        Dim jinchal As String
        Dim dong As String
        Dim station As String
        Dim sortNum As Integer
        Dim JangbyeolFolderName As String
        Dim jyDbName As String
        Dim jyBunupDbName As String
        Dim dt As DataTable
        Dim strSql As String
        Dim sAge As String

        Dim temp As Integer
        Dim chasu As Integer

        Dim preDong As String
        Dim preChart As String
        Dim preMedi As String

        Dim ilmae As Double
        Dim haesu As Integer
        Dim chongto As Integer
        Dim doseday As String
        Dim yongbup As String
        Dim chamgo As String
        Dim strMyung As String
        Dim orderYmd As String

        Dim pdMedi As String
        Dim strSuname As String

        Dim totalRow As Integer
        Dim jubsuGubun As String

        ' DoEvents lets the disabled panels repaint before the query blocks the UI thread.
        pnlTop.Enabled = False
        pnlTop2.Enabled = False
        System.Windows.Forms.Application.DoEvents()

        '사업자
        saup = Microsoft.VisualBasic.Left(cmbSaup.Text, 2)
        ' The code must be numeric, e.g. "01 사업자" gives "01"; a blank combo fails here.
        If Not IsNumeric(saup) Then
            Msg("사업자를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
            pnlTop.Enabled = True
            pnlTop2.Enabled = True
            Exit Sub
        End If

        '조회 기간 가져오기
        ymd = Format(dtiYmd.Value, "yyyyMMdd")

        ' When chkAll is checked, hCodeChk stays Nothing. VB compares Nothing as equal to "", so
        ' the hcode filter below is skipped.
        If chkAll.Checked = False Then
            hCodeChk = hCodeCheckedSeek()
            If Trim(hCodeChk) = "" Then
                Msg("선택된 항목이 없습니다.!!", MessageBoxButtons.OK, 1, "")
                pnlTop.Enabled = True
                pnlTop2.Enabled = True
                Exit Sub
            End If
        End If

        '요일 가져오기
        daysu = CStr(Weekday(CDate(Format(Val(ymd), "0000-00-00")), FirstDayOfWeek.Sunday))

        Dim strBunmo As String
        ' Number of days in the chosen month. It caps the second dose day in the semi-monthly
        ' case.
        strBunmo = CStr(DateTime.DaysInMonth(CInt(Val(Microsoft.VisualBasic.Left(ymd, 4))), CInt(Val(Mid(ymd, 5, 2)))))

        ' "   전체" and blank entries give a Val below 1, so no doctor filter is applied.
        jinchal = Microsoft.VisualBasic.Left(cmbJinchal.Text, 2)
        If Val(jinchal) < 1 Then
            jinchal = Nothing
        End If

        ' A ward code above 0 becomes the value of stationSeek. That value is pasted into the
        ' HAVING ... IN (...) clause against the first three characters of the bed code.
        dong = Microsoft.VisualBasic.Left(cmbDong.Text, 2)
        station = Nothing
        If Val(dong) > 0 Then
            '병동->station
            station = stationSeek(dong)
        End If

        '조회구분
        orderday = CInt(Val(Microsoft.VisualBasic.Left(cmbOrderDay.Text, 1)))
        If orderday < 0 Or orderday > 3 Then
            orderday = 0
        End If
        sortNum = 0
        If optSort1.Checked Then
            sortNum = 1
        ElseIf optSort2.Checked Then
            sortNum = 2
        End If

        ' The order table name is the folder plus business code plus ".jy" plus yyyyMM, so each
        ' month and business has its own table.
        If Hanbang Then
            JangbyeolFolderName = WSREC.MisDir & saup
        Else
            JangbyeolFolderName = WSREC.JinryoDir & saup
        End If

        jyDbName = JangbyeolFolderName & ".jy" & Microsoft.VisualBasic.Left(ymd, 6)
        jyBunupDbName = JangbyeolFolderName & ".jr" & Microsoft.VisualBasic.Left(ymd, 6)

        ' Mode 3 shows only code, name and summed daily dose, so the patient columns and the D
        ' through order-date columns are hidden.
        With sprList.Sheets(0)
            .RowCount = 0
            .Columns(.Columns("병실").Index, .Columns("성/나이").Index).Visible = Not orderday = 3
            .Columns(.Columns("D").Index, .Columns("오더일자").Index).Visible = Not orderday = 3
        End With

        ' Each order row is joined to patient data from admissions open on the chosen date:
        ' started on or before it, with no end date or an end date on or after it, and ch_jabo
        ' below '1'. The subquery picks the bed code from the admission's most recent bsh row.
        ' Orders with no such admission keep empty patient and bed fields.
        strSql = " SELECT it.*, "
        strSql += " jy_yscode, jy_myung, jy_ilto, jy_haesu, jy_chongto, jy_yongbup, jy_chamgo, jy_orderday, jy_orderchongto, "
        strSql += " (SELECT bsh_bscode FROM bsh WHERE bsh_chart = it_chart AND bsh_ibymd = it_ibymd ORDER BY bsh_ymd DESC LIMIT 1) bscode "
        strSql += " FROM " & jyDbName & " "

        strSql += " LEFT JOIN "
        strSql += " ( SELECT it_chart, it_suname, it_birthday, it_sex, it_etc7, it_etc8, it_ibymd FROM it, ich "
        strSql += "   WHERE it_chart = ch_chart AND it_ibymd = ch_ibymd "
        strSql += "   AND it_ibymd <= '" & ymd & "' "
        strSql += "   AND ch_startymd <= '" & ymd & "' "
        strSql += "   AND (ch_endymd = '' OR ch_endymd >= '" & ymd & "') "
        strSql += "   AND ch_jabo < '1' "
        strSql += " ) it "
        strSql += " ON jy_chart = it_chart "

        ' Only rows with weibgu '1' on the chosen day are kept, excluding gu 'M' rows and rows
        ' without an item code. Discontinued rows (jy_dc '1') are removed below.
        strSql += " WHERE jy_saup = '" & saup & "' "
        strSql += " AND jy_weibgu = '1' "
        strSql += " AND jy_ymd = '" & ymd & "' "
        strSql += " AND jy_gu <> 'M' "
        strSql += " AND jy_yscode <> '' "


        If hCodeChk <> "" Then
            strSql += " AND jy_hcode IN ( " & hCodeChk & " ) "
        End If

        If jinchal <> "" Then
            strSql += " AND jy_jinchal = '" & jinchal & "' "
        End If

        ' With chkBigup checked, only gu '2' rows are listed.
        If chkBigup.Checked Then
            strSql += " AND jy_gu = '2' "
        End If

        ' Mode 1 keeps orders written on the chosen day. Mode 2 is filtered later, row by row.
        If orderday = 1 Then
            strSql += " AND jy_orderday = '" & ymd & "' "
        End If
        strSql += " AND jy_dc <> '1' "

        ' Grouping on jy_auto keeps one row per order record even if a chart matches more than one
        ' open admission. HAVING then filters on the computed bed code.
        strSql += " GROUP BY jy_auto "

        If station <> "" Then
            strSql += " HAVING LEFT(bscode, 3) IN (" & station & ") "
        End If
        ' Patient columns are written only when the chart changes, so each sort keeps a patient's
        ' rows together by ordering on chart or name first, or on bed then chart.
        Select Case sortNum
            Case 1
                strSql += " ORDER BY jy_chart, jy_dup, bscode "
            Case 2
                strSql += " ORDER BY it_suname, jy_dup, bscode "
            Case Else
                strSql += " ORDER BY bscode, jy_chart, jy_dup "
        End Select

        '순 처방별 처방리스트의 경우 위 strSql 을 집계
        If orderday = 3 Then
            strSql = " SELECT *, SUM(jy_ilto) sumilto FROM (" & strSql & ") sumtbl GROUP BY jy_yscode ORDER BY jy_yscode "
        End If

        dt = My_SELECT(myCon, strSql, WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            dt.Dispose()
            dt = Nothing
        Else
            With sprList.Sheets(0)
                ' "^" cannot equal a trimmed chart number, so the first row always gets patient
                ' columns. temp is the last written grid row and chasu counts processed rows for
                ' the progress bar.
                preMedi = "^"
                temp = -1
                chasu = 0
                totalRow = dt.Rows.Count
                For Each dr As DataRow In dt.Rows

                    ' Several variables are reused: jinchal holds it_sex, preDong holds the bed
                    ' code and preChart holds the item code.
                    pdMedi = CStr(Trim$(dr.Item("it_chart") & ""))
                    strSuname = CStr(Trim$(dr.Item("it_suname") & ""))
                    sAge = CStr(Trim$(dr.Item("it_birthday") & ""))
                    jubsuGubun = CStr(Trim$(dr.Item("it_etc7") & ""))
                    doseday = CStr(Trim$(dr.Item("it_etc8") & ""))
                    preDong = CStr(Trim$(dr.Item("bscode") & ""))
                    jinchal = CStr(Trim$(dr.Item("it_sex") & ""))

                    ' Age is the numeric value of the first three characters returned by
                    ' AgeCalculate for the chosen date.
                    sAge = CStr(Val(Microsoft.VisualBasic.Left(AgeCalculate(ymd, sAge), 3)))

                    preChart = CStr(Trim$(dr.Item("jy_yscode") & ""))
                    strMyung = CStr(Trim$(dr.Item("jy_myung") & ""))
                    ' These three columns are converted without a null check, so each selected
                    ' order row needs values in them.
                    ilmae = CDec(dr.Item("jy_ilto"))
                    haesu = CInt(dr.Item("jy_haesu"))
                    chongto = CInt(dr.Item("jy_chongto"))
                    ' In mode 1 the total comes from jy_orderchongto; a missing value becomes 0
                    ' through Val.
                    If orderday = 1 Then chongto = CInt(Val(dr.Item("jy_orderchongto") & ""))
                    yongbup = CStr(Trim$(dr.Item("jy_yongbup") & ""))
                    yongbup = GetStr(yongbup, 0)
                    chamgo = CStr(Trim$(dr.Item("jy_chamgo") & ""))
                    orderYmd = CStr(Trim$(dr.Item("jy_orderday") & ""))


                    ' Mode 3 writes one row per item code with the summed daily dose in place of
                    ' the row's own dose.
                    If orderday = 3 Then '코드별 집계
                        temp = temp + 1
                        ' Rows are added in blocks of 100 to avoid resizing the sheet for every
                        ' record; the surplus is trimmed after the loop.
                        If .RowCount <= temp Then .RowCount += 100
                        ilmae = CDbl(dr.Item("sumilto"))

                        .Cells(temp, .Columns("코드").Index).Value = preChart
                        .Cells(temp, .Columns("명칭").Index).Value = strMyung
                        .Cells(temp, .Columns("일투").Index).Value = Format(ilmae, "#,##0.00##")

                    Else        ' 오더일자별, 처방일자별, 당일 처방별 
                        ' it_etc7 selects the schedule and it_etc8 holds the dose day. "1" needs
                        ' the dose day to equal the weekday number. "3" needs it to equal the day
                        ' of the month. Any other value skips the row.
                        If orderday = 2 Then
                            Select Case Trim(jubsuGubun)
                                Case "1"     '당일
                                    If Val(doseday) = Val(daysu) Then
                                    Else
                                        GoTo seekEnd
                                    End If
                                ' Semi-monthly: a dose day d from 1 to 15 matches day d and day
                                ' d+14, capped at the month length. For example, d=10 matches days
                                ' 10 and 24, and d=15 in a 28-day month matches days 15 and 28. A
                                ' dose day outside 1-15 lets the row through unfiltered.
                                Case "2"
                                    If Val(doseday) >= 1 And Val(doseday) <= 15 Then
                                        Dim temp2 As Integer
                                        temp2 = CInt(Val(doseday) + 14)
                                        If temp2 > Val(strBunmo) Then
                                            temp2 = CInt(strBunmo)
                                        End If
                                        If Val(doseday) = Val(Mid(ymd, 7, 2)) Or
                                            Val(temp2) = Val(Mid(ymd, 7, 2)) Then
                                        Else
                                            GoTo seekEnd
                                        End If
                                    End If
                                Case "3"     '선택일
                                    If Val(doseday) <> Val(Mid(ymd, 7, 2)) Then
                                        GoTo seekEnd
                                    End If
                                Case Else
                                    GoTo seekEnd
                            End Select
                        End If

                        temp = temp + 1
                        If .RowCount <= temp Then .RowCount += 100

                        '차트번호, 수진자...
                        If preMedi <> pdMedi Then
                            .Cells(temp, .Columns("병실").Index).Value = IIf(preDong = "", "미등록", Mid(preDong, 4, 4) & "호")
                            .Cells(temp, .Columns("차트번호").Index).Value = pdMedi
                            .Cells(temp, .Columns("수진자").Index).Value = strSuname
                            .Cells(temp, .Columns("성/나이").Index).Value = CStr(jinchal & "/" & sAge)
                        End If
                        preMedi = pdMedi


                        If .RowCount <= temp Then .RowCount += 100

                        .Cells(temp, .Columns("코드").Index).Value = preChart
                        .Cells(temp, .Columns("명칭").Index).Value = strMyung
                        .Cells(temp, .Columns("일투").Index).Value = Format(ilmae, "#,##0.00##")
                        .Cells(temp, .Columns("D").Index).Value = haesu
                        .Cells(temp, .Columns("총").Index).Value = chongto
                        .Cells(temp, .Columns("용법").Index).Value = yongbup
                        .Cells(temp, .Columns("참고사항").Index).Value = chamgo
                        ' An empty order date gives Val 0, which is shown as "0000-00-00".
                        .Cells(temp, .Columns("오더일자").Index).Value = Format(Val(orderYmd), "0000-00-00")
                    End If
' Skipped rows jump here and are still counted, so the bar reaches 100%. The percentage is
' truncated, e.g. 3 of 8 rows gives 37.
seekEnd:
                    chasu = chasu + 1
                    Bar.Value = CInt(Int(chasu / totalRow * 100))
                    Bar.Text = CStr(Bar.Value) & "%"
                Next
                '빈행  제거
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End If

        ' When the query returns no rows, the grid stays empty because it was cleared before
        ' querying.
        pnlTop.Enabled = True
        pnlTop2.Enabled = True

    End Sub

    ''' <summary>
    ''' Disposes the form when it closes, so each display needs a new instance.
    ''' </summary>
    Private Sub frmOrderDayList2_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        '폼을 Close()하면 호출

        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Checking "all" disables the type panel and unchecks each CheckBox in it. The list is not
    ''' reloaded here; the next ListLoad ignores the type boxes while chkAll is checked.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkAll.CheckedChanged
        Dim intII As Integer

        If FormLoadchk = False Then Exit Sub
        If chkAll.Checked = True Then
            pnlHcode.Enabled = False
            For intII = 0 To 9
                For Each C As Control In pnlHcode.Controls
                    If TypeOf C Is CheckBox Then
                        CType(C, CheckBox).Checked = False
                    End If
                Next
            Next
        Else
            pnlHcode.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The doctor list is rebuilt on each entry, so it follows the currently selected date.
    ''' </summary>
    Private Sub cmbJinchal_Enter(sender As Object, e As EventArgs) Handles cmbJinchal.Enter

        jinchalComboLoad()

    End Sub

    ''' <summary>
    ''' FormLoadchk is False while the items are rebuilt, so clearing them and restoring the typed
    ''' text do not trigger ListLoad. The flag ends True even if it was False before the call.
    ''' </summary>
    Private Sub jinchalComboLoad()
        FormLoadchk = False
        Dim wJinchal As String = ""
        Dim dt As DataTable
        Dim strSql As String
        Dim strCode As String
        Dim strName As String

        Dim wYmd As String = Format(dtiYmd.Value, "yyyyMMdd")

        With cmbJinchal
            Dim Str As String = RTrim(.Text)
            .Items.Clear()
            .Text = Str
        End With
        ' The leading spaces make the first two characters blank, which ListLoad reads as no
        ' doctor filter.
        cmbJinchal.Items.Add("   전체")

        strSql = " SELECT doctor_code, doctor_myung, doctor_jungji FROM doctor "
        ' Keeps doctors whose start date is on or before the chosen date and who have either no
        ' stop date or a stop date on or after it.
        strSql += " WHERE (( doctor_jungji = '' AND doctor_ymd <= '" & wYmd & "' ) "
        strSql += " OR ( doctor_jungji <> '' AND doctor_ymd <= '" & wYmd & "' AND doctor_jungji >= '" & wYmd & "' )) "
        strSql &= " AND doctor_kwamok " & IIf(Hanbang, " >= '80' ", " < '80' ")
        strSql += " ORDER BY doctor_code ASC, doctor_ymd DESC "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            For Each Dr As DataRow In dt.Rows
                strCode = Trim$(Dr.Item("doctor_code") & "")
                ' Rows are ordered by code with the newest start date first, so only the newest
                ' entry of each code is added.
                If Trim(wJinchal) <> Trim(strCode) Then
                    strName = Trim$(Dr.Item("doctor_myung") & "")
                    cmbJinchal.Items.Add(strCode & " " & strName)
                    wJinchal = Trim(strCode)
                End If
            Next
        End If

        dt = Nothing

        FormLoadchk = True
    End Sub


    ''' <summary>
    ''' Date, doctor and ward changes share this handler; each change reloads the list once loading
    ''' has finished.
    ''' </summary>
    Private Sub cmbJinchal_SelectedIndexChanged(sender As Object, e As EventArgs) Handles dtiYmd.ValueChanged, cmbJinchal.SelectedIndexChanged, cmbDong.SelectedIndexChanged
        If FormLoadchk = False Then Exit Sub

        ListLoad()
    End Sub

    ''' <summary>
    ''' Rebuilds the ward list on each entry without triggering a reload. The restored text keeps
    ''' the current choice, and "  전체" gives a blank prefix, which means all wards.
    ''' </summary>
    Private Sub cmbDong_Enter(sender As Object, e As EventArgs) Handles cmbDong.Enter
        Dim str As String
        Dim dt As DataTable
        Dim strSql As String
        Dim dr As DataRow
        Dim strBunho As String
        Dim strMyung As String

        FormLoadchk = False
        With cmbDong
            str = .Text
            .Items.Clear()
            .Items.Add("  전체")
            .Text = str
        End With
        strSql = " SELECT bsb_station, bsb_stationname FROM bsbase "
        strSql += " WHERE bsb_index = '1' "
        strSql += " ORDER BY bsb_station ASC "
        dt = My_SELECT(myCon, strSql, WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            For Each dr In dt.Rows
                strBunho = Trim$(dr.Item("bsb_station") & "")
                strMyung = Trim$(dr.Item("bsb_stationname") & "")
                cmbDong.Items.Add(strBunho & " " & strMyung)
            Next
        End If

        dt = Nothing
        FormLoadchk = True
    End Sub


    Private Sub btnReSave_Click(sender As Object, e As EventArgs) Handles btnReSave.Click
        ListLoad()
    End Sub

    ''' <summary>
    ''' Clears only the grid; the filters keep their values.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        sprList.Sheets(0).RowCount = 0
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then prints the sheet with a Spread header. In the header string, /c,
    ''' /l and /r align text, /n breaks the line, /p and /pc give the page number and page count,
    ''' and /fn, /fz and /fb set the font. The title text is fixed and does not change with the view
    ''' mode.
    ''' </summary>
    Private Sub Print(orientaion As FarPoint.Win.Spread.PrintOrientation)

        If Msg("출력하시겠습니까?", MessageBoxButtons.YesNo, 1, "") = DialogResult.No Then GoTo PRINT_EXIT

        Dim pInfo As New PrintInfo
        Dim pMargin As New PrintMargin

        Dim Title As String = ""
        Dim Sub_Title As String = ""
        Dim Header As String = ""
        Dim HeaderString As String = ""
        Dim HeaderLine As String = ""
        Dim PrnDate As String = ""
        Dim strYmd As String = ""
        Dim Saup As String = ""
        Dim dong As String = ""
        Dim Jinryo As String = ""

        PrnDate = Format(DateTime.Now, "yyyy-MM-dd")
        strYmd = Format(dtiYmd.Value, "yyyy년 MM월 dd일")

        Title = "오더일자별 환자리스트"
        Saup = Trim$(cmbSaup.Text)

        If Trim(cmbDong.Text) = "" Then
            dong = "전체"
        Else
            dong = cmbDong.Text
        End If

        Sub_Title = "/fn""돋움""/fz""16""/fb1/fi0/fu1/fk0/fs1"
        HeaderString = "/fn""돋움""/fz""10""/fb1/fi0/fu0/fk0/fs2"
        '-- 양식지 출력
        Header = String.Format("/c{0}/f1{1} /n /n ", Sub_Title, Title)
        HeaderLine = HeaderString & "/f2" & "/l출력일자 : " & PrnDate & "/c기간 : " & strYmd & "    사업자 : " & Saup & "    병동 : " & dong & "    처리여부 : " & Jinryo & "/r" & "Page: " & "/p" & "//" & "/pc " & "/n" & " "

        pInfo.PrintType = PrintType.All
        pInfo.Orientation = orientaion

        pInfo.ShowRowHeader = FarPoint.Win.Spread.PrintHeader.Hide
        pInfo.UseSmartPrint = True
        pInfo.ShowGrid = True
        pInfo.ShowShadows = False
        pInfo.Header = Header & HeaderLine
        pInfo.Centering = Centering.Horizontal
        pInfo.ZoomFactor = 0.9F
        pInfo.Margin = pMargin

        pMargin.Left = 1
        pMargin.Right = 1
        pMargin.Top = 50
        pMargin.Bottom = 10

        Dim rules As New FarPoint.Win.Spread.SmartPrintRulesCollection
        ' 스마트 출력 중 크기조정
        rules.Add(New FarPoint.Win.Spread.ScaleRule(FarPoint.Win.Spread.ResetOption.All, 1, 0.6, 0.02))
        pInfo.SmartPrintRules = rules
        sprList.Sheets(0).PrintInfo = pInfo

        sprList.PrintSheet(0)
PRINT_EXIT:

    End Sub

    ''' <summary>
    ''' Landscape printout of the current grid.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Print(PrintOrientation.Landscape)
    End Sub

    ''' <summary>
    ''' Portrait printout of the current grid.
    ''' </summary>
    Private Sub bBtn세로출력_Click(sender As Object, e As EventArgs) Handles bBtn세로출력.Click
        Print(PrintOrientation.Portrait)
    End Sub

    ''' <summary>
    ''' Saves the current layout under LAYOUT_KEY; New reloads it.
    ''' </summary>
    Private Sub bBtn화면저장_Click(sender As Object, e As EventArgs) Handles bBtn화면저장.Click
        SaveLayout(Me, LAYOUT_KEY)
    End Sub

    ''' <summary>
    ''' Clears the layout saved under LAYOUT_KEY.
    ''' </summary>
    Private Sub bBtn화면초기화_Click(sender As Object, e As EventArgs) Handles bBtn화면초기화.Click
        ClearLayout(Me, LAYOUT_KEY)
    End Sub

End Class
