' Holds the designer-declared controls and the shared working state of a form that implements
' ComPublic.IPublicMain, as one part of a partial class. The WithEvents controls can be bound to
' handlers through Handles clauses. The public fields hold strings, calculation-structure records,
' user settings and DUR interface references that other members of the class read and fill.
Imports pelnodexModCommon.dsCommon
Imports pelnodexModels
Imports ComPublic.Glb
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports DevExpressLib
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmBatchOrder
    Inherits DevComponents.DotNetBar.OfficeForm
    Implements ComPublic.IPublicMain

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Handles clause can only name a field declared WithEvents, so dropping that keyword from
    ''' any of these controls breaks every handler bound to it that way.
    ''' </summary>
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents spr_ConsultList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_ConsultList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TabItem5 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents adt_BsList As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector2 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle2 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents TabItem4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents spr_BatchIbWon As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_BatchIbWon_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents pnlSk As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents tabiCode_sk As DevComponents.DotNetBar.TabItem
    Friend WithEvents SkSearch As pelnodexControls.UserSkSearch
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbCorona As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ctmsConsult As ContextMenuStrip
    ''' <summary>
    ''' VB allows Hangul characters in identifiers, so any Handles clause or reference to these menu
    ''' items must match the names exactly.
    ''' </summary>
    Friend WithEvents tsmiConsult전체선택 As ToolStripMenuItem
    Friend WithEvents tsmiConsult전체취소 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents tsmiConsult전체이동 As ToolStripMenuItem
    Friend WithEvents tsmiConsult선택이동 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents tsmiConsult선택체크 As ToolStripMenuItem
    Friend WithEvents tsmiConsult선택취소 As ToolStripMenuItem
    Friend WithEvents XtraTabControls As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents pnlPRNspr As DevExpress.XtraEditors.PanelControl

    ''' <summary>
    ''' Because this field is not WithEvents, its events can only be wired with AddHandler, not with
    ''' a Handles clause.
    ''' </summary>
    Private _TxtJungsang As RichTextBox

    '업무 변수 선언
    Public PGNAME As String                                         '프로그램명
    Public DBNAME As String                                         '당해 DB명칭
    Public JITEM As String                                          '작업항목( ysOrder, ysResult, itOrder, itResult )
    ''' <summary>
    ''' In VB one As clause applies to every name in the list, so all five variables are String and
    ''' each starts as Nothing.
    ''' </summary>
    Public JRTABLE, JYTABLE, JCTABLE, SYTABLE, KBTABLE As String    'ysJundal, ysSubja, itSpcode, ysKibon 테이블 명칭
    Public HANBANG As Boolean
    Public JR As pelnodexCalculateStructure.clsCalculateStructure.jrRecord
    ''' <summary>
    ''' Declared without bounds, the array is Nothing until a ReDim sizes it, so indexing it before
    ''' then throws NullReferenceException.
    ''' </summary>
    Public JY() As pelnodexCalculateStructure.clsCalculateStructure.jyRecord
    Public Wj As pelnodexCalculateStructure.clsCalculateStructure.wjtRecord
    Public It As pelnodexCalculateStructure.clsCalculateStructure.ittRecord
    Public KBYS As pelnodexCalculateStructure.clsCalculateStructure.kibonRecord     '외래번호생성에서 사용
    Public JINSU As Boolean

    Private YscodeName As Object
    Public Schedule As Date

    Public YakCodeString As String

    Public mUsrR As pelnodexVarSetup.clsVarSetup.userRecord                '사용자 환경정보( UserId, Doctor, 화면정보... )

    Public EMRJINSU As Integer
    Public Weibgu As String

    ''' <summary>
    ''' Dim at class level makes these four form references Private. frmPrescription and
    ''' frmPrescriptionPRN share a type but are separate fields, so each can hold its own instance.
    ''' </summary>
    Dim frmYscode As ComPublic.frmYscodes
    Dim frmSkCodes As ComPublic.frmSkCodes
    Dim frmPrescription As ComPublic.frmPrescriptions
    Dim frmPrescriptionPRN As ComPublic.frmPrescriptions

    ''' <summary>
    ''' These interface fields are Nothing until assigned, so a call through any of them before
    ''' assignment throws.
    ''' </summary>
    Public durClient As HiraDur.IHIRAClient
    Public durPres As HiraDur.IHIRAPrescription
    Public durRltSet As HiraDur.IHIRAResultSet

    ''' <summary>
    ''' As Double fields, these start at 0 when the form object is created.
    ''' </summary>
    Public MAXJYSEQ As Double
    Public MAXJISEQ As Double
    Public SCHONGTO As Double
    Public SHAESU As Double

    Public SUJUNGJI As String
    Public PJINCHAL As String

    Public EMRSIGN As Integer   ' 0:설정없음/ 1: 의사 / 2: 간호사 / 3: 원무
    Public EMRSignAuto As String    '  전자서명
    Public EMRDocSignAuto As String    ' 의사 전자서명
    Public EMRSignFile As String

    Private _tvManagement As TreeViewManagement

    Public CalYmd As String
    ''' <summary>
    ''' Friend limits Saup to code in the same assembly, unlike the Public fields above it.
    ''' </summary>
    Friend Saup As String

    Private FormLoad As Boolean

End Class
