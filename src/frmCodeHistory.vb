' Shows, for one chart, earlier records that carry the code typed in txt_Code, newest date first.
' On load the form moves to the top-left corner, builds a 13-column grid of 51 blank rows, then
' runs mSearch. mSearch gets the history table name from JR.Chart and HanBang, joins each record
' to the doctor row valid on its date, and fills one grid row per record. Set JR and HanBang
' before the form loads, because loading runs the search. mSearch is public, so it can be run
' again after txt_Code changes.
Imports System.Math
Imports pelnodexCalculateStructure
Imports pelnodexVarSetup
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar.SuperGrid.Style
Imports pelnodexModCommon.modCommon

Public Class frmCodeHistory
    Public mUsrR As clsVarSetup.userRecord
    ''' <summary>
    ''' Created empty here; mSearch reads its Chart and Ymd, so callers fill them before the form
    ''' loads.
    ''' </summary>
    Public JR As clsCalculateStructure.jrRecord = New clsCalculateStructure.jrRecord()
    ''' <summary>
    ''' Passed with the chart to HistoryTableNameSeek, which chooses the table that is queried.
    ''' </summary>
    Public HanBang As Boolean = False
    Private Sub frmCodeHistory_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.DesktopLocation = New Point(0, 0)
        Call CodeList_GridStyle()
        Call mSearch()

    End Sub
    Private Sub CodeList_GridStyle()
        With sgc_List.PrimaryGrid
            .Rows.Clear()
            .Columns.Clear()
            Dim yk As GridColumn
            For intCnt = 0 To 12
                ' Names the 13 columns A to M, e.g. intCnt 12 gives Asc("A")+12, which is "M"; the
                ' SetGrid calls below then set up columns 0 to 12 by index.
                yk = New GridColumn(ChrW(Asc("A") + intCnt).ToString)
                yk.Width = 60
                .Columns.Add(yk)
            Next
            .ColumnHeader.RowHeight = 20
            .RowHeaderWidth = 50
            .DefaultRowHeight = 20
            .ShowRowGridIndex = True
            .SelectionGranularity = SelectionGranularity.Row
            .MouseEditMode = MouseEditMode.None
            Call SetGrid(sgc_List.PrimaryGrid, 0, 80, "진료일자", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 1, 50, "외/입", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 2, 80, "유형", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 3, 80, "진료실", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 4, 80, "코드", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 5, 200, "명칭", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleLeft, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 6, 50, "G", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 7, 50, "예", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 8, 50, "일투", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 9, 50, "D", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 10, 50, "총투", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 11, 50, "용법", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            Call SetGrid(sgc_List.PrimaryGrid, 12, 50, "사용자", DevComponents.DotNetBar.SuperGrid.Style.Alignment.MiddleCenter, "", "", True)
            ' Only the name column stretches to take up the width left over.
            .Columns(5).AutoSizeMode = ColumnAutoSizeMode.Fill
            ' Adds 51 empty rows so the grid looks filled before the search; mSearch clears them
            ' first.
            For intCnt = 0 To 50
                Dim gr As New GridRow()
                For intCol = 0 To .Columns.Count - 1
                    gr.Cells.Add(New GridCell(""))
                Next
                .Rows.Add(gr)
            Next
        End With

    End Sub

    Private Function SqlText(ByVal value As String) As String
        ' Doubles backslashes and single quotes so a value can sit inside a quoted SQL literal; &
        ' "" turns Nothing into an empty string. Example: O'Neil becomes O''Neil.
        Return Replace(Replace(value & "", "\", "\\"), "'", "''")
    End Function

    Public Sub mSearch()
        With sgc_List.PrimaryGrid
            Dim strMsg As String
            Dim dt As DataTable = New DataTable
            Dim ds As System.DateTime = System.DateTime.Now
            Dim dateString As String
            Dim yyyy As String = ""
            Dim iToday As String = ""
            Dim strTableName As String = ""
            ' This name goes into the FROM clause as it is, with no quoting.
            strTableName = HistoryTableNameSeek(JR.Chart, HanBang)
            .Rows.Clear()
            dateString = Format(ds, "yyyyMMdd")
            strMsg = ""
            strMsg = strMsg & vbLf & "SELECT  dd_weibgu, dd_yuhyung, dd_jinchal, dd_ymd, dd_code, dd_myung, dd_gupyeo, dd_yewe, dd_ilto, dd_haesu, dd_chongto, dd_yongbup, dd_username"
            ' Maps type codes 04 to 09 to short labels; any other code gives NULL in Yuhyung.
            strMsg = strMsg & vbLf & "      , (case when dd_yuhyung = '04' then '보험'"
            strMsg = strMsg & vbLf & "              when dd_yuhyung = '05' then '의급'"
            strMsg = strMsg & vbLf & "              when dd_yuhyung = '06' then '일반'"
            strMsg = strMsg & vbLf & "              when dd_yuhyung = '07' then '자보'"
            strMsg = strMsg & vbLf & "              when dd_yuhyung = '08' then '산재'"
            strMsg = strMsg & vbLf & "              when dd_yuhyung = '09' then '00%' end) as Yuhyung, doctor_myung"
            strMsg = strMsg & vbLf & "FROM " & strTableName & ", doctor "
            strMsg = strMsg & vbLf & "WHERE dd_chart = '" & SqlText(JR.Chart) & "' "
            strMsg = strMsg & vbLf & "  ANd dd_jinchal = doctor_code"
            ' Keeps only the doctor row whose period covers the visit: doctor_ymd on or before
            ' dd_ymd, and either no stop date or a stop date on or after dd_ymd. The dates are
            ' compared as text, so they match time order only when every date has the same
            ' fixed-width format.
            strMsg = strMsg & vbLf & "  AND (( doctor_jungji = '' AND doctor_ymd <= dd_ymd ) "
            strMsg = strMsg & vbLf & "    OR ( doctor_jungji <> '' AND doctor_ymd <= dd_ymd AND doctor_jungji >= dd_ymd )) "
            ' Strictly earlier than JR.Ymd, so records from the current visit date are left out.
            strMsg = strMsg & vbLf & "  AND dd_ymd < '" & SqlText(JR.Ymd) & "' "
            strMsg = strMsg & vbLf & "  AND dd_gubun = 'B' "
            strMsg = strMsg & vbLf & "  AND dd_code = '" & SqlText(txt_Code.Text) & "' "
            strMsg = strMsg & vbLf & "ORDER BY dd_ymd DESC"

            dt = My_SELECT(myCon, strMsg, WSREC.DBDir)
            If dt.Rows.Count > 0 Then
                For intCnt = 0 To dt.Rows.Count - 1
                    Dim gr As GridRow = New GridRow()
                    ' Shows the date only on the first row of each date group. iToday starts
                    ' empty, so the first row always shows its date.
                    If iToday <> dt.Rows(intCnt).Item("dd_ymd") Then
                        gr.Cells.Add(New GridCell(Dtrim(dt.Rows(intCnt).Item("dd_ymd"))))
                        iToday = dt.Rows(intCnt).Item("dd_ymd")
                    Else
                        gr.Cells.Add(New GridCell(""))
                    End If
                    '0.진료일자 1.외/입 2.유형 3.진료실 4.코드 5.명칭 6.G 7.예 8.일투 9.D 10.총투 11.용법 12.사용자
                    If dt.Rows(intCnt).Item("dd_weibgu") = 1 Then   '외/입구분
                        gr.Cells.Add(New GridCell("입원"))
                    Else
                        gr.Cells.Add(New GridCell("외래"))
                    End If
                    gr.RowHeaderText = intCnt + 1
                    ' The cells must be added in grid column order, 0 to 12, as the list above
                    ' shows.
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("Yuhyung")))      '유형
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("doctor_myung"))) '진료실
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("dd_code")))      '코드
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("dd_myung")))      '명칭
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("dd_gupyeo")))     '급여
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("dd_yewe")))
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("dd_ilto")))
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("dd_haesu")))
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("dd_chongto")))
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("dd_yongbup")))
                    gr.Cells.Add(New GridCell(dt.Rows(intCnt).Item("dd_username")))
                    .Rows.Add(gr)

                    Dim Gonghyu As String = modDaysPublic.GonghyuCheck(dt.Rows(intCnt).Item("dd_ymd")) '공휴일
                    ' Turns a non-holiday Saturday into "S": with Sunday as the first day, Weekday
                    ' returns 7 for Saturday. Holidays ("Y") show red and Saturdays show blue.
                    If Trim(Gonghyu) = "N" AndAlso Weekday(CDate(Dtrim(dt.Rows(intCnt).Item("dd_ymd"))), FirstDayOfWeek.Sunday) = 7 Then Gonghyu = "S"
                    Select Case UCase(Gonghyu)          '공휴일-> 빨간색 토요일->파란색
                        Case "Y"
                            gr.Cells("진료일자").CellStyles.Default.TextColor = Color.Red
                        Case "S"
                            gr.Cells("진료일자").CellStyles.Default.TextColor = Color.Blue
                    End Select

                    ' Draws an orange-red top border across the whole row where the year changes.
                    ' yyyy starts empty, so the first row always gets one. Example: dates 20240105
                    ' then 20231220 give a border above each row.
                    If Trim(yyyy) <> Mid(dt.Rows(intCnt).Item("dd_ymd"), 1, 4) Then
                        For intCol As Integer = 0 To .Columns.Count - 1
                            gr.Cells(intCol).CellStyles.Default.BorderColor.Top = Color.OrangeRed
                        Next
                        yyyy = Mid(dt.Rows(intCnt).Item("dd_ymd"), 1, 4)
                    End If
                Next
            Else
                ' When nothing is found, refills the grid with the same 51 blank rows as the first
                ' layout.
                For intCnt = 0 To 50       '내역이 없을경우 빈줄
                    Dim gr As New GridRow()
                    For intCol = 0 To .Columns.Count - 1
                        gr.Cells.Add(New GridCell(""))
                    Next
                    .Rows.Add(gr)
                Next
            End If
            dt = Nothing
        End With
    End Sub

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        ' Closes the form.
        Me.Close()
    End Sub

End Class
