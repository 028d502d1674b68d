' Declares the designer-managed half of a DevComponents Office-style form: a combo box with its
' label, two text boxes, a second label, a cancel button and a tool-strip menu item. It also holds
' a layout key constant, private jrRecord and wjtRecord fields, and a public userRecord. Dispose
' frees the designer's component container before the base form cleans up.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexCalculateStructure
Imports pelnodexModels.Medi
Imports pelnodexModels
Imports ComPublic
Imports pelnodexModCommon.clsCommFunction
Imports jCM = pelnodexModCommon.clsCommFunction
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexModComSpread.clsComSpread
Imports pelnodexModels.ZBase
Imports pelnodexModels.NHIC.IO
Imports pelnodexModels.NHIC.NHIC_IO
Imports pelnodexModels.NHIC.NHIC_INOUR
Imports pelnodexModels.NHIC.NHIC_INSA


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSelfMedicine
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The container is freed only on an explicit dispose, and only if it was ever created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form's cleanup still runs even if freeing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cmbHospital As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblHospital As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtHpCode As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBigo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents 지참약이력추가ToolStripMenuItem As ToolStripMenuItem

    Private Const LAYOUT_KEY As String = "LAYOUT_지참약처방0807"

    Dim JinryoRecord As clsCalculateStructure.jrRecord
    Dim PatientRecord As wjtRecord

    Public CurrentUser As pelnodexVarSetup.clsVarSetup.userRecord

End Class
