' Stand-in for the FarPoint Spread print settings and printing: a printer is a device, so a sheet "prints" to a text file.
Imports System.IO
Imports System.Text

Namespace FarPoint.Win.Spread
    ' How a sheet is printed. Only Header, ShowRowHeader and PrintType change the written text; the rest is page layout.
    Public Class PrintInfo
        Public Property PrintType As PrintType
        Public Property Orientation As PrintOrientation
        Public Property ShowRowHeader As PrintHeader
        Public Property ShowColumnHeader As PrintHeader
        Public Property ShowGrid As Boolean = True
        Public Property ShowShadows As Boolean = True
        Public Property Header As String = ""
        Public Property Centering As Centering
        Public Property ZoomFactor As Single = 1
        Public Property Margin As New PrintMargin
        Public Property UseSmartPrint As Boolean
        Public Property SmartPrintRules As SmartPrintRulesCollection
        Public Property SmartPrintPagesTall As Integer = 1
        Public Property SmartPrintPagesWide As Integer = 1
        Public Property BestFitCols As Boolean
        Public Property BestFitRows As Boolean
        Public Property JobName As String = ""
        Public Property Printer As String = ""
        Public Property UseMax As Boolean = True
        Public Property NoPrinterSetting As NoPrinterPrintInfo
    End Class

    ' Page margins in hundredths of an inch.
    Public Class PrintMargin
        Public Property Left As Integer
        Public Property Right As Integer
        Public Property Top As Integer
        Public Property Bottom As Integer
    End Class

    ' Page size used when no printer is installed.
    Public Class NoPrinterPrintInfo
        Public Property Bounds As Rectangle
        Public Property HardMarginX As Single
        Public Property HardMarginY As Single
        Public Property SupportColor As Boolean
    End Class

    ' Rules smart printing tries in turn to fit the sheet on the pages.
    Public Class SmartPrintRulesCollection
        Inherits List(Of ScaleRule)
    End Class

    ' Shrinks the print from startFactor down to endFactor in steps of interval until it fits.
    Public Class ScaleRule
        Public Sub New(resetOption As ResetOption, startFactor As Single, endFactor As Single, interval As Single)
            Me.ResetOption = resetOption
            Me.StartFactor = startFactor
            Me.EndFactor = endFactor
            Me.Interval = interval
        End Sub

        Public ReadOnly Property ResetOption As ResetOption
        Public ReadOnly Property StartFactor As Single
        Public ReadOnly Property EndFactor As Single
        Public ReadOnly Property Interval As Single
    End Class

    ' Writes what a sheet would print: the page header, the column labels and the cell text of the used rows.
    Friend Module SheetPrinter
        Friend Function Write(sheet As SheetView, name As String) As String
            Dim info As PrintInfo = If(sheet.PrintInfo, New PrintInfo)
            Dim sb As New StringBuilder
            Dim header As String = HeaderText(info.Header)
            If header.Trim() <> "" Then sb.AppendLine(String.Join(vbCrLf, header.TrimEnd().Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) l.Trim())))
            Dim cols = Enumerable.Range(0, sheet.ColumnCount).Where(Function(c) sheet.Columns(c).Visible).ToList()
            Dim rowHeader As Boolean = info.ShowRowHeader = PrintHeader.Show OrElse (info.ShowRowHeader = PrintHeader.Custom AndAlso sheet.RowHeader.Visible)
            If sheet.ColumnHeader.Visible Then
                For hr As Integer = 0 To sheet.ColumnHeader.RowCount - 1
                    Dim r As Integer = hr
                    Dim line = cols.Select(Function(c) sheet.ColumnHeader.TextAt(r, c))
                    sb.AppendLine(If(rowHeader, vbTab, "") & String.Join(vbTab, line))
                Next
            End If
            For r As Integer = 0 To sheet.GetLastNonEmptyRow(NonEmptyItemFlag.Data)
                If Not sheet.Rows(r).Visible Then Continue For
                Dim row As Integer = r
                Dim line = cols.Select(Function(c) sheet.Cells.TextAt(row, c))
                sb.AppendLine(If(rowHeader, CStr(r + 1) & vbTab, "") & String.Join(vbTab, line))
            Next
            Dim folder As String = Path.Combine(Path.GetTempPath(), "calbeLor-print")
            Directory.CreateDirectory(folder)
            Dim file As String = Path.Combine(folder, If(name, "spread") & "-" & Date.Now.ToString("yyyyMMddHHmmssfff") & ".txt")
            IO.File.WriteAllText(file, sb.ToString(), Encoding.UTF8)
            Return file
        End Function

        ' Turns the header codes into text: /n new line, /l /c /r parts, /p page, /pc page count, // a slash; font codes are dropped.
        Friend Function HeaderText(codes As String) As String
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            codes = If(codes, "")
            While i < codes.Length
                Dim ch As Char = codes(i)
                If ch <> "/"c OrElse i + 1 >= codes.Length Then
                    sb.Append(ch) : i += 1 : Continue While
                End If
                Dim rest As String = codes.Substring(i + 1)
                If rest.StartsWith("/") Then
                    sb.Append("/"c) : i += 2
                ElseIf rest.StartsWith("pc") Then
                    sb.Append("1"c) : i += 3
                ElseIf rest.StartsWith("p") Then
                    sb.Append("1"c) : i += 2
                ElseIf rest.StartsWith("n") Then
                    sb.AppendLine() : i += 2
                ElseIf rest.StartsWith("l") OrElse rest.StartsWith("c") OrElse rest.StartsWith("r") Then
                    If sb.Length > 0 AndAlso Not sb.ToString().EndsWith(vbLf) Then sb.Append("    ")
                    i += 2
                ElseIf rest.StartsWith("fn") OrElse rest.StartsWith("fz") Then
                    ' A quoted argument follows.
                    Dim q1 As Integer = codes.IndexOf(""""c, i + 3)
                    Dim q2 As Integer = If(q1 < 0, -1, codes.IndexOf(""""c, q1 + 1))
                    i = If(q2 < 0, i + 3, q2 + 1)
                ElseIf rest.StartsWith("f") Then
                    ' /fb1, /fi0, /fu1, /fk0, /fs1, /f1: letters and digits of the code.
                    i += 2
                    If i < codes.Length AndAlso Char.IsLetter(codes(i)) Then i += 1
                    While i < codes.Length AndAlso Char.IsDigit(codes(i))
                        i += 1
                    End While
                Else
                    i += 2
                End If
            End While
            Return sb.ToString()
        End Function
    End Module
End Namespace
