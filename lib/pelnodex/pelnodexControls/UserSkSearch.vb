' The maker's diagnosis search list (a user control), written from how calbeLor uses it.
Imports FarPoint.Win.Spread
Imports pelnodexModCommon

Namespace pelnodexControls

    ''' <summary>
    ''' The diagnosis codes in use on a date (skcode, or hskcode for 한방), filtered by the text typed
    ''' above them (code or name). A double-click (or Enter) on a code raises CellDoubleClick with it.
    ''' </summary>
    Public Class UserSkSearch
        Inherits UserControl

        ''' <summary>A diagnosis code and its Korean name.</summary>
        Public Structure skStruct
            Dim Code As String
            Dim KorMyung As String
        End Structure

        Public Event CellDoubleClick(sk As skStruct)

        Private ReadOnly txtSearch As New TextBox With {.Dock = DockStyle.Top}
        Public WithEvents sprSk As New FpSpread With {.Dock = DockStyle.Fill}
        Private _codes As New DataTable

        Public Sub New()
            Dim sheet As New SheetView With {.SheetName = "상병"}
            sheet.ColumnCount = 2
            sheet.Columns(0).Tag = "코드" : sheet.Columns(0).Label = "코드"
            sheet.Columns(1).Tag = "명칭" : sheet.Columns(1).Label = "명칭"
            sheet.Columns(1).Width = 300
            sheet.RowCount = 0
            sprSk.Sheets.Add(sheet)
            Controls.Add(sprSk)
            Controls.Add(txtSearch)
            AddHandler txtSearch.TextChanged, Sub() ShowCodes()
        End Sub

        ''' <summary>Loads the codes in use on ymd (yyyyMMdd), at most top of them (0: all), and shows those matching the search text.</summary>
        Public Sub ListLoad(ymd As String, hanbang As Boolean, Optional top As Integer = 0)
            _codes = My_SELECT(myCon, "SELECT skc_code, skc_kormyung FROM " & If(hanbang, "hskcode", "skcode") &
                                      " WHERE skc_ymd <= @Ymd AND (skc_jungji = '' OR skc_jungji > @Ymd) ORDER BY skc_code" &
                                      If(top > 0, " LIMIT " & top, ""), WSREC.DBDir, New With {.Ymd = ymd & ""})
            ShowCodes()
        End Sub

        Private Sub ShowCodes()
            Dim search As String = Trim(txtSearch.Text)
            Dim rows = _codes.Rows.Cast(Of DataRow)().Where(Function(r) search = "" OrElse (r("skc_code") & "").StartsWith(search, StringComparison.OrdinalIgnoreCase) OrElse
                                                              (r("skc_kormyung") & "").Contains(search)).ToList()
            With sprSk.Sheets(0)
                .RowCount = 0
                .RowCount = rows.Count
                For i As Integer = 0 To rows.Count - 1
                    .Cells(i, 0).Value = rows(i)("skc_code") & ""
                    .Cells(i, 1).Value = rows(i)("skc_kormyung") & ""
                Next
            End With
        End Sub

        Private Sub sprSk_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprSk.CellDoubleClick
            If Not e.ColumnHeader Then Pick(e.Row)
        End Sub

        Private Sub sprSk_KeyDown(sender As Object, e As KeyEventArgs) Handles sprSk.KeyDown
            If e.KeyCode = Keys.Enter Then Pick(sprSk.Sheets(0).ActiveRowIndex)
        End Sub

        ''' <summary>Raises CellDoubleClick with the code of row.</summary>
        Public Sub Pick(row As Integer)
            Dim sheet As SheetView = sprSk.Sheets(0)
            If row < 0 OrElse row >= sheet.RowCount Then Return
            RaiseEvent CellDoubleClick(New skStruct With {.Code = sheet.Cells(row, 0).Text, .KorMyung = sheet.Cells(row, 1).Text})
        End Sub

    End Class

End Namespace
