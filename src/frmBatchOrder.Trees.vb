' Drives the code-list side of the batch order form: tab changes pick which code list to load, and
' double-clicks on tree nodes send codes to the regular or PRN prescription sheet. Each node's
' comma-separated text becomes a CallVariableModel. On the PRN page, the "(지시오더)" code is written
' straight into the PRN sheet by PRNJisiOrder. That row gets an end date that Set_PrnEndDate works
' out from the baselist setting read by Prn_LastDaySetting. Most handlers return early while
' FormLoad is False, so loading the form does not trigger list loads or prompts. The file also
' holds a helper that checks or walks the nodes of an AdvTree, and the record structures for
' journal and claim rows.
Imports pelnodexModComSpread.modComSpread
Imports ComPublic.clsPublic
Imports ComPublic.clsRs
Imports pelnodexRefInterface
Imports ComPublic
Imports pelnodexModCommon.modCommon
Imports pelnodexModComRecord.modComRecord
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexControls

Partial Public Class frmBatchOrder
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements IPublicMain

#Region "Declare TreeView Managements"

    ''' <summary>
    ''' Wraps one AdvTree and remembers the node last clicked in it. This lets callers check,
    ''' uncheck or visit either the whole tree or only the subtree under that node.
    ''' </summary>
    Private Class TreeViewManagement

        Private WithEvents Tv As DevComponents.AdvTree.AdvTree
        ''' <summary>
        ''' Set only by the NodeClick handler, so it stays Nothing until the user clicks a node;
        ''' SendNodes and SelectNodes need a click to have happened first.
        ''' </summary>
        Private _selectedNode As DevComponents.AdvTree.Node
        ''' <summary>
        ''' Depth-first over every level, so a node's whole subtree ends with the same checked state
        ''' as the node itself.
        ''' </summary>
        Private Sub SelectInNodes(nodes As DevComponents.AdvTree.NodeCollection, checked As Boolean)
            For Each node As DevComponents.AdvTree.Node In nodes
                node.Checked = checked

                If node.Nodes.Count > 0 Then SelectInNodes(node.Nodes, checked)
            Next
        End Sub
        ''' <summary>
        ''' Runs the action on each node's cells before descending into its children, giving a
        ''' pre-order walk of the full subtree.
        ''' </summary>
        Private Sub SendInNodes(nodes As DevComponents.AdvTree.NodeCollection, cellsAction As Action(Of DevComponents.AdvTree.CellCollection))
            For Each node As DevComponents.AdvTree.Node In nodes
                cellsAction(node.Cells)

                If node.Nodes.Count > 0 Then SendInNodes(node.Nodes, cellsAction)
            Next
        End Sub
        Private Sub adt_BsList_NodeClick(sender As Object, e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles Tv.NodeClick
            _selectedNode = e.Node
        End Sub

        Sub New(tv As DevComponents.AdvTree.AdvTree)
            Me.Tv = tv
        End Sub

        ''' <summary>
        ''' The whole tree is expanded before the walk, so every node the action touches is also
        ''' shown to the user.
        ''' </summary>
        Public Sub SendAll(cellsAction As Action(Of DevComponents.AdvTree.CellCollection))
            Tv.ExpandAll()

            SendInNodes(Tv.Nodes, cellsAction)
        End Sub
        ''' <summary>
        ''' Only descendants of the clicked node are visited, not the clicked node itself.
        ''' </summary>
        Public Sub SendNodes(cellsAction As Action(Of DevComponents.AdvTree.CellCollection))
            _selectedNode.ExpandAll()

            SendInNodes(_selectedNode.Nodes, cellsAction)
        End Sub
        ''' <summary>
        ''' The tree is expanded only when checking; unchecking leaves the current expand state as
        ''' it is.
        ''' </summary>
        Public Sub SelectAll(checked As Boolean)
            If checked = True Then Tv.ExpandAll()

            SelectInNodes(Tv.Nodes, checked)
        End Sub
        ''' <summary>
        ''' The clicked node's own Checked state is not changed, only that of the nodes below it.
        ''' </summary>
        Public Sub SelectNodes(checked As Boolean)
            _selectedNode.ExpandAll()

            SelectInNodes(_selectedNode.Nodes, checked)
        End Sub

    End Class
#End Region

#Region "Declare Tree View Classes"
    Public Class MceYj
        Public Property Mce As pelnodexModels.Cs2002.Mce
        Public Property Yj As pelnodexModels.Cs2002.Yj
    End Class
#End Region

    ''' <summary>
    ''' The ys tab loads nothing here. The bundle tab loads a different list depending on which
    ''' XtraTabControls page is active. The SK tab loads by the DateInput day formatted as yyyyMMdd.
    ''' </summary>
    Private Sub TabCodeListLoad()
        Select Case tabCode.SelectedTab.Name
            Case tabiCode_ys.Name   '기본약코드
            Case tabiCode_bundle.Name '번들약
                If XtraTabControls.SelectedTabPageIndex = 0 Then
                    BatchCodeList(False)
                Else
                    BatchCodeList(True)
                End If
            Case tabiCode_sk.Name  'SK 오더
                SkSearch.ListLoad(DateInput.Value.ToString("yyyyMMdd"), HANBANG, 0)
        End Select
    End Sub
    Private Sub tabCode_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles tabCode.SelectedTabChanged
        If FormLoad = False Then Exit Sub
        TabCodeListLoad()
    End Sub

    Private Sub cmbCorona_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbCorona.SelectedIndexChanged
        If FormLoad = False Then Exit Sub
        Call ListLoadOnTab()
    End Sub

    ''' <summary>
    ''' Returns the distinct it_chart values whose ich rows match SpecialCode in ch_etc7 and are
    ''' active on the DateInput day. An empty SpecialCode returns an empty list without querying.
    ''' </summary>
    Private Function GetCoronaChartList() As List(Of String)
        Dim rtnVar As New List(Of String)

        If SpecialCode = "" Then
            Return rtnVar
        End If

        ' The same day string fills three placeholders: on or after it_ibymd, on or after
        ' ch_startymd, and not past ch_endymd, where an empty ch_endymd counts as open-ended.
        Dim vNow As String = DateInput.Value.ToString("yyyyMMdd")
        Dim SQL As String = String.Format(vbNewLine + "SELECT it_chart FROM it" & vbNewLine &
                                          "INNER JOIN ich" & vbNewLine &
                                          "ON it_auto = ch_itauto" & vbNewLine &
                                          "WHERE it_ibymd <= '{0}'" & vbNewLine &
                                          "AND ch_startymd <= '{1}'" & vbNewLine &
                                          "AND (ch_endymd = '' OR ch_endymd >= '{2}')" & vbNewLine &
                                          "AND ch_kwamok < '80'" & vbNewLine &
                                          "AND ch_jabo IN ('1', '2', '3')" & vbNewLine &
                                          "AND ch_etc7 = '{3}'" & vbNewLine &
                                          "GROUP BY it_chart ", vNow, vNow, vNow, MySql.Data.MySqlClient.MySqlHelper.EscapeString(SpecialCode))

        Dim dtReader As DataTable = modCommon.My_SELECT(modCommon.myCon, SQL, modCommon.WSREC.DBDir)

        If dtReader.Rows.Count > 0 Then
            ' Trim and the appended empty string turn a DBNull column into an empty string rather
            ' than failing.
            For Each dr In dtReader.Rows
                rtnVar.Add(Trim(dr("it_chart") & ""))
            Next
        End If

        dtReader.Dispose()

        Return rtnVar
    End Function

#Region "Xtra Tab Control Events"

    Private Sub tsmiConsult전체선택_Click(sender As Object, e As EventArgs) Handles tsmiConsult전체선택.Click
        Call RowCheck(Me.spr_ConsultList, True, True)
    End Sub

    Private Sub tsmiConsult전체취소_Click(sender As Object, e As EventArgs) Handles tsmiConsult전체취소.Click
        Call RowCheck(Me.spr_ConsultList, False, True)
    End Sub

    Private Sub tsmiConsult선택체크_Click(sender As Object, e As EventArgs) Handles tsmiConsult선택체크.Click
        Call ChkSelect(Me.spr_ConsultList, True)
    End Sub

    Private Sub tsmiConsult선택취소_Click(sender As Object, e As EventArgs) Handles tsmiConsult선택취소.Click
        Call ChkSelect(Me.spr_ConsultList, False)
    End Sub

    ''' <summary>
    ''' Handles both move menu items; the sender's Name tells them apart. The all-rows item moves
    ''' every row, and the other moves only rows whose column 0 is checked.
    ''' </summary>
    Private Sub tsmiConsult전체이동_Click(sender As Object, e As EventArgs) Handles tsmiConsult전체이동.Click,
                                                                                     tsmiConsult선택이동.Click
        Dim lSht As FarPoint.Win.Spread.SheetView = spr_ConsultList.Sheets(0)
        Dim allCon As Boolean = sender.Name = tsmiConsult전체이동.Name

        For i As Integer = 0 To lSht.RowCount - 1
            ' A row whose check cell holds Nothing compares as False here and is skipped unless
            ' all rows are moved.
            If allCon OrElse lSht.Cells(i, 0).Value <> False Then
                Call AddPatientFromSprConsult(i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Page 0 shows both the bundle and SK tabs, any other page hides the SK tab, and the code tabs
    ''' are reset to the first tab either way.
    ''' </summary>
    Private Sub XtraTabControls_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles XtraTabControls.SelectedPageChanged
        If FormLoad = False Then Exit Sub

        If XtraTabControls.SelectedTabPageIndex = 0 Then
            tabiCode_bundle.Visible = True
            tabiCode_sk.Visible = True
        Else
            tabiCode_bundle.Visible = True
            tabiCode_sk.Visible = False
        End If
        tabCode.SelectedTabIndex = 0

        ' The prompt is shown only when the batch list already has rows; an empty list just
        ' switches pages.
        If spr_BatchIbWon.ActiveSheet.RowCount <= 0 Then
            Exit Sub
        End If
        ' Any answer other than No clears the prescription and PRN sheets back to 1000 empty rows,
        ' resets SCHONGTO and cancels the SK codes form; No calls mCancel on this form instead.
        If modCommon.Msg("명단이 초기화 됩니다. 명단을 유지하시겠습니까? (유지 : Yes / 초기화 : No)", MessageBoxButtons.YesNo, 1, "") <> DialogResult.No Then
            SCHONGTO = 0
            frmPrescription.sprCb.Sheets("진료내역").RowCount = 0 : frmPrescription.sprCb.Sheets("진료내역").RowCount = 1000
            frmPrescriptionPRN.sprCb.Sheets("PRN").RowCount = 0 : frmPrescriptionPRN.sprCb.Sheets("PRN").RowCount = 1000
            frmSkCodes.mCancel()
            Exit Sub
        Else
            mCancel()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' A node whose Tag starts with "2" is a single item. Any other node is treated as a folder,
    ''' and each of its direct children is added as an item. Node text is comma-separated, with
    ''' code and name at fields 1 and 2, and on PRN items the reference at field 5.
    ''' </summary>
    Private Sub adt_BatchCodeList_NodeDoubleClick(sender As Object, e As DevComponents.AdvTree.TreeNodeMouseEventArgs) Handles adt_BatchCodeList.NodeDoubleClick
        ' Leaf items need at least three comma-separated fields, because fields 1 and 2 are read
        ' without a length check.
        Dim myNode As DevComponents.AdvTree.Node = e.Node

        ' The tag's first character is compared with 2 as a number, so a tag starting with "2"
        ' takes the single-item path.
        If Strings.Left(myNode.Tag, 1) <> 2 Then GoTo SubDirectory

        Dim ss As String() = myNode.ToString.Split(",")

        Dim VariableFromMedic As New CallVariableModel With {
            .code = ss(1).Trim,
            .myung = ss(2).Trim,
            .chamgo = If(ss.Length > 5, ss(5).Trim, "")
        }

        ' Page 0 sends to the regular prescription form. Other pages send to the PRN form, except
        ' the "(지시오더)" code, which is written directly as a PRN row.
        If XtraTabControls.SelectedTabPageIndex = 0 Then
            Call frmPrescription.YakCodeRecord(VariableFromMedic)
        Else
            If VariableFromMedic.code = "(지시오더)" Then
                Call PRNJisiOrder(VariableFromMedic.myung)
                Exit Sub
            End If
            Call frmPrescriptionPRN.YakCodeRecord(VariableFromMedic)
        End If
        Exit Sub

' Only direct children of the folder are added, and a folder with no children adds nothing.
SubDirectory: '폴더가 선택된 경우
        Dim myNode2 As DevComponents.AdvTree.Node = e.Node

        If myNode2.Nodes.Count > 0 Then
            For Each subNode As DevComponents.AdvTree.Node In myNode2.Nodes
                Dim ss2 As String() = subNode.ToString.Split(",")

                Dim VariableFromMedic2 As New CallVariableModel With {
            .code = ss2(1).Trim,
            .myung = ss2(2).Trim,
            .chamgo = If(ss2.Length > 5, ss2(5).Trim, "")
        }

                If XtraTabControls.SelectedTabPageIndex = 0 Then
                    Call frmPrescription.YakCodeRecord(VariableFromMedic2)
                ElseIf VariableFromMedic2.code = "(지시오더)" Then
                    Call PRNJisiOrder(VariableFromMedic2.myung)
                Else
                    Call frmPrescriptionPRN.YakCodeRecord(VariableFromMedic2)
                End If
            Next
        End If
    End Sub

#Region "PRN Definition"
    ''' <summary>
    ''' Writes one PRN row holding only a name, with an empty code, at the first row after the last
    ''' row holding data. It shares the 일자 display column with the rows above and below so that a
    ''' date shows only where it changes.
    ''' </summary>
    Private Sub PRNJisiOrder(ByVal Myung As String)
        Dim lJSht As FarPoint.Win.Spread.SheetView
        Dim lJRow As Integer : Dim PreDate As String : Dim AftDate As String
        Dim EndDate As Date

        ' Starts from the Schedule day; the end date is worked out from this value before any
        ' neighbouring row can replace Ymd.
        Dim Ymd As String = Format(Schedule, "yyyyMMdd")
        EndDate = Set_PrnEndDate(Ymd)

        lJSht = frmPrescriptionPRN.sprCb.Sheets("PRN")
        lJRow = lJSht.GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
        ' Grows the sheet by 100 rows whenever the row below the new one would fall outside it,
        ' since that row is read and cleared further down.
        If lJRow + 1 >= lJSht.RowCount Then
            lJSht.RowCount += 100
        End If

        ' With no row above, the new row takes the next row's date if that row has one. The date
        ' is shown on the new row and cleared from the next one.
        If lJRow = 0 Then
            AftDate = Trim(Replace(CellX(lJSht, lJRow + 1, "날짜").Text, "-", ""))
            If Trim(AftDate) <> "" Then Ymd = AftDate
            CellX(lJSht, lJRow, "일자").Value = Format(Val(Ymd), "0000-00-00")
            CellX(lJSht, lJRow + 1, "일자").Value = Nothing
        Else
            ' Dashes are stripped so that neighbouring dates compare as plain yyyyMMdd strings; a
            ' blank row above is treated as having the Schedule day.
            PreDate = Trim(Replace(CellX(lJSht, lJRow - 1, "날짜").Text, "-", ""))
            AftDate = Trim(Replace(CellX(lJSht, lJRow + 1, "날짜").Text, "-", ""))
            If Trim(PreDate) = "" Then
                PreDate = Ymd
            End If
            ' When the rows above and below share a date, the new row takes that date and the row
            ' below loses its shown date, since the date no longer changes there.
            If Trim(PreDate) = Trim(AftDate) Then
                CellX(lJSht, lJRow + 1, "일자").Value = Nothing
                Ymd = AftDate
            ElseIf Trim(AftDate) = "" Then
                If Trim(Ymd) <> Trim(PreDate) Then
                    CellX(lJSht, lJRow, "일자").Value = Format(Val(Ymd), "0000-00-00")
                End If
            Else
                ' Otherwise the new row shows the Schedule day, the row below loses its shown
                ' date, and the row's stored 날짜 takes the row below's date.
                CellX(lJSht, lJRow, "일자").Value = Format(Val(Ymd), "0000-00-00")
                CellX(lJSht, lJRow + 1, "일자").Value = Nothing
                Ymd = AftDate
            End If
        End If

        CellX(lJSht, lJRow, "코드").Value = ""
        CellX(lJSht, lJRow, "명칭").Value = Myung

        CellX(lJSht, lJRow, "종료일자").Value = EndDate.ToShortDateString
        CellX(lJSht, lJRow, "UserName").Value = mUsrR.ID

        CellX(lJSht, lJRow, "날짜").Value = Ymd

        lJSht = Nothing
    End Sub
    ''' <summary>
    ''' An Ymd that is not a valid date falls back to today; for example "abc" gives Val 0,
    ''' "0000-00-00" fails IsDate, and Now is used.
    ''' </summary>
    Private Function Set_PrnEndDate(ByVal Ymd As String) As Date
        Dim rtnVar As Date
        Dim tempYmd As Date

        If IsDate(Format(Val(Ymd), "0000-00-00")) = True Then
            tempYmd = Format(Val(Ymd), "0000-00-00")
        Else
            tempYmd = Now()
        End If

        ' With the baselist switch on, the end date is the last day of the start month, built from
        ' "yyyy-MM-" plus DaysInMonth; a 30-day month gives day 30. Otherwise ConstPrn days are
        ' added to the start day.
        If Prn_LastDaySetting() = True Then
            rtnVar = Format(tempYmd, "yyyy-MM-") & DateTime.DaysInMonth(tempYmd.Year, tempYmd.Month)
        Else
            rtnVar = tempYmd.AddDays(ConstPrn)
        End If
        Return rtnVar
    End Function

    '=================================================================================================================================================
    '2022.08.02 PRN 처방 종료일자 절대 그만 주입하도록 수정
    Private Function Prn_LastDaySetting() As Boolean
        ' True when at least one baselist row has bl_gubun 'PRN' and bl_code '1'; no such row
        ' means False.
        Dim rtnVar As Boolean = False
        Dim SQL As String : Dim dtRd As DataTable
        SQL = " SELECT 1 FROM baselist " '그만주입 ON/OFF 설정 여부 확인
        SQL = SQL & " WHERE bl_gubun = 'PRN' "
        SQL = SQL & " AND bl_code = '1' "
        dtRd = My_SELECT(myCon, SQL, modCommon.WSREC.DBDir)
        If dtRd.Rows.Count > 0 Then
            rtnVar = True
        End If
        dtRd.Dispose()
        Return rtnVar
    End Function
#End Region

#Region "Arrow Definition"

    Public Sub Read_History(ByVal ddR As pelnodexCalculateStructure.clsCalculateStructure.ddRecord, Optional ByRef Allcancel As Boolean = False, Optional ByVal dd As Boolean = False, Optional ByRef AllYes As Boolean = False)

    End Sub

#End Region

#Region "journal Definition"
    ''' <summary>
    ''' Holds one journal record, with its claim lines kept in the chR array.
    ''' </summary>
    Public Structure gdRecord
        Public Auto As Double
        Public jrAuto As Double '주진단 Key
        Public Saup As String
        Public Weibgu As String
        Public Chart As String
        Public Yuhyung As String
        Public Jinchal As String
        Public Ymd As String
        Public Time As String
        Public Gubun As String      '직원,교직원,공상 등...
        Public SebuGubun As String  '환자 세부구분
        Public Chk As String        '진료완료
        Public JupYmd As String '접수일자
        Public JupTime As String '접수시간
        Public JupChk As String  '접수완료   
        Public Cymd As String   '전과일자
        Public CTime As String  '전과시간
        Public Suname As String '이름
        Public Jumin As String   '주민번호
        Public BithDay As String  '생년월일
        Public Sex As String       '성별
        Public Nai As String      '나이
        Public bsCode As String      '북스코드
        Public ErChk As String      '응급
        Public SpChk As String      '특진
        Public SnChk As String      '선택
        Public teChk As String      '경구항암
        Public okChk As String '수납완료
        Public Chamgo As String
        Public JinryoChk As String
        Public userName As String '등록자명
        Public JUsername As String  '접수자명
        Public CUsername As String  '수납자명
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
        Public Dc As String '진료과
        Public Progress As String
        Public ProgressRtf As String
        Public inDate As String
        Public acDate As String
        Public opDate As String
        Public acUser As String
        Public opUser As String
        Public acSign As Long
        Public opSign As Long
        Public acCert As String
        Public opCert As String

        Public ETC6 As String
        Public Etc7 As String

        Public Etc8 As String
        Public Etc9 As String
        Public Etc10 As String '예약

        ''' <summary>
        ''' The array starts as Nothing in a new gdRecord and must be sized with ReDim before use.
        ''' </summary>
        Public chR() As ChartClaimRecord

    End Structure

    ''' <summary>
    ''' Holds one claim line, linked to its parent records through gdAuto and jrAuto.
    ''' </summary>
    Public Structure ChartClaimRecord
        Public Auto As Double
        Public gdAuto As Double
        Public jrAuto As Double
        Public jyAuto As Double
        Public Saup As String
        Public Weibgu As String
        Public Chart As String
        Public Yuhyung As String
        Public Jinchal As String
        Public Ymd As String
        Public Gubun As String      '직원,교직원,공상 등...
        Public SebuGubun As String  '환자 세부구분
        Public JupYmd As String
        Public Dup1 As Integer
        Public Dup As Integer
        Public ysCode As String    'ㅇ수명 코드
        Public Chk As String    '체크 표시
        Public Myung As String    '수명
        Public Ilto As Double   '일수
        Public Chongto As Integer    '총수
        Public Haesu As Integer
        Public Gumymd As String    '검체일시
        Public subCode As String    '서브 약품 코드
        Public subMyung As String    '서브 약품
        Public Sutakchk As String    '외래투약 체크
        Public Jungsang As String    '검사실 명칭
        Public Values As String
        Public mCodeGubun As String    '의사처방에서만 ..잠시사용
        Public SaveChk As String
        Public Yongbup As String    '의사처방에서만 ..잠시사용
        Public Chamgo As String    '의사처방에서만 ..잠시사용
        Public userName As String
        Public Dc As String
        Public orderDay As String
        Public orderChongto As Long
        Public oIlto As Double
        Public oHaesu As Integer
        Public oChongto As Integer
        Public oYongbup As String
        Public oSutak As String
        Public Progress As String
        Public ProgressRtf As String
        Public inDate As String
        Public acDate As String
        Public opDate As String
        Public acUser As String
        Public opUser As String
        Public acSign As Long
        Public opSign As Long
        Public acCert As String
        Public opCert As String
        Public Etc1 As String
        Public Etc2 As String
        Public Etc3 As String
        Public Etc4 As String
        Public Etc5 As String
        Public ETC6 As String
        Public Etc7 As String
        Public Etc8 As String
        Public Etc9 As String
        Public Etc10 As String
        '.json 전송시 사용................................................
        Public orderNumber As String
        Public durNumber As String
        Public psyMedi As String
        Public Hcode As String
        '.................................................................
    End Structure

#End Region
End Class
