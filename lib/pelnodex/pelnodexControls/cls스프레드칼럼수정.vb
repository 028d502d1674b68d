' The maker's per-user spread column setup (order and visibility), written from how calbeLor calls it.
Imports FarPoint.Win.Spread
Imports pelnodexModCommon

Namespace pelnodexControls

    ''' <summary>
    ''' Lets each user choose the order and visibility of a spread's columns from a fixed position on,
    ''' kept in table spreadcolumn (sc_id user, sc_program, sc_spread, sc_setting "label|1;label|0;...").
    ''' </summary>
    Public Class cls스프레드칼럼수정

        Private Shared Function ReadSetting(spr As FpSpread, program As String) As String
            Dim dt As DataTable = My_SELECT(myCon, "SELECT sc_setting FROM spreadcolumn WHERE sc_id = @Id AND sc_program = @Program AND sc_spread = @Spread", WSREC.DBDir,
                                                   New With {.Id = USERNAME, .Program = program, .Spread = spr.Name})
            Return If(dt.Rows.Count = 0, "", dt.Rows(0)(0) & "")
        End Function

        ''' <summary>
        ''' Puts the user's saved setting on the active sheet: each saved column (by label) shown or
        ''' hidden, and moved into the saved order after the columns that come before it.
        ''' </summary>
        Public Shared Sub SettingLoad(spr As FpSpread, program As String)
            Dim setting As String = ReadSetting(spr, program)
            If setting = "" Then Exit Sub
            Dim sheet As SheetView = spr.ActiveSheet
            Dim items = setting.Split(";"c).Select(Function(s) s.Split("|"c)).Where(Function(a) a.Length = 2).ToList()
            Dim labels = Enumerable.Range(0, sheet.ColumnCount).Select(Function(c) sheet.Columns(c).Label).ToList()
            Dim start As Integer = items.Select(Function(a) labels.IndexOf(a(0))).Where(Function(i) i >= 0).DefaultIfEmpty(-1).Min()
            If start < 0 Then Exit Sub
            Dim target As Integer = start
            For Each item In items
                Dim label As String = item(0)
                Dim from As Integer = Enumerable.Range(0, sheet.ColumnCount).Where(Function(c) sheet.Columns(c).Label = label).DefaultIfEmpty(-1).First()
                If from < 0 Then Continue For
                sheet.Columns(from).Visible = (item(1) = "1")
                If from <> target Then sheet.MoveColumn(from, target, True)
                target += 1
            Next
        End Sub

        ''' <summary>
        ''' Opens the setup dialog for the columns of the active sheet from position on: tick to show,
        ''' 위로/아래로 to move, 저장 keeps it for the user (then SettingLoad puts it on).
        ''' </summary>
        Public Shared Sub FormLoad(spr As FpSpread, program As String, position As Integer, sheetIndex As Integer)
            Dim sheet As SheetView = spr.Sheets(sheetIndex)
            Dim frm As New Form With {.Text = "열 위치 변경", .FormBorderStyle = FormBorderStyle.FixedDialog, .StartPosition = FormStartPosition.CenterParent,
                                      .ClientSize = New Size(300, 360), .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
            Dim lst As New CheckedListBox With {.Name = "lstColumns", .Location = New Point(8, 8), .Size = New Size(200, 344), .CheckOnClick = True}
            For c As Integer = Math.Max(position, 0) To sheet.ColumnCount - 1
                lst.Items.Add(sheet.Columns(c).Label, sheet.Columns(c).Visible)
            Next
            Dim btnUp As New Button With {.Name = "btnUp", .Text = "위로", .Location = New Point(216, 8), .Width = 76}
            Dim btnDown As New Button With {.Name = "btnDown", .Text = "아래로", .Location = New Point(216, 40), .Width = 76}
            Dim btnSave As New Button With {.Name = "btnSave", .Text = "저장", .Location = New Point(216, 296), .Width = 76, .DialogResult = DialogResult.OK}
            Dim btnClose As New Button With {.Name = "btnClose", .Text = "닫기", .Location = New Point(216, 328), .Width = 76, .DialogResult = DialogResult.Cancel}
            Dim move = Sub(delta As Integer)
                           Dim i As Integer = lst.SelectedIndex
                           If i < 0 OrElse i + delta < 0 OrElse i + delta >= lst.Items.Count Then Exit Sub
                           Dim item As Object = lst.Items(i), checkedState As Boolean = lst.GetItemChecked(i)
                           lst.Items.RemoveAt(i)
                           lst.Items.Insert(i + delta, item)
                           lst.SetItemChecked(i + delta, checkedState)
                           lst.SelectedIndex = i + delta
                       End Sub
            AddHandler btnUp.Click, Sub() move(-1)
            AddHandler btnDown.Click, Sub() move(1)
            frm.Controls.AddRange({lst, btnUp, btnDown, btnSave, btnClose})
            frm.AcceptButton = btnSave
            frm.CancelButton = btnClose
            Using frm
                If frm.ShowDialog(spr.FindForm()) <> DialogResult.OK Then Exit Sub
                Dim setting As String = String.Join(";", Enumerable.Range(0, lst.Items.Count).Select(Function(i) lst.Items(i) & "|" & If(lst.GetItemChecked(i), "1", "0")))
                DpExecute(myCon, "REPLACE INTO spreadcolumn (sc_id, sc_program, sc_spread, sc_setting) VALUES (@Id, @Program, @Spread, @Setting)",
                          New With {.Id = USERNAME, .Program = program, .Spread = spr.Name, .Setting = setting}, WSREC.DBDir)
            End Using
        End Sub

    End Class

End Namespace
