' The maker's search windows (pelnodexSeek.dll), loaded by file name through DllReflection, written from how calbeLor calls them.
Namespace pelnodexSeek

    ''' <summary>Pick lists the order screens open: dosage instructions (용법) and fee codes.</summary>
    Public Class clsSeek

        ''' <summary>
        ''' Lists the dosage instructions of group gubun (kt rows "gubun" + two-digit index; hkt when hy is "H",
        ''' "04" general, "13" oral, "14" injection) under pos (else at the pointer) and gives the one picked as
        ''' "index,text" in result; result is "" when the list is closed without a pick.
        ''' </summary>
        Public Sub BrSearch(ws As WSRECord, con As MySqlConnection, hy As String, ByRef result As String, gubun As String, Optional pos As Object = Nothing)
            result = ""
            Dim table As String = If(UCase(hy & "") = "H", "hkt", "kt")
            Dim dt As DataTable = Rows(con, ws, "SELECT kt_code, kt_myung FROM " & table & " WHERE kt_code LIKE @Group AND kt_code <> @Head ORDER BY kt_code",
                                       New With {.Group = gubun & "__", .Head = gubun & "00"})
            Dim items = dt.Rows.Cast(Of DataRow)().Select(Function(r) {Mid(Trim(r("kt_code") & ""), 3), Trim(r("kt_myung") & "")}).ToList()
            Dim picked As String() = PickList("용법 선택", {"코드", "용법"}, {50, 300}, items, pos)
            If picked IsNot Nothing Then result = picked(0) & "," & picked(1)
        End Sub

        ''' <summary>
        ''' Lists the fee codes (yj; hyj when hy is "H") whose code starts with key (mode "코드") or whose name holds it
        ''' (mode "명칭") and gives the ys_code picked in result ("" when the list is closed without a pick).
        ''' ws and con may be Nothing: the program's own connection and settings are used then.
        ''' </summary>
        Public Sub YsSearch(ws As WSRECord, con As MySqlConnection, mode As String, key As String, ByRef result As String, hy As String, Optional pos As Object = Nothing)
            result = ""
            Dim table As String = If(UCase(hy & "") = "H", "hyj", "yj")
            Dim where As String = If(mode = "명칭", "jk_kormyung LIKE CONCAT('%', @Key, '%')", "ys_code LIKE CONCAT(@Key, '%')")
            Dim dt As DataTable = Rows(con, ws, "SELECT ys_code, jk_kormyung FROM " & table & " WHERE " & where & " ORDER BY ys_code", New With {.Key = Trim(key & "")})
            Dim items = dt.Rows.Cast(Of DataRow)().Select(Function(r) {Trim(r("ys_code") & ""), Trim(r("jk_kormyung") & "")}).ToList()
            Dim picked As String() = PickList("수가코드 찾기", {"코드", "명칭"}, {90, 300}, items, pos)
            If picked IsNot Nothing Then result = picked(0)
        End Sub

        Private Shared Function Rows(con As MySqlConnection, ws As WSRECord, sql As String, param As Object) As DataTable
            Return My_SELECT(If(con, modCommon.myCon), sql, If(ws, modCommon.WSREC).DBDir, param)
        End Function

        ''' <summary>A modal list at pos (a Point) or at the pointer: double click or Enter picks the row, Esc closes; Nothing when nothing was picked.</summary>
        Private Shared Function PickList(title As String, headers As String(), widths As Integer(), items As List(Of String()), pos As Object) As String()
            Using frm As New Form With {.Text = title, .FormBorderStyle = FormBorderStyle.SizableToolWindow, .ShowInTaskbar = False, .KeyPreview = True,
                                        .StartPosition = FormStartPosition.Manual, .Size = New Size(widths.Sum() + 40, 360),
                                        .Location = If(TypeOf pos Is Point, CType(pos, Point), Cursor.Position)}
                Dim list As New ListView With {.Dock = DockStyle.Fill, .View = View.Details, .FullRowSelect = True, .MultiSelect = False, .HideSelection = False}
                For i As Integer = 0 To headers.Length - 1
                    list.Columns.Add(headers(i), widths(i))
                Next
                For Each it In items
                    list.Items.Add(New ListViewItem(it))
                Next
                If list.Items.Count > 0 Then list.Items(0).Selected = True
                Dim picked As String() = Nothing
                Dim pick = Sub()
                               If list.SelectedItems.Count = 0 Then Return
                               picked = items(list.SelectedIndices(0))
                               frm.DialogResult = DialogResult.OK
                           End Sub
                AddHandler list.DoubleClick, Sub() pick()
                AddHandler frm.KeyDown, Sub(s, e)
                                            If e.KeyCode = Keys.Enter Then pick()
                                            If e.KeyCode = Keys.Escape Then frm.DialogResult = DialogResult.Cancel
                                        End Sub
                frm.Controls.Add(list)
                frm.ShowDialog()
                Return picked
            End Using
        End Function
    End Class

End Namespace
