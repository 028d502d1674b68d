' Designer half of a partial form class: it disposes the designer's component container and
' declares the form's WithEvents controls, along with a few public and private state fields.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmDaysWardRecord
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's disposal runs even if disposing the components
        ' throws.
        Try
            ' Components are cleaned up only on explicit disposal, when disposing is True, and
            ' only if a container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, any handler that uses Handles on them moves to a new
    ''' control when the field is reassigned.
    ''' </summary>
    Friend WithEvents 중요간호기록취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkPulv As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents FlowLayoutPanel3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtChartH1 As pelnodexControls.txtChartH
    Friend WithEvents chkBST As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkUsePrn As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents btnSearch As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExcel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrint As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkEndOrder As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dteEndOrder As DevExpress.XtraEditors.DateEdit
    Friend WithEvents chkNotJisi As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents 열위치변경 As ToolStripMenuItem

    ''' <summary>
    ''' None of these fields has an initializer, so the Booleans start False and the Strings start
    ''' as Nothing until code sets them.
    ''' </summary>
    Public start As Boolean
    Public mUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    Public PJINCHAL As String '진찰과
    Public HANBANG As Boolean

    Private _isSearching As Boolean
    Private FormLoadChk As Boolean
    Private PGNAME As String
    Private HistoryKeywordSearched As Boolean

End Class
