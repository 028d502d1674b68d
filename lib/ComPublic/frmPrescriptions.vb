' The maker's order sheet (ComPublic.dll), embedded in order screens, written from how calbeLor uses it.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports pelnodexModCommon
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports ComPublic.Prescription.Models

Namespace ComPublic

    ''' <summary>
    ''' The order sheet sprCb of a visit, with two sheets: 진료내역 (the day's orders) and PRN (as-needed
    ''' orders with their start and end dates). SelectSheetName chooses the sheet this instance works on.
    ''' Columns are found by tag: 코드, 명칭, 일투 (daily dose), 횟수 (times a day), 총투 (days), 용법,
    ''' 참고, 항, 목, 단가, 금액, 퇴원약; PRN adds 일자 (start shown once per date), 종료일자, UserName and
    ''' 날짜 (the start as yyyyMMdd on every line).
    ''' </summary>
    Public Class frmPrescriptions
        Inherits UserControl

        Public Const SheetOrder As String = "진료내역"
        Public Const SheetPrn As String = "PRN"
        Private Const EmptyRows As Integer = 1000

        Public Public_Main As IPublicMain
        Public KBYS As kibonRecord
        Public WithEvents sprCb As New FpSpread With {.Dock = DockStyle.Fill}
        Private _jr As jrRecord
        Private _ymd As String = ""

        Public Sub New()
            sprCb.Sheets.Add(CodeSheets.NewSheet(SheetOrder, EmptyRows, "코드", "명칭", "일투", "횟수", "총투", "용법", "참고", "항", "목", "단가", "금액", "퇴원약"))
            sprCb.Sheets.Add(CodeSheets.NewSheet(SheetPrn, EmptyRows, "일자", "코드", "명칭", "일투", "횟수", "총투", "용법", "참고", "종료일자", "UserName", "날짜", "항", "목"))
            sprCb.Sheets(SheetOrder).Columns("퇴원약").CellType = New CheckBoxCellType
            sprCb.Sheets(SheetPrn).Columns("날짜").Visible = False
            Controls.Add(sprCb)
        End Sub

        ''' <summary>The sheet this instance works on (진료내역 unless set).</summary>
        Public Property SelectSheetName As String
            Get
                Return sprCb.ActiveSheet.SheetName
            End Get
            Set(value As String)
                Dim sheet = sprCb.Sheets(value)
                If sheet IsNot Nothing Then sprCb.ActiveSheetIndex = sprCb.Sheets.IndexOf(sheet)
            End Set
        End Property

        Private ReadOnly Property Sheet As SheetView
            Get
                Return sprCb.ActiveSheet
            End Get
        End Property

        Private Function Cell(row As Integer, tag As String) As Cell
            Return Sheet.Cells(row, Sheet.Columns(tag).Index)
        End Function

        ''' <summary>
        ''' Empties both sheets for the visit jr on ymd and, when the visit is saved (jr.Auto), shows its
        ''' order lines (jy of that month) on 진료내역: all of them, or those of doctor room jinchal and
        ''' of kind gu when given.
        ''' </summary>
        Public Sub mSearch(jr As jrRecord, kbys As kibonRecord, ymd As String, Optional jinchal As String = "", Optional gu As String = "")
            _jr = jr
            Me.KBYS = kbys
            _ymd = ymd & ""
            For Each empty As SheetView In sprCb.Sheets
                empty.RowCount = 0
                empty.RowCount = EmptyRows
            Next
            If jr.Auto = 0 OrElse Len(_ymd) < 6 Then Return
            Dim db As String = WSREC.JinryoDir & jr.Saup, table As String = "jy" & Strings.Left(_ymd, 6)
            If Not TableExists(db, table) Then Return
            Dim dt As DataTable = My_SELECT(myCon, "SELECT * FROM " & table & " WHERE jy_jrauto = @Auto AND jy_dc <> '1'" &
                                                   " AND (@Jinchal = '' OR jy_jinchal = @Jinchal) AND (@Gu = '' OR jy_gu = @Gu) ORDER BY jy_dup",
                                            db, New With {.Auto = jr.Auto, .Jinchal = jinchal & "", .Gu = gu & ""})
            Dim sh As SheetView = sprCb.Sheets(SheetOrder)
            If dt.Rows.Count > sh.RowCount Then sh.RowCount = dt.Rows.Count
            For i As Integer = 0 To dt.Rows.Count - 1
                Dim r = dt.Rows(i)
                sh.Cells(i, sh.Columns("코드").Index).Value = r("jy_yscode") & ""
                sh.Cells(i, sh.Columns("명칭").Index).Value = r("jy_myung") & ""
                sh.Cells(i, sh.Columns("일투").Index).Value = r("jy_ilto")
                sh.Cells(i, sh.Columns("횟수").Index).Value = r("jy_haesu")
                sh.Cells(i, sh.Columns("총투").Index).Value = r("jy_chongto")
                sh.Cells(i, sh.Columns("용법").Index).Value = r("jy_yongbup") & ""
                sh.Cells(i, sh.Columns("참고").Index).Value = r("jy_chamgo") & ""
                sh.Cells(i, sh.Columns("항").Index).Value = r("jy_hcode") & ""
                sh.Cells(i, sh.Columns("목").Index).Value = r("jy_mcode") & ""
                sh.Cells(i, sh.Columns("단가").Index).Value = r("jy_danga")
                sh.Cells(i, sh.Columns("금액").Index).Value = r("jy_kumak")
                sh.Cells(i, sh.Columns("퇴원약").Index).Value = (r("jy_tewonyak") & "" = "1")
            Next
        End Sub

        ''' <summary>Adds the picked code on the first empty row: one a day, once a day, for one day.</summary>
        Public Sub YakCodeRecord(var As CallVariableModel)
            SprInput(New SprInputDto With {.Code = var.code, .Myung = var.myung, .Chamgo = var.chamgo})
        End Sub

        ''' <summary>
        ''' Puts the line on dto.Row (or the first empty row) and completes it (LeaveRow); gives the
        ''' code's record. A code not in the code table is put as it is, without 항/목.
        ''' </summary>
        Public Function SprInput(dto As SprInputDto) As wysRecord
            Dim ys As wysRecord = CodeSheets.ReadYakCode(dto.Code)
            Dim row As Integer = dto.Row
            If row < 0 Then row = Sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            If row >= Sheet.RowCount Then Sheet.RowCount = row + 100
            Cell(row, "코드").Value = dto.Code
            Cell(row, "명칭").Value = If(dto.Myung <> "", dto.Myung, ys.Myung)
            Cell(row, "일투").Value = dto.Ilto
            Cell(row, "횟수").Value = dto.Haesu
            Cell(row, "총투").Value = dto.Chongto
            Cell(row, "용법").Value = dto.Yongbup
            Cell(row, "참고").Value = dto.Chamgo
            If Sheet.SheetName = SheetPrn Then
                Dim day As Date = If(Public_Main IsNot Nothing AndAlso Public_Main.ScheduleX <> Date.MinValue, Public_Main.ScheduleX, Now)
                Cell(row, "날짜").Value = Format(day, "yyyyMMdd")
                If row = 0 OrElse Cell(row - 1, "날짜").Text <> Format(day, "yyyyMMdd") Then Cell(row, "일자").Value = Format(day, "yyyy-MM-dd")
            End If
            Sheet.SetActiveCell(row, Sheet.Columns("일투").Index)
            Dim tewonYak As Boolean
            LeaveRow(_jr, False, tewonYak)
            Return ys
        End Function

        ''' <summary>The user's edit of a cell ended (the cell was left): the host completes the row through LeaveRowX.</summary>
        Private Sub sprCb_EditModeOff(sender As Object, e As EventArgs) Handles sprCb.EditModeOff
            If Public_Main Is Nothing Then Return
            Dim tewonYak As Boolean
            Public_Main.LeaveRowX(_jr, False, tewonYak)
        End Sub

        ''' <summary>
        ''' Completes the active row: the name, 항 and 목 of its code and, unless NotGaesan, its price
        ''' (단가 from the code table, 금액 = 단가 × 일투 × 총투). tewonYakTrue tells whether any line of
        ''' the sheet is discharge medication (퇴원약).
        ''' </summary>
        Public Sub LeaveRow(jr As jrRecord, NotGaesan As Boolean, ByRef tewonYakTrue As Boolean)
            Dim row As Integer = Sheet.ActiveRowIndex
            Dim code As String = Trim(Cell(row, "코드").Text)
            If code <> "" Then
                Dim ys As wysRecord = CodeSheets.ReadYakCode(code)
                If Trim(Cell(row, "명칭").Text) = "" Then Cell(row, "명칭").Value = ys.Myung
                If Sheet.Columns("항") IsNot Nothing AndAlso Trim(Cell(row, "항").Text) = "" Then Cell(row, "항").Value = ys.hCode
                If Sheet.Columns("목") IsNot Nothing AndAlso Trim(Cell(row, "목").Text) = "" Then Cell(row, "목").Value = ys.mCode
                If Not NotGaesan AndAlso Sheet.SheetName = SheetOrder Then
                    Dim danga As Double = Val(My_SELECT(myCon, "SELECT jk_bodanga FROM yj WHERE ys_code = @Code", WSREC.DBDir, New With {.Code = code}).
                                              Rows.Cast(Of DataRow)().Select(Function(r) r("jk_bodanga") & "").FirstOrDefault())
                    Cell(row, "단가").Value = danga
                    Cell(row, "금액").Value = danga * Val(Cell(row, "일투").Text) * Val(Cell(row, "총투").Text)
                End If
            End If
            tewonYakTrue = False
            If Sheet.Columns("퇴원약") IsNot Nothing Then
                For r As Integer = 0 To Sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                    If CBool(If(Cell(r, "퇴원약").Value, False)) Then tewonYakTrue = True
                Next
            End If
        End Sub

    End Class

End Namespace
