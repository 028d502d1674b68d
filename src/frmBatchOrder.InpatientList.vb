' Builds the inpatient list for the batch-order form and the ward tree beside it. IbwonList turns
' the chosen date, department, ward and special code into one MySQL query. It then fills
' spr_IbwonList with one row per patient and stores each row's jrRecord in the first cell's Tag.
' BsList fills adt_BsList with one node per ward. SpecialCode and GetCoronaChartList work
' together: if a special code is selected but no charts come back, the grid is simply left empty.
' MaxDays reads setup values to give a day limit.
#Region "Imports"

Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports ComPublic
Imports pelnodexCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexControls
Imports pelnodexModCommon
Imports pelnodexModCommon.csCombo
Imports pelnodexModCommon.modCommon
Imports pelnodexModComRecord
Imports pelnodexModComSpread
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.Editors.DateTimeAdv
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient
Imports pelnodexVarSetup.clsVarSetup

#End Region

Partial Public Class frmBatchOrder
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "Properties"

    ''' <summary>
    ''' The selected value of cmbCorona. IbwonList uses it both for the early exit and for the
    ''' ch_etc7 filter.
    ''' </summary>
    Private ReadOnly Property SpecialCode As String
        Get
            Return CStr(pelnodexModCommon.csCombo.SelectedValue(cmbCorona))
        End Get
    End Property

    ''' <summary>
    ''' PRN limits are returned minus one, so a PRN종료일수 of 7 gives 6. Other cases return Setup103 as
    ''' it stands, but only when WeekChurbang is "Y" and Setup103 is numeric. Otherwise the result
    ''' is 31.
    ''' </summary>
    Private ReadOnly Property MaxDays(Optional isPrn As Boolean = False) As Integer
        Get
            Dim prnMaxDays As Integer = If(isPrn, BaseListR.진료실.PRN종료일수, 0)

            Return If(prnMaxDays > 0, prnMaxDays - 1, If(UCase(pelnodexModCommon.WSREC.WeekChurbang) = "Y" And IsNumeric(pelnodexModCommon.WSREC.Setup103), CInt(pelnodexModCommon.WSREC.Setup103), 31))
        End Get
    End Property

#End Region

#Region "Methods"

    Public Sub IbwonList()
        Dim iRow As Integer = -1
        Dim Query As String = ""
        Dim JinchalCode As String = ""
        Dim BybyungList As String = ""
        ' Dates are sent to SQL as fixed-width yyyyMMdd text, so string comparisons there order
        ' the same way as the dates do.
        Dim finalYMD As String = Format(DateInput.Value, "yyyyMMdd")
        Dim CoronaChart As List(Of String) = GetCoronaChartList()

        spr_IbwonList.ActiveSheet.RowCount = 0

        ' The rows were already cleared above, so leaving here shows an empty grid.
        If SpecialCode <> "" AndAlso CoronaChart.Count = 0 Then Exit Sub

        JinchalCode = CType(com_jinchal.SelectedValue, String)

        ' A department value that is empty, zero or otherwise below 1 means no department filter.
        If myVal(JinchalCode) < 1.0 Then JinchalCode = ""

        If com_bydong.Text <> "" And com_bydong.Text <> "전체" Then
            ' The result of stationSeek is placed as-is between the brackets of the IN clause
            ' further down.
            BybyungList = stationSeek(com_bydong.SelectedValue)
        End If

        ' The session variable @bshdata holds each row's latest data for the date, and bscode and
        ' jinchal are both taken from it. Because they are select aliases, they can only be
        ' filtered in HAVING. When it_gubun is '2', a set end date on or after the date is
        ' required. Any other value also accepts an empty ch_endymd as open-ended.
        Query = vbCrLf & "SELECT DISTINCT it_chart, it_ibymd, it_suname, it_sex, it_username, it_teymd, it_birthday, ch_yuhyung, ch_saup, " &
                                       vbCrLf & "       @bshdata := usf_bsh_latestdata(it_chart, '" & finalYMD & "', it_ibymd), usf_bsh_conv('bscode', @bshdata) bscode, usf_bsh_conv('jinchal', @bshdata) jinchal" &
                                       vbCrLf & "FROM ich, it" &
                                       vbCrLf & "WHERE it_chart = ch_chart " &
                                       vbCrLf & "AND it_ibymd = ch_ibymd " &
                                       vbCrLf & "AND ch_saup = '" & MySqlHelper.EscapeString(If(Saup, "")) & "' " &
                                       vbCrLf & "AND ((it_gubun <> '2' AND it_ibymd <= '" & finalYMD & "' AND ( ch_startymd <= '" & finalYMD & "' AND ( ch_endymd = '' OR  ch_endymd >= '" & finalYMD & "' )))" &
                                       vbCrLf & "OR ( it_gubun = '2' AND it_ibymd <= '" & finalYMD & "' AND ch_startymd <= '" & finalYMD & "' AND  ch_endymd >= '" & finalYMD & "' ))" &
                                       vbCrLf & "AND it_dc <> '1' " &
                                       vbCrLf & "AND ch_kwamok " & If(HANBANG, " >= '80' ", " < '80' ")

        '코로나 환자인 경우
        If CoronaChart.Count > 0 Then
            ' Each chart is escaped and the list is joined into 'a','b','c' form.
            Query &= " AND it_chart IN ('" & Join(CoronaChart.Select(Function(chart) MySqlHelper.EscapeString(If(chart, ""))).ToArray(), "','") & "') "
            Query &= " AND ch_jabo IN ('1', '2', '3') AND ch_etc7 = '" & MySqlHelper.EscapeString(If(SpecialCode, "")) & "' "
        Else
            ' Without special-code charts, only ch_jabo values below '2' are kept.
            Query &= vbCrLf & "AND ch_jabo < '2' "
        End If

        If JinchalCode <> "" Or BybyungList <> "" Then
            ' With 1=1 in place, each optional condition can be added with a leading AND.
            Query &= vbCrLf & "HAVING 1=1 "
            If JinchalCode <> "" Then Query &= vbCrLf & "AND jinchal = '" & MySqlHelper.EscapeString(JinchalCode) & "' "
            ' Only the first three characters of bscode are compared with the ward list.
            If BybyungList <> "" Then Query &= vbCrLf & "AND LEFT(bscode, 3) IN ( " & BybyungList & " ) "
        End If

        Query &= vbCrLf & "ORDER BY bscode ASC, it_chart ASC "

        Dim DT As DataTable = My_SELECT(myCon, Query, pelnodexModCommon.WSREC.DBDir)


        If DT.Rows.Count > 0 Then
            With spr_IbwonList.Sheets(0)
                .RowCount = DT.Rows.Count

                For Each ROW As DataRow In DT.Rows
                    iRow += 1
                    If iRow >= .RowCount Then .RowCount += 100

                    Dim jr As jrRecord = Nothing
                    With jr
                        .birthDay = Trim(ROW("it_birthday") & "")
                        .Sex = Trim(ROW("it_sex") & "")
                        ' Only the first three characters of AgeCalculate's text are used, and Val
                        ' reads just the leading number in them.
                        .Age = CInt(Val(Strings.Left(AgeCalculate(finalYMD, .birthDay), 3)))
                        .Chart = Trim(ROW("it_chart") & "")
                        .Yuhyung = Trim(ROW("ch_yuhyung") & "")
                        .Jinchal = Trim(ROW("jinchal") & "")
                        .Suname = Trim(ROW("it_suname") & "")
                        .Saup = Trim(ROW("ch_saup") & "")
                    End With

                    Dim itt As ittRecord = Nothing
                    With itt
                        .Ibymd = Trim(ROW("it_ibymd") & "")
                        .Teymd = Trim(ROW("it_teymd") & "")
                        .Bscode = Trim(ROW("bscode") & "")
                    End With

                    ' When the closing check is in use and the user's part is "8", any patient
                    ' with a non-empty check message is skipped. Decrementing iRow lets the next
                    ' patient reuse the same row index.
                    If BaseListR.수납마감.사용 AndAlso mUsrR.Part = "8" Then
                        Dim ErrMsg As String = PStatusData.GetCheckMsg(mUsrR, jr.Saup, jr.Chart, "1", finalYMD, itt.Ibymd)
                        If ErrMsg <> "" Then
                            iRow -= 1
                            Continue For
                        End If
                    End If

                    ' The jrRecord goes with the row in column 0's Tag.
                    .Cells(iRow, 0).Tag = jr
                    .Cells(iRow, .Columns("차트번호").Index).Value = jr.Chart
                    .Cells(iRow, .Columns("유형").Index).Value = YuhyungSeek(jr.Yuhyung)
                    .Cells(iRow, .Columns("수진자명").Index).Value = jr.Suname
                    .Cells(iRow, .Columns("성").Index).Value = jr.Sex
                    .Cells(iRow, .Columns("나이").Index).Value = jr.Age
                    .Cells(iRow, .Columns("병실").Index).Value = BsCodeSeek(itt.Bscode)
                    .Cells(iRow, .Columns("진료실").Index).Value = jinchalMyungSeek(jr.Jinchal, finalYMD, "")
                    ' This is the form's Saup value. The query already limits ch_saup to it.
                    .Cells(iRow, .Columns("사").Index).Value = Saup
                    .Cells(iRow, .Columns("입원일자").Index).Value = Dtrim(itt.Ibymd)
                    .Cells(iRow, .Columns("퇴원일자").Index).Value = Dtrim(itt.Teymd)
                    .Cells(iRow, .Columns("Jinchal").Index).Value = jr.Jinchal
                    .Cells(iRow, .Columns("Yuhyung").Index).Value = jr.Yuhyung
                Next
                ' Trims trailing rows that were never filled because patients were skipped.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With
        End If
        DT = Nothing
    End Sub

    Public Sub BsList()
        Dim Query As String

        ' Returns one row per ward from bsbase rows where bsb_index is '2', ordered by ward code.
        Query = vbCrLf & "SELECT bsb_ward, bsb_wardName" &
                        vbCrLf & "FROM bsbase" &
                        vbCrLf & "WHERE bsb_index = '2'" &
                        vbCrLf & "GROUP BY bsb_ward" &
                        vbCrLf & "ORDER BY bsb_ward"

        Dim DT As DataTable = My_SELECT(myCon, Query, pelnodexModCommon.WSREC.DBDir)

        If DT.Rows.Count > 0 Then
            ' The tree is cleared only when wards come back, so an empty result leaves the earlier
            ' nodes in place.
            adt_BsList.Nodes.Clear()
            adt_BsList.BeginUpdate()
            For ix As Integer = 0 To DT.Rows.Count - 1
                Dim cNode As DevComponents.AdvTree.Node = New DevComponents.AdvTree.Node
                cNode.Text = DT.Rows(ix).Item("bsb_wardName")
                ' The tag is "1" put in front of the ward code, so ward A1 gives "1A1".
                cNode.Tag = 1 & DT.Rows(ix).Item("bsb_ward")
                adt_BsList.Nodes.Add(cNode)
                ' The expand marker is shown even though no child nodes are added here.
                cNode.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
            Next
            adt_BsList.EndUpdate()
        End If
        DT = Nothing
    End Sub

#End Region

End Class
