' The maker's screen-layout store (ComPublic.dll), written from how calbeLor calls it.
Imports Microsoft.Win32
Imports FarPoint.Win.Spread

Namespace ComPublic

    ''' <summary>
    ''' Keeps a screen's layout in the user's registry under a key: the form's size and place and the
    ''' column widths of each spread's sheets.
    ''' </summary>
    Public Class clsRegLayoutData

        Private Const RegPath As String = "Software\pelnodex\Layout\"
        ''' <summary>The layout each key had before any saved one was put on, for ClearLayout.</summary>
        Private Shared ReadOnly _defaults As New Dictionary(Of String, Dictionary(Of String, String))

        Private Shared Function Capture(frm As Form) As Dictionary(Of String, String)
            Dim d As New Dictionary(Of String, String)
            d("Form") = String.Join(",", frm.Left, frm.Top, frm.Width, frm.Height)
            For Each spr In Spreads(frm)
                For s As Integer = 0 To spr.Sheets.Count - 1
                    Dim sheet As SheetView = spr.Sheets(s)
                    d(spr.Name & "." & s) = String.Join(",", Enumerable.Range(0, sheet.ColumnCount).Select(Function(c) CInt(sheet.Columns(c).Width)))
                Next
            Next
            Return d
        End Function

        Private Shared Sub Apply(frm As Form, d As Dictionary(Of String, String))
            Dim v As String = Nothing
            If d.TryGetValue("Form", v) Then
                Dim b = v.Split(","c).Select(Function(x) CInt(x)).ToArray()
                If b.Length = 4 AndAlso b(2) > 0 AndAlso b(3) > 0 Then frm.StartPosition = FormStartPosition.Manual : frm.Bounds = New Rectangle(b(0), b(1), b(2), b(3))
            End If
            For Each spr In Spreads(frm)
                For s As Integer = 0 To spr.Sheets.Count - 1
                    If Not d.TryGetValue(spr.Name & "." & s, v) OrElse v = "" Then Continue For
                    Dim widths = v.Split(","c)
                    Dim sheet As SheetView = spr.Sheets(s)
                    For c As Integer = 0 To Math.Min(widths.Length, sheet.ColumnCount) - 1
                        sheet.Columns(c).Width = CSng(widths(c))
                    Next
                Next
            Next
        End Sub

        Private Shared Iterator Function Spreads(parent As Control) As IEnumerable(Of FpSpread)
            For Each c As Control In parent.Controls
                If TypeOf c Is FpSpread Then Yield DirectCast(c, FpSpread)
                For Each inner In Spreads(c)
                    Yield inner
                Next
            Next
        End Function

        ''' <summary>Puts the layout saved under key on the form (nothing when none was saved).</summary>
        Public Shared Sub LoadLayout(frm As Form, key As String)
            If Not _defaults.ContainsKey(key) Then _defaults(key) = Capture(frm)
            Using reg = Registry.CurrentUser.OpenSubKey(RegPath & key)
                If reg Is Nothing Then Exit Sub
                Apply(frm, reg.GetValueNames().ToDictionary(Function(n) n, Function(n) CStr(reg.GetValue(n))))
            End Using
        End Sub

        ''' <summary>Saves the form's present layout under key.</summary>
        Public Shared Sub SaveLayout(frm As Form, key As String)
            Using reg = Registry.CurrentUser.CreateSubKey(RegPath & key)
                For Each kv In Capture(frm)
                    reg.SetValue(kv.Key, kv.Value)
                Next
            End Using
        End Sub

        ''' <summary>Forgets the layout saved under key and puts back the one the form opened with.</summary>
        Public Shared Sub ClearLayout(frm As Form, key As String)
            Registry.CurrentUser.DeleteSubKeyTree(RegPath & key, False)
            If _defaults.ContainsKey(key) Then Apply(frm, _defaults(key))
        End Sub

    End Class

End Namespace
