' More of the maker's FarPoint spread helpers (borders, sorting, selection, printing, Excel), written from how calbeLor calls them.
Imports FarPoint.Win.Spread

Namespace pelnodexModComSpread

    Partial Public Module modComSpread

        ''' <summary>
        ''' Draws side on the chosen edges (left, top, right, bottom) of every cell from (r1, c1) to
        ''' (r2, c2); a side of Nothing takes the border off those cells.
        ''' </summary>
        Public Sub BorderSet(sheet As SheetView, r1 As Integer, c1 As Integer, r2 As Integer, c2 As Integer, side As FarPoint.Win.ComplexBorderSide,
                             left As Boolean, top As Boolean, right As Boolean, bottom As Boolean)
            If r1 < 0 OrElse c1 < 0 Then Exit Sub
            Dim borderType As Type = GetType(FarPoint.Win.ComplexBorderSide).Assembly.GetType("FarPoint.Win.ComplexBorder")
            Dim cells As Object = sheet.Cells(r1, c1, r2, c2)
            If cells.GetType().GetProperty("Border") Is Nothing Then Exit Sub
            If side Is Nothing OrElse borderType Is Nothing Then
                cells.Border = Nothing
                Exit Sub
            End If
            Dim none As New FarPoint.Win.ComplexBorderSide(FarPoint.Win.ComplexBorderSideStyle.None, Color.Empty)
            cells.Border = Activator.CreateInstance(borderType, If(left, side, none), If(top, side, none), If(right, side, none), If(bottom, side, none))
        End Sub

        ''' <summary>True when more than one row of the active column is selected in sheet sheetIndex (a block, not a single cell).</summary>
        Public Function IsBlockedSpread(spr As FpSpread, sheetIndex As Integer) As Boolean
            Dim sheet As SheetView = spr.Sheets(sheetIndex)
            Dim col As Integer = Math.Max(sheet.ActiveColumnIndex, 0)
            Dim count As Integer = 0
            For r As Integer = 0 To sheet.RowCount - 1
                If sheet.IsSelected(r, col) Then count += 1
                If count > 1 Then Return True
            Next
            Return False
        End Function

        ''' <summary>A right click on a cell outside the selection makes that cell the active one, so a menu acts on the row clicked.</summary>
        Public Sub SetActiveCell_RClick(sender As Object, e As CellClickEventArgs)
            If e.Button <> MouseButtons.Right OrElse e.ColumnHeader OrElse e.RowHeader OrElse e.Row < 0 Then Exit Sub
            Dim sheet As SheetView = DirectCast(sender, FpSpread).ActiveSheet
            If Not sheet.IsSelected(e.Row, e.Column) Then sheet.SetActiveCell(e.Row, e.Column)
        End Sub

        Private ReadOnly _sortAscending As New Dictionary(Of String, Boolean)

        ''' <summary>A click on a column header sorts the active sheet by that column, ascending first and then turn about.</summary>
        Public Sub SpreadSort(spr As FpSpread, e As CellClickEventArgs)
            If Not e.ColumnHeader OrElse e.Column < 0 Then Exit Sub
            Dim key As String = spr.GetHashCode() & "|" & spr.ActiveSheetIndex & "|" & e.Column
            Dim ascending As Boolean = True
            If _sortAscending.ContainsKey(key) Then ascending = Not _sortAscending(key)
            _sortAscending(key) = ascending
            spr.ActiveSheet.SortRows(e.Column, ascending, True)
        End Sub

        ''' <summary>
        ''' Saves the active sheet of spr as an Excel file: the visible columns with their labels, then
        ''' each row up to the last with data. askFile lets the user choose the file (title as its name);
        ''' otherwise it goes to the documents folder. Says where it was saved.
        ''' </summary>
        Public Function SaveExcel(title As String, spr As FpSpread, Optional askFile As Boolean = True) As String
            Dim file As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), MakeFileName(title) & ".xlsx")
            If askFile Then
                Using dlg As New SaveFileDialog With {.Filter = "Excel (*.xlsx)|*.xlsx", .FileName = IO.Path.GetFileName(file), .OverwritePrompt = True}
                    If dlg.ShowDialog() <> DialogResult.OK Then Return ""
                    file = dlg.FileName
                End Using
            End If
            Dim sheet As SheetView = spr.ActiveSheet
            Dim cols = Enumerable.Range(0, sheet.ColumnCount).Where(Function(c) sheet.Columns(c).Visible).ToList()
            Dim labels = cols.Select(Function(c, i) If(sheet.Columns(c).Label & "" <> "", sheet.Columns(c).Label, "열" & (i + 1))).ToList()
            For i As Integer = 1 To labels.Count - 1
                If labels.Take(i).Contains(labels(i)) Then labels(i) &= "_" & (i + 1)
            Next
            Dim rows As New List(Of Dictionary(Of String, Object))
            For r As Integer = 0 To sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                Dim row As New Dictionary(Of String, Object)
                For i As Integer = 0 To cols.Count - 1
                    row(labels(i)) = sheet.Cells(r, cols(i)).Text
                Next
                rows.Add(row)
            Next
            If IO.File.Exists(file) Then IO.File.Delete(file)
            MiniExcelLibs.MiniExcel.SaveAs(file, rows)
            MessageBox.Show("엑셀 파일로 저장했습니다." & vbCrLf & file, title)
            Return file
        End Function

        ''' <summary>
        ''' Makes the first row whose cell in column col starts with text (the whole text when exact) the active row,
        ''' scrolled into view when moveTo; gives its index, -1 when no row matches.
        ''' </summary>
        Public Function SpreadSeek(spr As FpSpread, col As Integer, text As String, moveTo As Boolean, exact As Boolean) As Integer
            Dim sheet As SheetView = spr.ActiveSheet
            Dim key As String = UCase(Trim(text & ""))
            If key = "" Then Return -1
            For r As Integer = 0 To sheet.RowCount - 1
                Dim v As String = UCase(Trim(sheet.Cells(r, col).Text))
                If If(exact, v = key, v.StartsWith(key)) Then
                    sheet.SetActiveCell(r, col)
                    If moveTo Then spr.SetViewportTopRow(0, r)
                    Return r
                End If
            Next
            Return -1
        End Function

        Private Function MakeFileName(title As String) As String
            Dim name As String = title & ""
            For Each c In IO.Path.GetInvalidFileNameChars()
                name = name.Replace(c, "_"c)
            Next
            Return If(name = "", "Spread", name)
        End Function

    End Module

    ''' <summary>Print settings shared by the screens.</summary>
    Public Class clsSpread
        ''' <summary>Smart printing that shrinks the sheet from 100% down to 60% (10% steps) until it fits the page.</summary>
        Public Shared Sub SetSmartPrintRule(pi As PrintInfo)
            pi.UseSmartPrint = True
            pi.SmartPrintRules = New SmartPrintRulesCollection From {New ScaleRule(ResetOption.All, 1.0F, 0.6F, 0.1F)}
        End Sub
    End Class

    ''' <summary>A plain print of a sheet with a title and a header line.</summary>
    Public Class clsSpreadPrint
        ''' <summary>Header codes of the title font and of the header-line font.</summary>
        Public Shared ReadOnly Property TitleFont As String = "/fz""16""/fb1"
        Public Shared ReadOnly Property HeaderFont As String = "/fz""10""/fb0"

        ''' <summary>Prints sheet sheetIndex of spr with the title and header texts (FarPoint header codes) on top, landscape when asked, with the row and column headers as given.</summary>
        Public Shared Sub SpreadPrint(spr As FpSpread, sheetIndex As Integer, title As String, header As String, landscape As Boolean, rowHeader As PrintHeader, columnHeader As PrintHeader)
            Dim pi As New PrintInfo With {
                .Header = title & header,
                .Orientation = If(landscape, PrintOrientation.Landscape, PrintOrientation.Portrait),
                .ShowRowHeader = rowHeader, .ShowColumnHeader = columnHeader, .ShowShadows = False, .ShowGrid = True}
            clsSpread.SetSmartPrintRule(pi)
            spr.Sheets(sheetIndex).PrintInfo = pi
            spr.PrintSheet(sheetIndex)
        End Sub

        ''' <summary>
        ''' Prints sheet sheetIndex of spr: title centred and large, then left, center and right texts
        ''' on one line ("/p" in them is the page number), landscape when asked, with the row and column
        ''' headers as given, fitted by smart printing. There is no preview: preview prints as well.
        ''' </summary>
        Public Shared Sub SpreadEasyPrint(spr As FpSpread, sheetIndex As Integer, title As String, left As String, center As String, right As String,
                                          landscape As Boolean, rowHeader As PrintHeader, columnHeader As PrintHeader, preview As Boolean)
            SpreadPrint(spr, sheetIndex, "/c/fz""16""/fb1" & title, "/fb0/fz""10""/n/l" & left & "/c" & center & "/r" & right, landscape, rowHeader, columnHeader)
        End Sub
    End Class

End Namespace
