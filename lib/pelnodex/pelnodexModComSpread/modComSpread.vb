' The maker's shared helpers for FarPoint spreads, written from how calbeLor calls them.
Imports FarPoint.Win.Spread

Namespace pelnodexModComSpread

    Partial Public Module modComSpread

        ''' <summary>Gives every spread on the form (at any depth) the ordinary arrow cursor.</summary>
        Public Sub SpreadSetCursor(parent As Control)
            For Each c As Control In parent.Controls
                If TypeOf c Is FpSpread Then c.Cursor = Cursors.Default
                SpreadSetCursor(c)
            Next
        End Sub

        ''' <summary>The cell of row in the column found by tag (or label) columnTag.</summary>
        <Runtime.CompilerServices.Extension>
        Public Function CellX(sheet As SheetView, row As Integer, columnTag As String) As Cell
            Return sheet.Cells(row, sheet.Columns(columnTag).Index)
        End Function

        ''' <summary>The cell of row in column col.</summary>
        Public Function CellX(sheet As SheetView, row As Integer, col As Integer) As Cell
            Return sheet.Cells(row, col)
        End Function

        ''' <summary>
        ''' A click on the header of a check column: ticks every row when any is unticked,
        ''' otherwise unticks them all.
        ''' </summary>
        Public Sub CheckAll_SpreadHeader(spr As FpSpread, e As CellClickEventArgs)
            Dim sheet As SheetView = spr.ActiveSheet
            Dim allChecked As Boolean = True
            For r As Integer = 0 To sheet.RowCount - 1
                If Not CBool(If(sheet.Cells(r, e.Column).Value, False)) Then allChecked = False : Exit For
            Next
            For r As Integer = 0 To sheet.RowCount - 1
                sheet.Cells(r, e.Column).Value = Not allChecked
            Next
        End Sub

        ''' <summary>
        ''' Lays editor ctl over the header of column col of the active sheet (header row headerRow), as wide
        ''' as the column plus widthAdjust, and brings it to the front.
        ''' </summary>
        Public Sub SprHeader_Ctrl(spr As FpSpread, col As Integer, ctl As Control, Optional headerRow As Integer = 0, Optional widthAdjust As Integer = 0)
            Dim sheet As SheetView = spr.ActiveSheet
            Dim x As Integer = 0
            For c As Integer = 0 To col - 1
                If sheet.Columns(c).Visible Then x += CInt(sheet.Columns(c).Width)
            Next
            Dim y As Integer = 0
            For r As Integer = 0 To headerRow - 1
                y += CInt(sheet.ColumnHeader.Rows(r).Height)
            Next
            Dim at As Point = spr.PointToScreen(New Point(x + 1, y + 1))
            ctl.Location = If(ctl.Parent Is Nothing, at, ctl.Parent.PointToClient(at))
            ctl.Width = Math.Max(10, CInt(sheet.Columns(col).Width) + widthAdjust)
            ctl.BringToFront()
        End Sub

        ''' <summary>
        ''' Opens a small search box titled title over column col of sheet sheetIndex. Enter (or 찾기)
        ''' moves the active cell to the next row below the active one whose text contains what was typed,
        ''' going round to the top; Escape closes it.
        ''' </summary>
        Public Sub SprSearchShow(spr As FpSpread, sheetIndex As Integer, col As Integer, title As String)
            Dim frm As New Form With {.Text = title & " 찾기", .FormBorderStyle = FormBorderStyle.FixedToolWindow, .StartPosition = FormStartPosition.Manual,
                                      .Location = Cursor.Position, .ClientSize = New Size(220, 30), .ShowInTaskbar = False, .KeyPreview = True}
            Dim txt As New TextBox With {.Location = New Point(4, 4), .Width = 150}
            Dim btn As New Button With {.Text = "찾기", .Location = New Point(158, 3), .Size = New Size(58, 23)}
            frm.Controls.Add(txt)
            frm.Controls.Add(btn)
            frm.AcceptButton = btn
            AddHandler btn.Click, Sub() SpreadFindNext(spr.Sheets(sheetIndex), col, txt.Text)
            AddHandler frm.KeyDown, Sub(s, ke) If ke.KeyCode = Keys.Escape Then frm.Close()
            AddHandler frm.FormClosed, Sub() frm.Dispose()
            frm.Show(spr.FindForm())
        End Sub

        ''' <summary>Moves the active cell to the next row (after the active one, going round) whose text in col contains text; False when none does.</summary>
        Private Function SpreadFindNext(sheet As SheetView, col As Integer, text As String) As Boolean
            If text = "" OrElse sheet.RowCount = 0 Then Return False
            For i As Integer = 1 To sheet.RowCount
                Dim r As Integer = (Math.Max(sheet.ActiveRowIndex, -1) + i) Mod sheet.RowCount
                If (sheet.Cells(r, col).Text & "").Contains(text) Then
                    sheet.SetActiveCell(r, col)
                    Return True
                End If
            Next
            Return False
        End Function

    End Module

End Namespace
