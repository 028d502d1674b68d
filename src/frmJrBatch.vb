' Declares the controls of a designer-managed Windows form: two date inputs, several combo boxes,
' two radio buttons, a text box, search, save and exit buttons, and one spreadsheet control with
' eight sheet view fields. WithEvents lets the rest of the partial class handle these controls'
' events through Handles clauses. A private Boolean flag and a Dispose override complete this
' part, and Dispose releases the component container before the base form cleans itself up.
Imports pelnodexControls
Imports DevComponents.DotNetBar
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmJrBatch
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmbGubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbSaup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dtiEymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents dtiSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX21 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents pnlDp As System.Windows.Forms.Panel
    Friend WithEvents optWe As System.Windows.Forms.RadioButton
    Friend WithEvents optIb As System.Windows.Forms.RadioButton
    Friend WithEvents TxtChartH1 As pelnodexControls.txtChartH
    Friend WithEvents cmbDpCode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents spr As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_Sheet2 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_Sheet3 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmbJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents spr_Sheet4 As FarPoint.Win.Spread.SheetView
    Friend WithEvents cmbSub As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents spr_Sheet5 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_Sheet6 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_Sheet7 As FarPoint.Win.Spread.SheetView
    Friend WithEvents spr_Sheet8 As FarPoint.Win.Spread.SheetView
    Friend WithEvents txtDpCodeSearch As DevComponents.DotNetBar.Controls.TextBoxX

    ''' <summary>
    ''' Nothing in this part of the class assigns it, so it holds False until other code sets it.
    ''' </summary>
    Private Hanbang As Boolean

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True), not
            ' during finalization, and only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Because this sits in Finally, the base OfficeForm disposal still runs even if
            ' releasing the container throws, so the form's own resources are freed either way.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
