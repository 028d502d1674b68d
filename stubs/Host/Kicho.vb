' Stand-in for the main program's code-table (kicho) program, handed to the plug-in as
' Ref.PelnodexKicho: a plain grid that lets the user edit a group's kt rows or a group's dp rows.
Public Class Kicho

    ''' <summary>Edits the names of the kt codes of group ktGroup (hkt when hanbang is "H").</summary>
    Public Sub Kt(user As userRecord, ktGroup As String, hanbang As String, modal As Boolean)
        Edit(user, "SELECT kt_code, kt_myung FROM " & If(hanbang = "H", "hkt", "kt") & " WHERE kt_code LIKE CONCAT(@g, '%') ORDER BY kt_code", ktGroup, "kt_code", "kt " & ktGroup, modal)
    End Sub

    ''' <summary>Edits the dp rows (institutions, ...) of group dpGubun.</summary>
    Public Sub Dp(user As userRecord, dpGubun As String, code As String, name As String)
        Edit(user, "SELECT dp_gubun, dp_code, dp_myung, dp_yoyangkiho FROM dp WHERE dp_gubun = @g ORDER BY dp_code", dpGubun, "dp_gubun", "dp " & dpGubun, False)
    End Sub

    Private Sub Edit(user As userRecord, sql As String, group As String, groupColumn As String, title As String, modal As Boolean)
        If myCon.State <> ConnectionState.Open Then myCon.Open()
        myCon.ChangeDatabase(WSREC.DBDir)
        Dim adapter As New MySqlDataAdapter(sql, myCon)
        adapter.SelectCommand.Parameters.AddWithValue("@g", group)
        Dim builder As New MySqlCommandBuilder(adapter)
        Dim table As New DataTable
        adapter.Fill(table)
        table.Columns(groupColumn).DefaultValue = group
        Dim frm As New Form With {.Text = title & " [" & user.ID & "]", .Width = 600, .Height = 400}
        Dim grid As New DataGridView With {.Dock = DockStyle.Fill, .DataSource = table}
        Dim save As New Button With {.Text = "저장", .Dock = DockStyle.Bottom}
        AddHandler save.Click, Sub()
                                   grid.EndEdit()
                                   adapter.Update(table)
                                   frm.Close()
                               End Sub
        frm.Controls.Add(grid)
        frm.Controls.Add(save)
        ' A caller may hide the editor and show it again as a dialog (frmSelfMedicine does); Mono's ShowDialog then
        ' disables every open form, this one included, so the editor turns itself back on when shown.
        AddHandler frm.VisibleChanged, Sub() If frm.Visible Then frm.Enabled = True
        If modal Then frm.ShowDialog() Else frm.Show()
    End Sub

End Class
