' Batch prescription entry for several inpatients at once. The constructor resets the shared form
' state and creates the embedded code, prescription, PRN and sk child forms. Environment_Setting
' picks the database and table names, fills the date and combos, and docks those child forms into
' panels. The Load handler locks the ward or doctor combo by user department, reloads the lists
' and fills the batch code tree. Patients reach ChartAdd either from the inpatient spread
' (double-click or checked rows, via RowAdd) or from the consult spread, which ConsultList fills
' and AddPatientFromSprConsult reads back through cell tags.
Imports ComPublic.clsRecord
Imports pelnodexModCommon.clsIt
Imports pelnodexModels.Cs2002
Imports ComPublic
Imports pelnodexCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModComSpread

Partial Public Class frmBatchOrder
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Every field is reset before InitializeComponent. The child forms are created here so that
    ''' Environment_Setting and the Load handler only configure them. The PRN prescription form is
    ''' bound to the "PRN" sheet, which mCancel later clears by that name.
    ''' </summary>
    Public Sub New()
        PGNAME = "처방일괄입력"
        HANBANG = False
        Wj = New clsCalculateStructure.wjtRecord
        It = New clsCalculateStructure.ittRecord
        KBYS = New clsCalculateStructure.kibonRecord
        JINSU = True
        YscodeName = New Object
        Schedule = Nothing
        YakCodeString = ""
        EMRJINSU = 0
        Weibgu = ""
        frmYscode = New ComPublic.frmYscodes()
        frmPrescription = New ComPublic.frmPrescriptions()
        frmSkCodes = New ComPublic.frmSkCodes() With {.Dock = DockStyle.Fill}
        frmPrescriptionPRN = New ComPublic.frmPrescriptions() With {.SelectSheetName = "PRN"}
        MAXJYSEQ = 0
        MAXJISEQ = 0
        SCHONGTO = 0
        SHAESU = 0
        SUJUNGJI = ""
        PJINCHAL = ""
        EMRSIGN = 0
        EMRSignAuto = ""
        EMRDocSignAuto = ""
        EMRSignFile = ""
        CalYmd = ""
        FormLoad = False

        InitializeComponent()

        ' This must come after InitializeComponent, because adt_BsList exists only once the
        ' designer code has run.
        _tvManagement = New TreeViewManagement(adt_BsList)

        CoronaComboSet()
    End Sub

    ''' <summary>
    ''' Each item pairs display text with a value array. The first empty item means no corona code,
    ''' and index 0 selects it by default.
    ''' </summary>
    Private Sub CoronaComboSet()
        csCombo.ItemsAdd(cmbCorona, "", New Object() {""})
        csCombo.ItemsAdd(cmbCorona, "Z002 코로나19본인부담지원대상", New Object() {"Z002"})
        csCombo.ItemsAdd(cmbCorona, "Z007 코로나19취합검사(본인부담지원대상자)", New Object() {"Z007"})
        cmbCorona.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Department "11" forces the ward combo to the user's Jinchal and locks it, and "06" does the
    ''' same for the doctor combo. Other users get the first ward, if any wards exist. FormLoad
    ''' becomes True only after the lists, the code form and the batch code tree are all set up.
    ''' </summary>
    Private Sub frmBatchOrder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Trim(mUsrR.Bu) = "11" Then
            com_bydong.SelectedValue = mUsrR.Jinchal
            com_bydong.Enabled = False
        ElseIf Trim(mUsrR.Bu) = "06" Then
            With com_jinchal
                .SelectedValue = mUsrR.Jinchal
                .Enabled = False
            End With
        ElseIf com_bydong.Items.Count > 0 Then
            com_bydong.SelectedIndex = 0
        End If

        SpreadSetCursor(Me)

        Me.DesktopLocation = New Point(0, 0)
        Me.Size = New Size(1200, 930)

        ' Schedule is taken from the date picker before the lists are reloaded.
        Schedule = DateInput.Value

        ListLoadOnTab()

        ' The code form searches outpatient-type codes (Weibgu "1") for the chosen date, and JR
        ' receives the same date and Weibgu.
        With frmYscode
            .mUsrR = mUsrR
            .Hanbang = HANBANG
            .Weibgu = "1"
            .Jinchal = ""
            .Ymd = Format(DateInput.Value, "yyyyMMdd")
            .PGName = PGNAME
            .Saup = Saup
            JR.Ymd = .Ymd
            JR.Weibgu = "1"
        End With

        frmYscode.Tab_Click()

        BatchCodeList(False)

        FormLoad = True
    End Sub

    ''' <summary>
    ''' A date change refreshes Schedule first, then reruns kibonRead, then reloads the lists.
    ''' Assigning DateInput in Environment_Setting also raises this handler whenever the value
    ''' actually changes.
    ''' </summary>
    Private Sub dt_sYmd_ValueChanged(sender As Object, e As EventArgs) Handles DateInput.ValueChanged
        Schedule = DateInput.Value
        kibonRead()
        ListLoadOnTab()
    End Sub

    Private Sub spr_IbwonList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_IbwonList.CellClick
        ' The context menu is detached first, so a left click or a header click never shows a
        ' stale menu. Only a right click on a data cell attaches pop_NameList again.
        ContextMenuBar1.SetContextMenuEx(spr_IbwonList, Nothing)

        If e.Button = MouseButtons.Left AndAlso e.ColumnHeader Then
            SpreadSort(spr_IbwonList, e)
        ElseIf e.Button = MouseButtons.Right Then
            If e.ColumnHeader Then
                With spr_IbwonList.ActiveSheet
                    ' A right click on a header sorts that column ascending, then opens the search
                    ' box labelled with the header text.
                    .SortRows(e.Column, True, False)
                    SprSearchShow(spr_IbwonList, spr_IbwonList.ActiveSheetIndex, e.Column, .ColumnHeader.Cells(0, e.Column).Text)
                End With
            Else
                ContextMenuBar1.SetContextMenuEx(spr_IbwonList, pop_NameList)
            End If
        End If
    End Sub

    Private Sub spr_ConsultList_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_ConsultList.CellClick
        If e.Button = MouseButtons.Left AndAlso e.ColumnHeader Then
            SpreadSort(spr_ConsultList, e)
        End If

        ' Unlike the inpatient list, this spread shows ctmsConsult directly at the cursor instead
        ' of going through ContextMenuBar1.
        If e.Button = MouseButtons.Right Then
            If e.ColumnHeader Then
                With spr_ConsultList.ActiveSheet
                    .SortRows(e.Column, True, False)
                    SprSearchShow(spr_ConsultList, spr_ConsultList.ActiveSheetIndex, e.Column, .ColumnHeader.Cells(0, e.Column).Text)
                End With
            Else
                ctmsConsult.Show(Cursor.Position)
            End If
        End If
    End Sub

    Private Sub adt_BsList_NodeClick(sender As Object, e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles adt_BsList.NodeClick
        ' The first tag character marks the node level: "1" enables only the ward-wide buttons and
        ' "2" enables only the room-wide buttons. A node with any other tag leaves the button
        ' states unchanged.
        If Mid(e.Node.Tag, 1, 1) = 1 Then
            btn병동전체선택.Enabled = True
            btn병동전체취소.Enabled = True
            btn병동전체이동.Enabled = True
            btn병실전체선택.Enabled = False
            btn병실전체취소.Enabled = False
            btn병실전체이동.Enabled = False
        ElseIf Mid(e.Node.Tag, 1, 1) = 2 Then
            btn병동전체선택.Enabled = False
            btn병동전체취소.Enabled = False
            btn병동전체이동.Enabled = False
            btn병실전체선택.Enabled = True
            btn병실전체취소.Enabled = True
            btn병실전체이동.Enabled = True
        End If
    End Sub

    Private Sub adt_BsList_MouseClick(sender As Object, e As MouseEventArgs) Handles adt_BsList.MouseClick
        If e.Button = MouseButtons.Right Then
            ContextMenuBar1.SetContextMenuEx(adt_BsList, pop_BscodeList)
        End If
    End Sub

    Private Sub spr_BatchIbWon_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_BatchIbWon.CellClick
        If e.Button = MouseButtons.Right Then
            ContextMenuBar1.SetContextMenuEx(spr_BatchIbWon, pop_ChkList)
        End If
    End Sub

    ''' <summary>
    ''' The active row is added, not e.Row. An empty sheet is ignored.
    ''' </summary>
    Private Sub spr_IbwonList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_IbwonList.CellDoubleClick
        With spr_IbwonList.Sheets(0)
            If .RowCount = 0 Then Exit Sub

            RowAdd(.ActiveRowIndex)
        End With
    End Sub

    Private Sub spr_ConsultList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles spr_ConsultList.CellDoubleClick
        If spr_ConsultList.ActiveSheet.RowCount = 0 Then Exit Sub

        AddPatientFromSprConsult(e.Row)
    End Sub

    ''' <summary>
    ''' This depends on ConsultList having stored a jrRecord in the column 0 tag and an ittRecord in
    ''' the column 1 tag of every row. Consult rows carry no discharge date, so Nothing is passed
    ''' for it, and the ward code passes through GetBsCodeStr.
    ''' </summary>
    Private Sub AddPatientFromSprConsult(row As Integer)
        Dim sheet As FarPoint.Win.Spread.SheetView = spr_ConsultList.ActiveSheet

        Dim jrR As clsCalculateStructure.jrRecord
        Dim ittR As clsCalculateStructure.ittRecord

        jrR = CType(sheet.Cells(row, 0).Tag, clsCalculateStructure.jrRecord)
        ittR = CType(sheet.Cells(row, 1).Tag, clsCalculateStructure.ittRecord)

        ChartAdd(jrR, Dtrim(ittR.Ibymd), Nothing, GetBsCodeStr(ittR.Bscode))
    End Sub

    Private Sub btn_PIMoveSel_Click(sender As Object, e As EventArgs) Handles btn_PIMoveSel.Click
        With spr_IbwonList.Sheets(0)
            ' Column 0 is the selection check box. Each checked row is passed to RowAdd in sheet
            ' order.
            For i As Integer = 0 To .RowCount - 1
                If .Cells(i, 0).Value = True Then
                    RowAdd(i)
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' Cells are found by column key, so renaming a column key breaks this method. The room value
    ''' is kept untrimmed. CInt needs numeric text in the age cell, and a blank cell raises a
    ''' conversion exception.
    ''' </summary>
    Private Sub RowAdd(Row As Integer)
        With spr_IbwonList.Sheets(0)
            Dim bsCode As String = .Cells(Row, .Columns("병실").Index).Value
            Dim ibYmd As String = Trim(.Cells(Row, .Columns("입원일자").Index).Value)
            Dim toYmd As String = Trim(.Cells(Row, .Columns("퇴원일자").Index).Value)

            Dim jrR As clsCalculateStructure.jrRecord
            jrR = New clsCalculateStructure.jrRecord

            jrR.Chart = Trim(.Cells(Row, .Columns("차트번호").Index).Value)
            jrR.Suname = Trim(.Cells(Row, .Columns("수진자명").Index).Value)
            jrR.Sex = Trim(.Cells(Row, .Columns("성").Index).Value)
            jrR.Age = CInt(Trim(.Cells(Row, .Columns("나이").Index).Value))
            jrR.Saup = Trim(.Cells(Row, .Columns("사").Index).Value)
            jrR.Jinchal = Trim(.Cells(Row, .Columns("Jinchal").Index).Value)
            jrR.Yuhyung = Trim(.Cells(Row, .Columns("Yuhyung").Index).Value)

            ChartAdd(jrR, ibYmd, toYmd, bsCode)
        End With
    End Sub

    Public Sub ConsultList()
        Dim Ssql As String

        With spr_ConsultList.Sheets(0)
            ' The list is cleared first, so every early exit below leaves it empty.
            .RowCount = 0

            Dim ds As New DataTable

            Dim arrCoronaChart As List(Of String) = GetCoronaChartList()


            ' When a special code is active but no matching corona charts exist, the list stays
            ' empty instead of showing every patient.
            If SpecialCode <> "" And arrCoronaChart.Count() = 0 Then
                Exit Sub
            End If

            Dim strDrCode As String
            Dim strBsCode As String
            Dim strScDrCode As String
            Dim strYmd As String


            strDrCode = com_bydong.SelectedValue


            ' A ward value below 1, such as an empty selection where Val gives 0, means no ward
            ' filter.
            If Val(strDrCode) < 1 Then
                strBsCode = ""
            Else
                strBsCode = stationSeek(strDrCode)
            End If

            ' A preset PJINCHAL takes priority over the doctor combo.
            strScDrCode = If(PJINCHAL = "", com_jinchal.SelectedValue, PJINCHAL)
            strYmd = DateInput.Value.ToString("yyyyMMdd")


            Ssql = ""
            Ssql &= vbLf & vbCrLf & "SELECT con_chart, con_suname, con_sex, con_nai, con_bscode, con_saup, con_tojinchal, con_toyuhyung, doctor_myung as tojinchal, con_ibymd"

            Ssql &= vbCrLf & "FROM consult"
            Ssql &= vbCrLf & "INNER JOIN doctor ON con_tojinchal = doctor_code "
            Ssql &= vbCrLf & "LEFT OUTER JOIN it ON con_chart  = it_chart AND con_ibymd = it_ibymd "
            Ssql &= vbCrLf & "LEFT OUTER JOIN ich ON it_auto = ch_itauto "


            ' The consult must have started by the chosen date and must not have ended before it.
            ' con_kwamok splits the query at '80': codes from '80' up when HANBANG is set, codes
            ' below '80' otherwise. Discontinued consults (con_dc '1') are excluded.
            Ssql = Ssql & vbLf & " WHERE con_ymd <= '" & strYmd & "' "
            Ssql = Ssql & vbLf & " AND ( con_endymd = '' OR con_endymd >= '" & strYmd & "') "
            Ssql = Ssql & vbLf & " AND con_kwamok " & If(HANBANG, ">=", "<") & " '80' "
            Ssql = Ssql & vbLf & " AND ((con_endymd = '' OR con_endymd = '99991231') OR con_endymd >= '" & strYmd & "' ) "
            Ssql = Ssql & vbLf & " AND con_dc <> '1' "

            ' The admission must be active on the chosen date. For it_gubun other than '2', an
            ' empty ch_endymd counts as still open. For '2', ch_endymd must be non-empty and not
            ' before the date, because an empty string never compares >= an eight-digit date.
            Ssql = Ssql & vbLf & "  AND (( it_gubun <> '2' AND it_ibymd <= '" & strYmd & "' AND ( ch_startymd <= '" & strYmd & "' AND ( ch_endymd = '' OR  ch_endymd >= '" & strYmd & "' )))"
            Ssql = Ssql & vbLf & "  OR ( it_gubun = '2' AND it_ibymd <= '" & strYmd & "' AND ch_startymd <= '" & strYmd & "' AND  ch_endymd >= '" & strYmd & "' ))"

            '입원자 조회
            If Trim(strBsCode) <> "" Then
                ' The first three characters of the consult room code must equal the ward code
                ' from stationSeek.
                Ssql = Ssql & " And Left(con_bscode, 3) = '" & strBsCode & "' "
            End If

            If Val(strScDrCode) > 0 Then
                Ssql = Ssql & vbLf & "  AND con_tojinchal = '" & strScDrCode & "' "
            End If

            If arrCoronaChart.Count > 0 Then
                ' The chart numbers are joined into one IN list. For example, charts 100 and 200
                ' give " AND con_chart IN ('100','200') ".
                Ssql &= String.Format(" AND con_chart IN ('{0}') ", Join(arrCoronaChart.ToArray(), "','"))
            End If

            ' Grouping leaves one row per chart, admission date and consult date.
            Ssql &= vbLf & " GROUP BY con_chart, con_ibymd, con_ymd "

            ds = My_SELECT(myCon, Ssql, WSREC.DBDir)

            If ds.Rows.Count > 0 Then
                .RowCount = ds.Rows.Count
                For i As Integer = 0 To ds.Rows.Count - 1
                    Dim dr As DataRow = ds.Rows(i)

                    Dim jrR As clsCalculateStructure.jrRecord
                    jrR = New clsCalculateStructure.jrRecord

                    ' Saup comes from the form, not from the query.
                    jrR.Saup = Saup
                    jrR.Chart = Trim(dr.Item("con_chart") & "")
                    jrR.Suname = Trim(dr.Item("con_suname") & "")
                    jrR.Sex = Trim(dr.Item("con_sex") & "")
                    jrR.Age = Val(dr.Item("con_nai") & "")
                    jrR.Jinchal = Trim(dr.Item("con_tojinchal") & "")
                    jrR.Yuhyung = Trim(dr.Item("con_toyuhyung") & "")

                    Dim ittR As clsCalculateStructure.ittRecord
                    ittR = New clsCalculateStructure.ittRecord
                    ittR.Ibymd = Trim(dr.Item("con_ibymd") & "")
                    ittR.Bscode = Trim(dr.Item("con_bscode") & "")

                    ' These tags are the records AddPatientFromSprConsult reads back when a row is
                    ' double-clicked.
                    .Cells(i, 0).Tag = jrR
                    .Cells(i, 1).Tag = ittR

                    CellX(spr_ConsultList.Sheets(0), i, "차트번호").Value = jrR.Chart
                    CellX(spr_ConsultList.Sheets(0), i, "유형").Value = CodeMyungSeek("유형", jrR.Yuhyung, False, "", False)
                    CellX(spr_ConsultList.Sheets(0), i, "수진자명").Value = jrR.Suname
                    CellX(spr_ConsultList.Sheets(0), i, "성").Value = jrR.Sex
                    CellX(spr_ConsultList.Sheets(0), i, "나이").Value = jrR.Age

                    If ittR.Bscode <> "" Then
                        ' The room code is shown with the mask 000/0000/00, splitting it into
                        ' groups of three, four and two characters.
                        CellX(spr_ConsultList.Sheets(0), i, "병실").Value = sFormat(ittR.Bscode, "000/0000/00")
                    End If

                    CellX(spr_ConsultList.Sheets(0), i, "진료실").Value = dr.Item("tojinchal")
                    CellX(spr_ConsultList.Sheets(0), i, "사").Value = Saup
                    CellX(spr_ConsultList.Sheets(0), i, "입원일자").Value = Dtrim(ittR.Ibymd)
                    CellX(spr_ConsultList.Sheets(0), i, "퇴원일자").Value = ""

                    CellX(spr_ConsultList.Sheets(0), i, "진찰").Value = jrR.Jinchal
                    CellX(spr_ConsultList.Sheets(0), i, "유형").Value = jrR.Yuhyung

                Next
            End If

            ds = Nothing
        End With
    End Sub

    '일괄입원 코드리스트
    Private Sub BatchCodeList(Optional PRN As Boolean = False)
        ' The PRN branch lists master codes from mc. The other branch lists the distinct batchcode
        ' groups. Each node tag is "1" plus the code, and "0" marks the placeholder shown when
        ' there is nothing to list.
        Dim ds As New DataTable
        Dim strQuery As String
        Dim today As String = DateTime.Now.ToString("yyyyMMdd")
        ' The doctor code is the first two characters of the combo text. An empty text falls back
        ' to "00".
        Dim selectedjc As String = Strings.Left(com_jinchal.Text, 2)

        Dim codeList As New List(Of String)()

        If selectedjc = "" Then selectedjc = "00"

        If PRN Then

            ' Only codes of group '97' that are not stopped are kept, meaning mc_jungji is empty
            ' or later than today.
            strQuery = $" SELECT mc_code, mc_myung  FROM mc
               WHERE mc_hmcode = '97'          
               AND (mc_jungji = '' OR mc_jungji > '{today}') "

            If selectedjc <> "" Then
                strQuery &= " AND mc_jinchal = @Jinchal "
            End If

            ' The doctor code is bound as the @Jinchal parameter instead of being concatenated
            ' into the SQL.
            Dim mList = DpQuery(Of Mc)(myCon, strQuery, New With {.Jinchal = selectedjc}, "cs2002")

            For Each item As Mc In mList
                ' Code and name are joined with ";" and split again below. A name that itself
                ' contains ";" shows only the text before that second semicolon.
                codeList.Add($"{item.Code};{item.Myung}")
            Next

            adt_BatchCodeList.BeginUpdate()

            If mList IsNot Nothing Then
                adt_BatchCodeList.Nodes.Clear()

                For idx As Integer = 0 To codeList.Count - 1
                    Dim itemName() As String = Split(codeList(idx), ";")

                    Dim code As String = itemName(0)
                    Dim myung As String = itemName(1)

                    Dim childNode As New DevComponents.AdvTree.Node()
                    childNode.Text = myung
                    childNode.Tag = "1" & code
                    adt_BatchCodeList.Nodes.Add(childNode)
                    childNode.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                Next
            Else
                Dim aChildNode As New DevComponents.AdvTree.Node()

                aChildNode.Text = "항목없음()"
                aChildNode.Tag = "0"

                adt_BatchCodeList.Nodes.Add(aChildNode)
            End If

            adt_BatchCodeList.EndUpdate()
        Else


            strQuery = ""
            strQuery &= vbLf & "SELECT DISTINCT bc_index "
            strQuery &= vbLf & "FROM batchcode "
            strQuery &= vbLf & "ORDER BY bc_index ASC, bc_yscode ASC "

            ds = My_SELECT(myCon, strQuery, WSREC.DBDir)

            adt_BatchCodeList.BeginUpdate()

            ' Only a non-empty result clears the tree. The placeholder branch adds its node
            ' without clearing, so it is appended to any nodes already present.
            If ds.Rows.Count > 0 Then
                adt_BatchCodeList.Nodes.Clear()

                For i As Integer = 0 To ds.Rows.Count - 1
                    Dim dr = ds.Rows(i)
                    Dim childNode As New DevComponents.AdvTree.Node()
                    ' Each group index is shown by its kt name, looked up with GubunNameSeek.
                    childNode.Text = GubunNameSeek(dr("bc_index"))
                    childNode.Tag = "1" & dr("bc_index")
                    adt_BatchCodeList.Nodes.Add(childNode)
                    childNode.ExpandVisibility = DevComponents.AdvTree.eNodeExpandVisibility.Visible
                Next
            Else
                Dim aChildNode As New DevComponents.AdvTree.Node()

                aChildNode.Text = "항목없음()"
                aChildNode.Tag = "0"

                adt_BatchCodeList.Nodes.Add(aChildNode)
            End If


            adt_BatchCodeList.EndUpdate()

            ds = Nothing
        End If

    End Sub

    ''' <summary>
    ''' The group index is looked up as kt code "61" plus the index, so index "3" reads kt_code
    ''' '613'. A missing row gives "미등록".
    ''' </summary>
    Private Function GubunNameSeek(ByVal tGubun As String) As String
        Dim Ssql As String
        Dim ds As New DataTable

        Ssql = ""

        Ssql &= vbLf & "SELECT kt_myung "
        Ssql &= vbLf & "FROM kt "

        Ssql = Ssql & vbLf & "WHERE kt_code = '61" & tGubun & "' "

        ds = My_SELECT(myCon, Ssql, WSREC.DBDir)

        If ds.Rows.Count = 0 Then
            GubunNameSeek = "미등록"
        Else
            GubunNameSeek = Trim(ds.Rows(0).Item("kt_myung") & "")
        End If

        ds = Nothing
    End Function


    ''' <summary>
    ''' Setting the row count to 0 discards existing entries before 1000 empty rows are recreated,
    ''' so both prescription sheets come back blank but still editable.
    ''' </summary>
    Public Sub mCancel()

        SCHONGTO = 0

        spr_BatchIbWon.Sheets(0).RowCount = 0

        frmPrescription.sprCb.Sheets("진료내역").RowCount = 0
        frmPrescription.sprCb.Sheets("진료내역").RowCount = 1000

        frmPrescriptionPRN.sprCb.Sheets("PRN").RowCount = 0
        frmPrescriptionPRN.sprCb.Sheets("PRN").RowCount = 1000

        frmSkCodes.mCancel()


    End Sub

    '처방 환경설정
    Public Sub Environment_Setting()
        ' HANBANG selects the database and the treatment item table. The other table names are the
        ' same in both modes.
        If HANBANG Then
            DBNAME = WSREC.MisDir
            JITEM = "hjinryo"
        Else
            DBNAME = WSREC.JinryoDir
            JITEM = "jinryo"
        End If

        JRTABLE = "jr"
        JYTABLE = "jy"
        JCTABLE = "jc"
        SYTABLE = "sy"
        KBTABLE = "kb"

        '날짜설정
        If CalYmd <> "" Then
            ' An eight-digit CalYmd is reshaped with the mask 0000-00-00 before being assigned.
            ' Without a CalYmd, the current date and time is used.
            DateInput.Value = Format(Val(CalYmd), "0000-00-00")
        Else
            DateInput.Text = DateTime.Now
        End If

        ' The doctor list is loaded for the current date, not for the date picker value.
        MCombox_Doctor(com_jinchal, Format(DateTime.Now, "yyyyMMdd"), False, HANBANG, True)

        If PJINCHAL <> "" Then
            com_jinchal.SelectedValue = PJINCHAL
        Else
            ' With no preset doctor, index -1 leaves the combo blank, so ConsultList applies no
            ' doctor filter.
            com_jinchal.SelectedIndex = -1
        End If

        MCombox_Bsbase(com_bydong)

        ' Department "11" users get their own ward preselected, and everyone else gets no ward
        ' selection.
        If Trim(mUsrR.Bu) = "11" Then
            com_bydong.SelectedValue = mUsrR.Jinchal
        Else
            com_bydong.SelectedIndex = -1
        End If

        ' A Form can be placed inside another control only after TopLevel is turned off. Border
        ' and docking make it fill pnlYs.
        frmYscode.TopLevel = False
        frmYscode.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        frmYscode.Dock = DockStyle.Fill
        frmYscode.Public_Main = Me
        frmYscode.Show()
        pnlYs.Controls.Add(frmYscode)

        ' The sk form shares this form's database and table names. Its table switches to hsk in
        ' HANBANG mode, and its docking was set in the constructor.
        frmSkCodes.Public_Main = Me
        frmSkCodes.DBNAME = DBNAME
        frmSkCodes.JITEM = JITEM
        frmSkCodes.JRTABLE = JRTABLE
        frmSkCodes.JSTABLE = "js"
        frmSkCodes.SKTABLE = If(HANBANG, "hsk", "sk")
        pnlCBSk.Controls.Add(frmSkCodes)

        frmPrescription.Dock = DockStyle.Fill
        frmPrescription.Public_Main = Me
        frmPrescription.KBYS = KBYS
        frmPrescription.Show()
        pnlCb.Controls.Add(frmPrescription)

        ' Both prescription forms are first loaded using JR with its current Ymd and the shared
        ' KBYS record.
        frmPrescription.mSearch(JR, KBYS, JR.Ymd, "", "")

        frmPrescriptionPRN.Dock = DockStyle.Fill
        frmPrescriptionPRN.Public_Main = Me
        frmPrescriptionPRN.KBYS = KBYS
        frmPrescriptionPRN.Show()
        pnlPRNspr.Controls.Add(frmPrescriptionPRN)

        frmPrescriptionPRN.mSearch(JR, KBYS, JR.Ymd, "", "")


        ' The first tab page is selected once every child form is in place.
        XtraTabControls.SelectedTabPageIndex = 0

    End Sub

End Class
