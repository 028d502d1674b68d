' clsDaysOrder's MakeCode_SelfMed (clsDaysOrder.vb:353-377, copied as it stands), the one member of the entry class that
' frmSelfMedicine calls. clsDaysOrder.vb comes into the build with the last of its screens; this file goes out then.
Imports pelnodexVarSetup.clsVarSetup

Partial Public Class clsDaysOrder

    Public Function MakeCode_SelfMed(ByVal tUsrR As userRecord, ByVal yCode As String, ByVal Myung As String, ByVal Ymd As String, ByVal Toyeo As String) As String
        Dim frm As New frmSelfMedSetting
        frm.mUsrR = tUsrR
        frm.Toyeo = Toyeo
        frm.chkInsulin.Checked = False
        ' The insulin box is offered only when Toyeo is "주사". It is always unchecked at the start.
        frm.chkInsulin.Visible = IIf(frm.Toyeo = "주사", True, False)
        frm.txtycode.Text = yCode
        frm.txtMyung.Text = Myung
        ' Runs after the code and name boxes are filled, so Make_ysCode is called with both in
        ' place.
        frm.txtysCode.Text = frm.Make_ysCode()
        ' A yyyymmdd string gains dashes here. Empty or non-numeric input has Val 0 and gives
        ' "0000-00-00", which IsDate rejects, so today is used.
        Dim tYmd As String = Format(Val(Ymd), "0000-00-00")
        If IsDate(tYmd) Then
            frm.dtiYmd.Value = CDate(tYmd)
        Else
            frm.dtiYmd.Value = DateTime.Now
        End If
        frm.ShowDialog()
        ' Read after ShowDialog returns, so the value reflects what was set while the dialog was
        ' open.
        Return frm.rtysCode
    End Function

End Class
