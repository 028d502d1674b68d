' The maker's usage (용법) and note (참고) picker, written from how calbeLor calls it.
Imports pelnodexModCommon

Namespace ComPublic

    ''' <summary>
    ''' Lets the user pick an order's usage from the br (한방: hbr) codes of its group and write its note.
    ''' </summary>
    Public Class frmYongbupChamgo
        Inherits Form

        Private ReadOnly lstYongbup As New ListView With {.View = View.Details, .FullRowSelect = True, .HideSelection = False, .MultiSelect = False, .Dock = DockStyle.Fill}
        Private ReadOnly txtChamgo As New TextBox With {.Dock = DockStyle.Bottom}
        Private ReadOnly btnOk As New Button With {.Text = "확인", .DialogResult = DialogResult.OK, .Width = 70}
        Private ReadOnly btnCancel As New Button With {.Text = "취소", .DialogResult = DialogResult.Cancel, .Width = 70}

        Public Sub New()
            Text = "용법/참고사항"
            StartPosition = FormStartPosition.CenterParent
            ClientSize = New Size(360, 420)
            FormBorderStyle = FormBorderStyle.FixedDialog
            MinimizeBox = False : MaximizeBox = False : ShowInTaskbar = False
            lstYongbup.Columns.Add("코드", 70)
            lstYongbup.Columns.Add("명칭", 260)
            Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .Height = 32}
            buttons.Controls.Add(btnCancel)
            buttons.Controls.Add(btnOk)
            Controls.Add(lstYongbup)
            Controls.Add(New Label With {.Text = "참고사항", .Dock = DockStyle.Bottom, .Height = 18})
            Controls.Add(txtChamgo)
            Controls.Add(buttons)
            AcceptButton = btnOk
            CancelButton = btnCancel
            AddHandler lstYongbup.DoubleClick, Sub() If lstYongbup.SelectedItems.Count > 0 Then DialogResult = DialogResult.OK
        End Sub

        ''' <summary>
        ''' Shows the usages of group brGubun (the first two characters of br_code; in group 13 only those whose
        ''' br_toyak slots match Haesu times a day) with Yongbup selected and Extend as the note. OK gives the
        ''' chosen usage in Yongbup1 and the note in Yongbup2; cancel leaves both "".
        ''' </summary>
        Public Sub YongbupChamgoShow(ysCode As String, Myung As String, Row As Integer, brGubun As String, mCode As String, Yongbup As String, Extend As String,
                                     ByRef Yongbup1 As String, ByRef Yongbup2 As String, Hanbang As Boolean, Haesu As Integer)
            Text = "용법/참고사항 - " & Trim(ysCode & "") & " " & Trim(Myung & "")
            Yongbup1 = "" : Yongbup2 = ""
            Dim dt As DataTable = My_SELECT(myCon, "SELECT br_code, br_myung, br_toyak FROM " & If(Hanbang, "hbr", "br") & " WHERE LEFT(br_code, 2) = @Gubun ORDER BY br_code",
                                            WSREC.DBDir, New With {.Gubun = brGubun & ""})
            lstYongbup.Items.Clear()
            For Each dr As DataRow In dt.Rows
                Dim toyak As Integer = (Trim(dr("br_toyak") & "")).Count(Function(ch) ch = "1"c)
                If brGubun = "13" AndAlso Haesu > 0 AndAlso toyak <> Haesu Then Continue For
                Dim item As New ListViewItem(New String() {Mid(Trim(dr("br_code") & ""), 3), Trim(dr("br_myung") & "")})
                lstYongbup.Items.Add(item)
                If item.Text = Trim(Yongbup & "") Then item.Selected = True
            Next
            txtChamgo.Text = Trim(Extend & "")
            If ShowDialog() = DialogResult.OK Then
                Yongbup1 = If(lstYongbup.SelectedItems.Count > 0, lstYongbup.SelectedItems(0).Text, Trim(Yongbup & ""))
                Yongbup2 = Trim(txtChamgo.Text)
            End If
            Dispose()
        End Sub

    End Class

End Namespace
