' Builds the patient side of a batch-order form and answers the IPublicMain calls made by its
' prescription panels. Trees fill lazily when a node is first expanded: batch or order codes in
' one tree, and wards, then rooms, then patients in the other. Checked or whole-group patient
' nodes are copied into the spr_BatchIbWon grid through AddChartsFromNodes and ChartAdd, and a
' chart number that is already listed is not added again. ChartAdd also overwrites the shared JR
' record, which JrX exposes to callers. Most IPublicMain members go to frmPrescription when
' XtraTabControls is on page 0, and to frmPrescriptionPRN otherwise.
Imports System.ComponentModel
Imports pelnodexModels.Cs2002
Imports ComPublic
Imports ComPublic.Prescription.Models
Imports pelnodexModCommon
Imports pelnodexModCommon.modExtensions
Imports pelnodexModComSpread
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports FarPoint.Win.Spread

Partial Public Class frmBatchOrder
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements IPublicMain

    ''' <summary>
    ''' Adds one patient row to spr_BatchIbWon unless ChartExists already finds the chart, so moving
    ''' the same patient twice leaves a single row. The new row goes one past the last row holding
    ''' data. Setting RowCount to that index plus one also drops any empty rows below it: with data
    ''' in rows 0 to 2, Ro is 3 and RowCount becomes 4.
    ''' </summary>
    Private Sub ChartAdd(jrR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord, Ibymd As String, Teymd As String, bsCode As String)
        With spr_BatchIbWon.Sheets(0)
            If ChartExists(jrR.Chart) = False Then
                Dim Ro As Integer = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
                .RowCount = Ro + 1
                ' JR is reset before it is filled, so fields this method does not set hold nothing
                ' from the previously added patient. After the call, JR describes the last patient
                ' added, and JrX returns that.
                JR = Nothing
                Me.JR.Saup = Me.Saup
                Me.JR.Chart = jrR.Chart
                Me.JR.Suname = jrR.Suname
                Me.JR.Sex = jrR.Sex
                ' Val turns text that is not numeric into 0, so a bad age shows as 0 instead of
                ' raising an error.
                Me.JR.Age = Val(jrR.Age)
                Me.JR.Yuhyung = jrR.Yuhyung
                Me.JR.Jinchal = jrR.Jinchal
                ' The date comes from DateInput, not from the admission date. The doctor-name
                ' lookup below uses this form date.
                Me.JR.Ymd = Format(DateInput.Value, "yyyyMMdd")
                Me.JR.Weibgu = "1"

                .Cells(Ro, .Columns("차트번호").Index).Value = Me.JR.Chart
                .Cells(Ro, .Columns("유형").Index).Value = YuhyungSeek(Me.JR.Yuhyung)
                .Cells(Ro, .Columns("수진자명").Index).Value = Me.JR.Suname
                .Cells(Ro, .Columns("성").Index).Value = Me.JR.Sex
                .Cells(Ro, .Columns("나이").Index).Value = Me.JR.Age
                ' The room code is stored exactly as the caller passes it. From the room tree,
                ' that is text already formatted as "000/0000/00".
                .Cells(Ro, .Columns("병실").Index).Value = bsCode
                .Cells(Ro, .Columns("진료실").Index).Value = modCommon.jinchalMyungSeek(Me.JR.Jinchal, Me.JR.Ymd, "")
                .Cells(Ro, .Columns("사").Index).Value = Me.JR.Saup
                .Cells(Ro, .Columns("입원일자").Index).Value = Ibymd
                .Cells(Ro, .Columns("퇴원일자").Index).Value = Teymd
                ' The raw doctor and type codes are kept next to the display text in "진료실" and
                ' "유형", so later steps can read the codes without reversing the label lookup.
                .Cells(Ro, .Columns("Jinchal").Index).Value = Me.JR.Jinchal
                .Cells(Ro, .Columns("Yuhyung").Index).Value = Me.JR.Yuhyung
            End If
        End With
    End Sub
    ''' <summary>
    ''' Scans every grid row in order and compares the trimmed "차트번호" text exactly with Chart,
    ''' returning at the first match. An empty cell reads as an empty string, so an empty Chart
    ''' matches any blank row.
    ''' </summary>
    Private Function ChartExists(Chart As String) As Boolean
        Dim OV As Object
        Dim ReValue As Boolean
        With spr_BatchIbWon.Sheets(0)
            Dim ChartNumber As String

            For i As Integer = 0 To .RowCount - 1
                OV = .Cells(i, .Columns("차트번호").Index).Value
                ChartNumber = Trim(CStr(OV))
                If Chart = ChartNumber Then
                    ReValue = True
                    Return ReValue
                End If
            Next i
        End With
        ReValue = False
        Return ReValue
    End Function
    ''' <summary>
    ''' Turns a two-digit type code into its display label. This is the same mapping as the CASE
    ''' expression in the room-patient query. Any code outside "04" to "09" gives an empty string.
    ''' </summary>
    Private Function YuhyungSeek(Yuhyung As String) As String
        Select Case Yuhyung
            Case "04"
                Return "보험"
            Case "05"
                Return "의급"
            Case "06"
                Return "일반"
            Case "07"
                Return "자보"
            Case "08"
                Return "산재"
            Case "09"
                Return "100%"
            Case Else
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Splits a 9-character room code into ward, room and bed as 3/4/2 characters, so "123456789"
    ''' becomes "123/4567/89". A code of any other length gives an empty string.
    ''' </summary>
    Private Function BsCodeSeek(BsCode As String) As String
        Dim ReValue As String
        If Len(BsCode) = 9 Then
            ReValue = Strings.Left(BsCode, 3) & "/" & Mid(BsCode, 4, 4) & "/" & Mid(BsCode, 8, 2)
        Else
            ReValue = ""
        End If

        Return ReValue
    End Function
    ''' <summary>
    ''' A room code as the batch list shows it: a 9-character code formatted as BsCodeSeek does, any
    ''' other code as it is.
    ''' </summary>
    Private Function GetBsCodeStr(BsCode As String) As String
        ' Appending "" turns Nothing into an empty string, and trimming comes before the length
        ' test, so " 123456789 " is still formatted.
        If Len(Trim(BsCode & "")) = 9 Then Return BsCodeSeek(Trim(BsCode))
        Return Trim(BsCode & "")
    End Function
    Public Function jrRecordSetting(ByRef ojrR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord, Ymd As String,
                               Jinchal As String, ByRef Gigan As Integer, saveGubun As Integer, daegiYn As Boolean) As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Reloads only the list that belongs to the visible tab: 0 is the admission list, 1 the
    ''' ward/room tree, 2 the consult list. Any other index loads nothing.
    ''' </summary>
    Private Sub ListLoadOnTab()
        If tabList.SelectedTabIndex = 0 Then
            IbwonList()
        ElseIf tabList.SelectedTabIndex = 1 Then
            BsList()
        ElseIf tabList.SelectedTabIndex = 2 Then
            ConsultList()
        End If

    End Sub
    Private Sub tabList_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles tabList.SelectedTabChanged
        ' Reloading waits until FormLoad is True, so tab changes made before then do not query the
        ' database.
        If FormLoad = True Then ListLoadOnTab()
    End Sub

    ''' <summary>
    ''' Fills a node's children only the first time it is expanded; a node that already has children
    ''' is left alone. The first character of the Tag gives the level, and only level-1 nodes get
    ''' children. On XtraTabControls page 0, characters 2 to 4 of the Tag are the batch index: Tag
    ''' "1012" loads the batchcode rows whose bc_index is "012".
    ''' </summary>
    Private Sub adt_BatchCodeList_BeforeExpand(sender As Object, e As DevComponents.AdvTree.AdvTreeNodeCancelEventArgs) Handles adt_BatchCodeList.BeforeExpand
        Dim tnd As DevComponents.AdvTree.Node = e.Node
        Dim Tnd2 As DevComponents.AdvTree.Node
        Dim SQL As String
        Dim DT As New DataTable
        Dim I As Integer
        If XtraTabControls.SelectedTabPageIndex = 0 Then
            If tnd.Nodes.Count <= 0 Then
                If CDbl(Mid(CStr(tnd.Tag), 1, 1)) = 1 Then
                    SQL = ""
                    SQL = SQL & vbLf & "SELECT bc_index,bc_yscode,bc_ysmyung,bc_myung "
                    SQL = SQL & vbLf & "FROM batchcode "
                    SQL = SQL & vbLf & "WHERE bc_index = '" & Mid(CStr(tnd.Tag), 2, 3) & "'"
                    SQL = SQL & vbLf & "ORDER BY bc_index ASC, bc_yscode ASC "
                    DT = modCommon.My_SELECT(myCon, SQL, WSREC.DBDir)
                    If DT.Rows.Count > 0 Then
                        adt_BatchCodeList.BeginUpdate()
                        For I = 0 To DT.Rows.Count - 1
                            Tnd2 = New DevComponents.AdvTree.Node
                            ' Children are tagged level 2 and have no expand arrow, so they are
                            ' leaves and never run the query branch again.
                            Tnd2.Tag = 2
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("bc_yscode"))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("bc_myung"))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("bc_ysmyung"))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("bc_index"))))
                            Tnd2.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Hidden
                            tnd.Nodes.Add(Tnd2)
                        Next I
                        adt_BatchCodeList.EndUpdate()
                    End If
                    DT = Nothing
                End If

            End If
        Else
            If tnd.Nodes.Count <= 0 Then
                If CDbl(Mid(CStr(tnd.Tag), 1, 1)) = 1 Then

                    ' On the other page, everything after the level character is the mce code,
                    ' whatever its length.
                    Dim str_Mccode As String = Mid(CStr(tnd.Tag), 2)
                    SQL = " SELECT mce_code, mce_yscode, mce_dup, mce_chamgo, jk_kormyung FROM mce
                 LEFT JOIN yj ON mce_yscode = ys_code
                 WHERE mce_code = @mcCode 
                 ORDER BY mce_dup"

                    ' Each result row comes back as an Mce and a Yj object, which are combined
                    ' into one MceYj so the loop can read both sides of the LEFT JOIN.
                    Dim items = pelnodexModCommon.modCommon.DpQuery(Of Mce, Yj, MceYj)(
                             pelnodexModCommon.modCommon.myCon, SQL,
                     Function(Mce, Yj) New MceYj With {.Mce = Mce, .Yj = Yj},
                    New With {.mcCode = str_Mccode},
                    "cs2002", "jk_kormyung")


                    For Each tCodes In items
                        Dim mceItem = tCodes.Mce
                        Dim yjItem = tCodes.Yj

                        Tnd2 = New DevComponents.AdvTree.Node
                        Tnd2.Tag = 2
                        ' A row with an empty Yscode has no drug code. Its node shows the "(지시오더)"
                        ' marker and the note text instead of a code and Korean name. Either way
                        ' the child gets the same five cells.
                        If mceItem.Yscode = "" Then
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell("(지시오더)"))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(mceItem.Chamgo))
                        Else
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(mceItem.Yscode))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(yjItem.Kormyung))
                        End If

                        Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(mceItem.Dup)))
                        Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(mceItem.Code))
                        Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(mceItem.Chamgo))
                        Tnd2.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Hidden
                        tnd.Nodes.Add(Tnd2)
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Expands the ward tree one level at a time, loading each level only on its first expansion. A
    ''' level-1 ward node gets room children, and a level-2 room node gets checkable patient
    ''' children tagged 3.
    ''' </summary>
    Private Sub adt_BsList_BeforeExpand(sender As Object, e As DevComponents.AdvTree.AdvTreeNodeCancelEventArgs) Handles adt_BsList.BeforeExpand
        Dim tnd As DevComponents.AdvTree.Node = e.Node
        Dim Tnd2 As DevComponents.AdvTree.Node
        Dim SQL As String
        Dim DT As New DataTable

        Dim coronaCharts As List(Of String) = Me.GetCoronaChartList()
        If SpecialCode = "" OrElse coronaCharts.Count <> 0 Then 'Corona측에서 요청된 환자만 진료계획서 생성되어야 하므로...
            If tnd.Nodes.Count <= 0 Then
                If CDbl(Mid(CStr(tnd.Tag), 1, 1)) = 1 Then
                    SQL = ""
                    ' In it_bscode, characters 1 to 3 are the ward, 4 to 7 the room and 8 to 9 the
                    ' bed, the same split BsCodeSeek uses. For bscode "123456789", ward "123"
                    ' lists room "4567".
                    SQL = SQL & vbLf & "SELECT DISTINCT substring(it_bscode,4,4) as bsSil"
                    SQL = SQL & vbLf & "FROM it"
                    SQL = SQL & vbLf & "WHERE substring(it_bscode,1,3)  = '" & Mid(CStr(tnd.Tag), 2, 3) & "'"

                    ' When corona charts exist, only rooms that hold at least one of those charts
                    ' are listed.
                    If coronaCharts.Count > 0 Then
                        SQL &= String.Format(" AND it_chart IN ('{0}') ", Join(coronaCharts.ToArray(), "','"))
                    End If

                    SQL = SQL & vbLf & "ORDER BY it_bscode"
                    DT = modCommon.My_SELECT(myCon, SQL, WSREC.DBDir)
                    If DT.Rows.Count > 0 Then
                        adt_BsList.BeginUpdate()
                        For I As Integer = 0 To DT.Rows.Count - 1
                            Tnd2 = New DevComponents.AdvTree.Node
                            ' The room number is stored after the level digit, so room "4567" gets
                            ' Tag "24567". The level-2 branch reads it back with Mid(Tag, 2, 4).
                            Tnd2.Tag = 2 & DT.Rows(I).Item("bsSil")
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("bsSil") & "호")))
                            Tnd2.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                            tnd.Nodes.Add(Tnd2)
                        Next I
                        adt_BsList.EndUpdate()
                    End If
                    DT = Nothing
                ElseIf CDbl(Mid(CStr(tnd.Tag), 1, 1)) = 2 Then
                    SQL = ""
                    '// 당일기준 입원자
                    SQL &= vbLf & "SELECT DISTINCT it_chart, ch_yuhyung, it_ibymd, it_suname, it_bscode, it_jinchal, doctor_myung, it_sex, " & Decryptsql("it_jumin", "it_jumin")
                    SQL &= vbLf & "     , ch_saup, it_username, it_teymd, it_enctype  "
                    SQL &= vbLf & "     , (case when ch_yuhyung = 04 then '보험'"
                    SQL &= vbLf & "             when ch_yuhyung = 05 then '의급'"
                    SQL &= vbLf & "             when ch_yuhyung = 06 then '일반'"
                    SQL &= vbLf & "             when ch_yuhyung = 07 then '자보'"
                    SQL &= vbLf & "             when ch_yuhyung = 08 then '산재'"
                    SQL &= vbLf & "             when ch_yuhyung = 09 then '100%'end) as yuhyung"
                    SQL &= vbLf & "FROM ich, doctor, it"
                    SQL &= vbLf & "WHERE it_chart = ch_chart "
                    SQL &= vbLf & "  AND it_ibymd = ch_ibymd "
                    SQL &= vbLf & "  AND ch_saup = '" & Me.Saup & "' "
                    SQL &= vbLf & "  AND it_jinchal = doctor_code"
                    SQL &= vbLf & "  AND ch_saup = doctor_saup"
                    SQL &= vbLf & "  AND doctor_jungji = ''"
                    ' Lists patients present on the form date. Any it_gubun other than '2' needs
                    ' only an admission date on or before that date. it_gubun '2' also needs a
                    ' discharge date on or after it.
                    SQL &= vbLf & "  AND (( it_gubun <> '2' AND it_ibymd <= '" & Mtrim(Me.DateInput.Text) & "' )  "
                    SQL &= vbLf & "    OR ( it_gubun = '2' AND it_ibymd <= '" & Mtrim(Me.DateInput.Text) & "' AND it_teymd >= '" & Mtrim(Me.DateInput.Text) & "' )) "
                    ' HANBANG switches between departments with ch_kwamok at or above '80' and
                    ' those below it. This is a string comparison.
                    SQL &= vbLf & String.Format("  AND ch_kwamok {0} ", If(HANBANG, ">= '80'", "< '80' "))
                    SQL &= vbLf & "  AND substring(it_bscode, 4, 4) = '" & Mid(CStr(tnd.Tag), 2, 4) & "'"

                    ' A doctor value of "00" or an empty value means no doctor filter.
                    If Me.com_jinchal.SelectedValue <> "00" AndAlso Me.com_jinchal.SelectedValue <> "" Then
                        SQL &= String.Format(" AND doctor_code = '{0}'", Me.com_jinchal.SelectedValue)
                    End If

                    ' In corona mode, patients are limited to the requested charts, ch_jabo '1' to
                    ' '3', and ch_etc7 equal to SpecialCode. Otherwise only ch_jabo below '2' is
                    ' listed.
                    If coronaCharts.Count > 0 Then
                        SQL &= String.Format(" AND it_chart IN ('{0}') ", Join(coronaCharts.ToArray(), "','"))
                        SQL &= String.Format(" AND ch_jabo IN ('1', '2', '3') AND ch_etc7 = '{0}' ", Me.SpecialCode)
                    Else
                        SQL &= vbLf & "  AND ch_jabo < '2' "
                    End If


                    SQL &= vbLf & "ORDER BY it_bscode ASC, it_chart ASC "

                    DT = modCommon.My_SELECT(modCommon.myCon, SQL, WSREC.DBDir)
                    If DT.Rows.Count > 0 Then
                        adt_BsList.BeginUpdate()
                        For I As Integer = 0 To DT.Rows.Count - 1
                            ' A new AdvTree node already has one cell of its own, so the twelve
                            ' cells added here make 13. Cell 1 is the chart number, and the
                            ' checkbox sits on cell 0. AddChartsFromNodes depends on this exact
                            ' layout.
                            Tnd2 = New DevComponents.AdvTree.Node
                            Tnd2.Tag = 3
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("it_chart"))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("yuhyung"))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("it_suname"))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("it_sex"))))
                            ' Age is computed against today's date, not DateInput. The first three
                            ' characters of NaiGaesan2's result for the decrypted it_jumin go
                            ' through Val, so the cell always holds a number that
                            ' AddChartsFromNodes can read back with CInt.
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(Val(Mid(NaiGaesan2(Format(DateTime.Now, "yyyyMMdd"), DecryptValue(CStr(DT.Rows(I).Item("it_jumin")), CStr(DT.Rows(I).Item("it_enctype"))), ""), 1, 3)))))
                            ' CInt removes leading zeros, and the format puts them back. 12345678
                            ' shows as "012/3456/78". Text that is not numeric makes CInt raise an
                            ' error.
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(Format(CInt(DT.Rows(I).Item("it_bscode")), "000/0000/00")))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("doctor_myung"))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(Me.Saup))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(modCommon.Dtrim(CStr(DT.Rows(I).Item("it_ibymd")))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(modCommon.Dtrim(CStr(DT.Rows(I).Item("it_teymd")))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("it_jinchal"))))
                            Tnd2.Cells.Add(New DevComponents.AdvTree.Cell(CStr(DT.Rows(I).Item("ch_yuhyung"))))
                            Tnd2.CheckBoxVisible = True
                            Tnd2.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Auto
                            tnd.Nodes.Add(Tnd2)
                        Next I
                        adt_BsList.EndUpdate()
                    End If
                    DT = Nothing
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Changing the doctor reloads both the visible patient list and the code list, because both
    ''' are filtered by com_jinchal.
    ''' </summary>
    Private Sub com_jinchal_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_jinchal.SelectedValueChanged
        If FormLoad = True Then
            ListLoadOnTab()
            TabCodeListLoad()
        End If

    End Sub

    ''' <summary>
    ''' Writes bool into column 0. With AllChk, every row is changed. Otherwise only rows selected
    ''' in the active column are changed.
    ''' </summary>
    Private Sub RowCheck(ByVal spr As FpSpread, ByVal bool As Boolean, ByVal AllChk As Boolean)
        With spr.Sheets(0)
            For I As Integer = 0 To .RowCount - 1
                If AllChk = True Then
                    .Cells(I, 0).Value = bool
                Else
                    If .IsSelected(I, .ActiveColumnIndex) = True Then
                        .Cells(I, 0).Value = bool
                    End If
                End If

            Next
        End With
    End Sub

    Private Sub btn_PISelectAll_Click(sender As Object, e As EventArgs) Handles btn_PIAll.Click
        RowCheck(spr_IbwonList, True, True)
    End Sub

    Private Sub btn_PICancleAll_Click(sender As Object, e As EventArgs) Handles btn_PICancel.Click
        RowCheck(spr_IbwonList, False, True)
    End Sub

    ''' <summary>
    ''' Passes every row index of spr_IbwonList to RowAdd, whether or not the row is checked.
    ''' </summary>
    Private Sub btn_PIMoveAll_Click(sender As Object, e As EventArgs) Handles btn_PIMoveAll.Click
        With spr_IbwonList.Sheets(0)
            For I As Integer = 0 To .RowCount - 1
                RowAdd(I)
            Next
        End With
    End Sub

    Private Sub btn전체선택_Click(sender As Object, e As EventArgs) Handles btn전체선택.Click
        _tvManagement.SelectAll(True)
    End Sub

    Private Sub btn전체취소_Click(sender As Object, e As EventArgs) Handles btn전체취소.Click
        _tvManagement.SelectAll(False)
    End Sub

    ''' <summary>
    ''' The ward and room buttons make the same SelectNodes call. Which nodes it covers is decided
    ''' inside _tvManagement, not by the button.
    ''' </summary>
    Private Sub btn_BsDongAll_Click(sender As Object, e As EventArgs) Handles btn병동전체선택.Click
        _tvManagement.SelectNodes(True)
    End Sub

    Private Sub btn병동전체취소_Click(sender As Object, e As EventArgs) Handles btn병동전체취소.Click
        _tvManagement.SelectNodes(False)
    End Sub

    Private Sub btn병실전체선택_Click(sender As Object, e As EventArgs) Handles btn병실전체선택.Click
        _tvManagement.SelectNodes(True)
    End Sub

    Private Sub btn병실전체취소_Click(sender As Object, e As EventArgs) Handles btn병실전체취소.Click
        _tvManagement.SelectNodes(False)
    End Sub


    ''' <summary>
    ''' SendAll hands each node's cells to AddChartsFromNodes. Ward and room nodes do not have 13
    ''' cells, so AddChartsFromNodes skips them.
    ''' </summary>
    Private Sub btn전체이동_Click(sender As Object, e As EventArgs) Handles btn전체이동.Click
        _tvManagement.SendAll(Sub(cells As DevComponents.AdvTree.CellCollection) AddChartsFromNodes(cells))
    End Sub

    Private Sub btn_BsMoveSelect_Click(sender As Object, e As EventArgs) Handles btn선택이동.Click
        _tvManagement.SendAll(
                Sub(cells As DevComponents.AdvTree.CellCollection)
                    ' The 13-cell test picks out patient nodes, and cell 0's Checked state is the
                    ' checkbox shown on those nodes. Only ticked patients are moved.
                    If cells.Count = 13 Then
                        If cells.Item(0).Checked Then
                            AddChartsFromNodes(cells)
                        End If
                    End If
                End Sub
            )
    End Sub
    ''' <summary>
    ''' Reads a patient node back into a jrRecord, using the layout built by
    ''' adt_BsList_BeforeExpand: 1 chart, 3 name, 4 sex, 5 age, 6 room, 8 saup, 9 and 10 admission
    ''' and discharge, 11 doctor code, 12 raw type code. Cells 2 and 7 hold display labels and are
    ''' not used. The raw type code lets ChartAdd's YuhyungSeek produce the label again.
    ''' </summary>
    Private Sub AddChartsFromNodes(nodeCells As DevComponents.AdvTree.CellCollection)
        Dim jrRec As New pelnodexCalculateStructure.clsCalculateStructure.jrRecord()
        If nodeCells.Count = 13 Then
            jrRec.Chart = nodeCells.Item(1).Text
            jrRec.Suname = nodeCells.Item(3).Text
            jrRec.Sex = nodeCells.Item(4).Text
            jrRec.Age = CInt(nodeCells.Item(5).Text)

            Dim Bscode As String = nodeCells.Item(6).Text
            jrRec.Saup = nodeCells.Item(8).Text
            Dim Ibymd As String = nodeCells.Item(9).Text
            Dim Teymd As String = nodeCells.Item(10).Text
            jrRec.Jinchal = nodeCells.Item(11).Text
            jrRec.Yuhyung = nodeCells.Item(12).Text
            ChartAdd(jrRec, Ibymd, Teymd, Bscode)
        End If
    End Sub

    ''' <summary>
    ''' The ward and room move buttons make the same SendNodes call. Which nodes it visits is
    ''' decided inside _tvManagement.
    ''' </summary>
    Private Sub btn_BsMoveDong_Click(sender As Object, e As EventArgs) Handles btn병동전체이동.Click
        _tvManagement.SendNodes(Sub(cells As DevComponents.AdvTree.CellCollection) AddChartsFromNodes(cells))
    End Sub

    Private Sub btn_BsMoveSil_Click(sender As Object, e As EventArgs) Handles btn병실전체이동.Click
        _tvManagement.SendNodes(Sub(cells As DevComponents.AdvTree.CellCollection) AddChartsFromNodes(cells))
    End Sub

    Private Sub btn_AllDelet_Click(sender As Object, e As EventArgs) Handles btn_AllDelet.Click
        With spr_BatchIbWon.Sheets(0)
            ' Setting RowCount to 0 empties the batch list. ChartAdd then starts again at row 0.
            .RowCount = 0
        End With
    End Sub

    ''' <summary>
    ''' Removes only the active row. The RowCount test prevents removing from an empty sheet.
    ''' </summary>
    Private Sub btn_SelectDelet_Click(sender As Object, e As EventArgs) Handles btn_SelectDelet.Click
        If spr_BatchIbWon.Sheets(0).RowCount = 0 Then Exit Sub
        Dim row As Integer = spr_BatchIbWon.Sheets(0).ActiveRowIndex
        spr_BatchIbWon.Sheets(0).RemoveRows(row, 1)
    End Sub

    Private Sub com_bydong_SelectedValueChanged(sender As Object, e As EventArgs) Handles com_bydong.SelectedValueChanged
        If FormLoad = True Then ListLoadOnTab()
    End Sub

    ''' <summary>
    ''' The Delete key does the same as the selected-delete button.
    ''' </summary>
    Private Sub spr_BatchIbWon_KeyDown(sender As Object, e As KeyEventArgs) Handles spr_BatchIbWon.KeyDown
        If e.KeyCode = Keys.Delete Then
            With spr_BatchIbWon.Sheets(0)
                If .RowCount = 0 Then Exit Sub
                .RemoveRows(.ActiveRowIndex, 1)
            End With

        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        BatchOrderSave()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        mCancel()
    End Sub

    ''' <summary>
    ''' Closes and disposes any frmBatchBase_New already open before showing a new one, so one
    ''' instance is open at a time. It also passes on the current user record.
    ''' </summary>
    Private Sub btnBase_Click(sender As Object, e As EventArgs) Handles btnBase.Click
        Dim openForm As Form = Application.OpenForms("frmBatchBase_New")
        If (Not openForm Is Nothing) Then
            openForm.Close()
            openForm.Dispose()
        End If
        Dim OBJ As New frmBatchBase_New()
        OBJ.mUsrR = mUsrR
        OBJ.Show()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Works on the active sheet and writes bool into column "C". With a block selection, every row
    ''' selected in the active column changes. Otherwise only the active row changes. An empty sheet
    ''' or a missing active row changes nothing.
    ''' </summary>
    Private Sub ChkSelect(ByVal spr As FpSpread, ByVal bool As Boolean)
        With spr.ActiveSheet

            If .RowCount = 0 OrElse .ActiveRowIndex < 0 Then Exit Sub
            Dim isBlockSelection As Boolean = modComSpread.IsBlockedSpread(spr, spr.ActiveSheetIndex)
            If isBlockSelection = True Then

                For I As Integer = 0 To .RowCount - 1
                    If .IsSelected(I, .ActiveColumnIndex) = True Then _
                .Cells(I, .Columns("C").Index).Value = bool
                Next
            Else

                .Cells(.ActiveRowIndex, .Columns("C").Index).Value = bool
            End If

        End With
    End Sub

    Private Sub 선택체크_Click(sender As Object, e As EventArgs) Handles 선택체크.Click
        ChkSelect(spr_IbwonList, True)
    End Sub

    Private Sub 선택체크취소_Click(sender As Object, e As EventArgs) Handles 선택체크취소.Click
        ChkSelect(spr_IbwonList, False)
    End Sub

    Public Sub Read_Mc(var As CallVariableModel) Implements IPublicMain.Read_Mc

    End Sub

    Public Sub Read_Code(var As CallVariableModel) Implements IPublicMain.Read_Code

    End Sub

    Public Sub Read_McSk(var As CallVariableModel) Implements IPublicMain.Read_McSk

    End Sub

    ''' <summary>
    ''' Passes the call to whichever prescription panel matches the current XtraTabControls page:
    ''' page 0 goes to frmPrescription, any other page to frmPrescriptionPRN. CbSpread, SprInputX
    ''' and LeaveRowX choose the same way.
    ''' </summary>
    Private Sub Read_YakCode(var As CallVariableModel) Implements IPublicMain.Read_YakCode
        If XtraTabControls.SelectedTabPageIndex = 0 Then
            frmPrescription.YakCodeRecord(var)
        Else
            frmPrescriptionPRN.YakCodeRecord(var)
        End If


    End Sub

    Public Sub SetSelectedTab_당일증상() Implements IPublicMain.SetSelectedTab_당일증상

    End Sub

    ReadOnly Property TxtJungsang As RichTextBox Implements IPublicMain.TxtJungsang
        Get
            Return _TxtJungsang
        End Get
    End Property

    ''' <summary>
    ''' Returns the doctor code currently selected in com_jinchal, the same value that filters the
    ''' patient lists.
    ''' </summary>
    ReadOnly Property JinchalX As String Implements IPublicMain.JinchalX
        Get
            Return CStr(com_jinchal.SelectedValue)
        End Get
    End Property

    ''' <summary>
    ''' Callers share the JR field through this property. A later ChartAdd replaces whatever value
    ''' was set here.
    ''' </summary>
    Property JrX As pelnodexCalculateStructure.clsCalculateStructure.jrRecord Implements IPublicMain.JrX
        Get
            Return JR
        End Get
        Set(value As pelnodexCalculateStructure.clsCalculateStructure.jrRecord)
            JR = value
        End Set
    End Property

    Property WjX As pelnodexCalculateStructure.clsCalculateStructure.wjtRecord Implements IPublicMain.WjX
        Get
            Return Wj
        End Get
        Set(value As pelnodexCalculateStructure.clsCalculateStructure.wjtRecord)
            Wj = value
        End Set
    End Property

    Property ScheduleX As Date Implements IPublicMain.ScheduleX
        Get
            Return Schedule
        End Get
        Set(value As Date)
            Schedule = value
        End Set
    End Property

    ''' <summary>
    ''' The spread returned depends on the page at the time of the call, so a caller holding it
    ''' across a page change keeps the old panel's grid.
    ''' </summary>
    ReadOnly Property CbSpread As FarPoint.Win.Spread.FpSpread Implements ComPublic.IPublicMain.CbSpread
        Get
            If XtraTabControls.SelectedTabPageIndex = 0 Then
                Return frmPrescription.sprCb
            Else
                Return frmPrescriptionPRN.sprCb

            End If
        End Get
    End Property

    ReadOnly Property SetSelected_Consult답변일시 As Object Implements IPublicMain.SetSelected_Consult답변일시
        Get
            Return Nothing
        End Get
    End Property

    Public Function SprInputX(ByVal dto As SprInputDto) As pelnodexCalculateStructure.clsCalculateStructure.wysRecord _
                            Implements IPublicMain.SprInputX
        If XtraTabControls.SelectedTabPageIndex = 0 Then
            Return frmPrescription.SprInput(dto)
        Else
            Return frmPrescriptionPRN.SprInput(dto)

        End If
    End Function

    Public Sub CbSkX(ByVal dto As CBSKDto) Implements IPublicMain.CbSkX
        frmSkCodes.CBSK(dto)
    End Sub

    ''' <summary>
    ''' tewonYakTrue is passed on ByRef, so whatever value the chosen panel sets reaches this
    ''' method's caller.
    ''' </summary>
    Public Sub LeaveRowX(jrR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord,
                         NotGaesan As Boolean,
                         ByRef tewonYakTrue As Boolean) Implements IPublicMain.LeaveRowX

        If XtraTabControls.SelectedTabPageIndex = 0 Then
            frmPrescription.LeaveRow(jrR, NotGaesan, tewonYakTrue)
        Else
            frmPrescriptionPRN.LeaveRow(jrR, NotGaesan, tewonYakTrue)
        End If


    End Sub

    ''' <summary>
    ''' A double-clicked search result is handed to frmSkCodes with its code and Korean name. The
    ''' other arguments are fixed values.
    ''' </summary>
    Private Sub USk_CellDoubleClick(sk As pelnodexControls.UserSkSearch.skStruct) Handles SkSearch.CellDoubleClick
        frmSkCodes.CBSK(sk.Code, -1, False, False, False, sk.KorMyung, "")
    End Sub
End Class
