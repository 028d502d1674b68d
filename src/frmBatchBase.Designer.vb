<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchBase
    Inherits DevComponents.DotNetBar.OfficeForm

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchBase))
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx
        Me.com_saup = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.lab_saup = New DevComponents.DotNetBar.LabelX
        Me.btn_mSave = New DevComponents.DotNetBar.ButtonX
        Me.btn_mSearch = New DevComponents.DotNetBar.ButtonX
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX
        Me.btn_mDelete = New DevComponents.DotNetBar.ButtonX
        Me.btn_mCancel = New DevComponents.DotNetBar.ButtonX
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.spr_yscode = New FarPoint.Win.Spread.FpSpread
        Me.spr_yscode_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.SuperTabStrip1 = New DevComponents.DotNetBar.SuperTabStrip
        Me.SuperTabItem7 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem8 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem9 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem10 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem11 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem12 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem13 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem14 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem15 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem18 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem19 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem20 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem21 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabItem22 = New DevComponents.DotNetBar.SuperTabItem
        Me.PanelEx5 = New DevComponents.DotNetBar.PanelEx
        Me.CheckBoxX3 = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.txt_searchcode = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.chk_wechk = New DevComponents.DotNetBar.Controls.CheckBoxX
        Me.com_Gasan = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.com_Mcode = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.com_Hcode = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.com_searchgubun = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.ComboItem3 = New DevComponents.Editors.ComboItem
        Me.ComboItem4 = New DevComponents.Editors.ComboItem
        Me.ComboItem5 = New DevComponents.Editors.ComboItem
        Me.com_gubun = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel
        Me.AdvTree1 = New DevComponents.AdvTree.AdvTree
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx
        Me.com_Index = New DevComponents.DotNetBar.Controls.ComboBoxEx
        Me.txt_YakMyung = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX
        Me.txt_Myung = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX
        Me.txt_Code = New DevComponents.DotNetBar.Controls.TextBoxX
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX
        Me.PanelEx4.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        CType(Me.spr_yscode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_yscode_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SuperTabStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx5.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.AdvTree1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx4.Controls.Add(Me.com_saup)
        Me.PanelEx4.Controls.Add(Me.lab_saup)
        Me.PanelEx4.Controls.Add(Me.btn_mSave)
        Me.PanelEx4.Controls.Add(Me.btn_mSearch)
        Me.PanelEx4.Controls.Add(Me.btn_mExit)
        Me.PanelEx4.Controls.Add(Me.btn_mDelete)
        Me.PanelEx4.Controls.Add(Me.btn_mCancel)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx4.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(947, 55)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 100
        '
        'com_saup
        '
        Me.com_saup.DisplayMember = "text"
        Me.com_saup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_saup.DropDownHeight = 150
        Me.com_saup.DropDownWidth = 150
        Me.com_saup.FormattingEnabled = True
        Me.com_saup.IntegralHeight = False
        Me.com_saup.ItemHeight = 16
        Me.com_saup.Location = New System.Drawing.Point(74, 4)
        Me.com_saup.Name = "com_saup"
        Me.com_saup.Size = New System.Drawing.Size(100, 22)
        Me.com_saup.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_saup.TabIndex = 78
        '
        'lab_saup
        '
        Me.lab_saup.AutoSize = True
        Me.lab_saup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lab_saup.FontBold = True
        Me.lab_saup.ForeColor = System.Drawing.Color.Black
        Me.lab_saup.Location = New System.Drawing.Point(5, 6)
        Me.lab_saup.Name = "lab_saup"
        Me.lab_saup.Size = New System.Drawing.Size(67, 18)
        Me.lab_saup.Symbol = ChrW(&HF0DA)
        Me.lab_saup.SymbolSize = 10.0!
        Me.lab_saup.TabIndex = 77
        Me.lab_saup.Text = "사업자"
        '
        'btn_mSave
        '
        Me.btn_mSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSave.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btn_mSave.Location = New System.Drawing.Point(639, 5)
        Me.btn_mSave.Name = "btn_mSave"
        Me.btn_mSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mSave.Size = New System.Drawing.Size(75, 45)
        Me.btn_mSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btn_mSave.Symbol = ChrW(&HF0C7)
        Me.btn_mSave.SymbolSize = 15.0!
        Me.btn_mSave.TabIndex = 48
        Me.btn_mSave.Text = "저장"
        '
        'btn_mSearch
        '
        Me.btn_mSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mSearch.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSearch.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btn_mSearch.Location = New System.Drawing.Point(563, 5)
        Me.btn_mSearch.Name = "btn_mSearch"
        Me.btn_mSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mSearch.Size = New System.Drawing.Size(75, 45)
        Me.btn_mSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btn_mSearch.Symbol = ChrW(&HF002)
        Me.btn_mSearch.SymbolSize = 15.0!
        Me.btn_mSearch.TabIndex = 48
        Me.btn_mSearch.Text = "조회"
        '
        'btn_mExit
        '
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btn_mExit.Location = New System.Drawing.Point(867, 5)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mExit.Size = New System.Drawing.Size(75, 45)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btn_mExit.Symbol = ChrW(&HF011)
        Me.btn_mExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btn_mExit.SymbolSize = 15.0!
        Me.btn_mExit.TabIndex = 50
        Me.btn_mExit.Text = "종료"
        '
        'btn_mDelete
        '
        Me.btn_mDelete.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mDelete.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mDelete.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btn_mDelete.Location = New System.Drawing.Point(791, 6)
        Me.btn_mDelete.Name = "btn_mDelete"
        Me.btn_mDelete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mDelete.Size = New System.Drawing.Size(75, 45)
        Me.btn_mDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btn_mDelete.Symbol = ChrW(&HF014)
        Me.btn_mDelete.SymbolSize = 15.0!
        Me.btn_mDelete.TabIndex = 49
        Me.btn_mDelete.Text = "삭제"
        '
        'btn_mCancel
        '
        Me.btn_mCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btn_mCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mCancel.ImagePosition = DevComponents.DotNetBar.eImagePosition.Right
        Me.btn_mCancel.Location = New System.Drawing.Point(715, 6)
        Me.btn_mCancel.Name = "btn_mCancel"
        Me.btn_mCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mCancel.Size = New System.Drawing.Size(75, 45)
        Me.btn_mCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btn_mCancel.Symbol = ChrW(&HF01E)
        Me.btn_mCancel.SymbolSize = 15.0!
        Me.btn_mCancel.TabIndex = 49
        Me.btn_mCancel.Text = "취소"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx1.Controls.Add(Me.SuperTabControl1)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelEx1.Location = New System.Drawing.Point(0, 55)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(370, 576)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 128
        Me.PanelEx1.Text = "PanelEx1"
        '
        'SuperTabControl1
        '
        '
        '
        '
        '
        '
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel1)
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel2)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(370, 576)
        Me.SuperTabControl1.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.SuperTabControl1.TabIndex = 0
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.SuperTabControl1.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.spr_yscode)
        Me.SuperTabControlPanel1.Controls.Add(Me.SuperTabStrip1)
        Me.SuperTabControlPanel1.Controls.Add(Me.PanelEx5)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(370, 548)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'spr_yscode
        '
        Me.spr_yscode.AccessibleDescription = "FpSpread2, Sheet1, Row 0, Column 0, "
        Me.spr_yscode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_yscode.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_yscode.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_yscode.HorizontalScrollBar.Name = ""
        Me.spr_yscode.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_yscode.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        Me.spr_yscode.Location = New System.Drawing.Point(37, 51)
        Me.spr_yscode.Name = "spr_yscode"
        Me.spr_yscode.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_yscode_Sheet1})
        Me.spr_yscode.Size = New System.Drawing.Size(333, 497)
        Me.spr_yscode.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_yscode.TabIndex = 17
        '
        'spr_yscode_Sheet1
        '
        Me.spr_yscode_Sheet1.Reset()
        Me.spr_yscode_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.spr_yscode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_yscode_Sheet1.ColumnCount = 3
        Me.spr_yscode_Sheet1.RowCount = 50
        Me.spr_yscode_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_yscode_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_yscode_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_yscode_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_yscode_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_yscode_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_yscode_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_yscode_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_yscode_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_yscode_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.spr_yscode_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "전산코드"
        Me.spr_yscode_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.spr_yscode_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_yscode_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_yscode_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_yscode_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_yscode_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_yscode_Sheet1.Columns.Get(0).Label = "코드"
        Me.spr_yscode_Sheet1.Columns.Get(0).Width = 68.0!
        Me.spr_yscode_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_yscode_Sheet1.Columns.Get(1).Label = "전산코드"
        Me.spr_yscode_Sheet1.Columns.Get(1).Width = 75.0!
        Me.spr_yscode_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_yscode_Sheet1.Columns.Get(2).Label = "명칭"
        Me.spr_yscode_Sheet1.Columns.Get(2).Width = 168.0!
        Me.spr_yscode_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.DefaultStyle.Locked = False
        Me.spr_yscode_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_yscode_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_yscode_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_yscode_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_yscode_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_yscode_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_yscode_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_yscode_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_yscode_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_yscode_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_yscode_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_yscode_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.spr_yscode_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_yscode_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_yscode_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_yscode_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_yscode_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_yscode_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_yscode_Sheet1.RowHeader.Visible = False
        Me.spr_yscode_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_yscode_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_yscode_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_yscode_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_yscode_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_yscode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SuperTabStrip1
        '
        Me.SuperTabStrip1.AutoSelectAttachedControl = False
        Me.SuperTabStrip1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SuperTabStrip1.ContainerControlProcessDialogKey = True
        '
        '
        '
        Me.SuperTabStrip1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabStrip1.ControlBox.MenuBox.Name = ""
        Me.SuperTabStrip1.ControlBox.MenuBox.Visible = False
        Me.SuperTabStrip1.ControlBox.Name = ""
        Me.SuperTabStrip1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabStrip1.ControlBox.MenuBox, Me.SuperTabStrip1.ControlBox.CloseBox})
        Me.SuperTabStrip1.Dock = System.Windows.Forms.DockStyle.Left
        Me.SuperTabStrip1.Location = New System.Drawing.Point(0, 51)
        Me.SuperTabStrip1.Name = "SuperTabStrip1"
        Me.SuperTabStrip1.ReorderTabsEnabled = True
        Me.SuperTabStrip1.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.SuperTabStrip1.SelectedTabIndex = 0
        Me.SuperTabStrip1.Size = New System.Drawing.Size(37, 497)
        Me.SuperTabStrip1.TabAlignment = DevComponents.DotNetBar.eTabStripAlignment.Left
        Me.SuperTabStrip1.TabCloseButtonHot = Nothing
        Me.SuperTabStrip1.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.SuperTabStrip1.TabIndex = 16
        Me.SuperTabStrip1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem7, Me.SuperTabItem8, Me.SuperTabItem9, Me.SuperTabItem10, Me.SuperTabItem11, Me.SuperTabItem12, Me.SuperTabItem13, Me.SuperTabItem14, Me.SuperTabItem15, Me.SuperTabItem18, Me.SuperTabItem19, Me.SuperTabItem20, Me.SuperTabItem21, Me.SuperTabItem22})
        Me.SuperTabStrip1.Text = "SuperTabStrip1"
        '
        'SuperTabItem7
        '
        Me.SuperTabItem7.GlobalItem = False
        Me.SuperTabItem7.Name = "SuperTabItem7"
        Me.SuperTabItem7.Tag = "가"
        Me.SuperTabItem7.Text = "가"
        '
        'SuperTabItem8
        '
        Me.SuperTabItem8.GlobalItem = False
        Me.SuperTabItem8.Name = "SuperTabItem8"
        Me.SuperTabItem8.Tag = "나"
        Me.SuperTabItem8.Text = "나"
        '
        'SuperTabItem9
        '
        Me.SuperTabItem9.GlobalItem = False
        Me.SuperTabItem9.Name = "SuperTabItem9"
        Me.SuperTabItem9.Tag = "다"
        Me.SuperTabItem9.Text = "다"
        '
        'SuperTabItem10
        '
        Me.SuperTabItem10.GlobalItem = False
        Me.SuperTabItem10.Name = "SuperTabItem10"
        Me.SuperTabItem10.Tag = "라"
        Me.SuperTabItem10.Text = "라"
        '
        'SuperTabItem11
        '
        Me.SuperTabItem11.GlobalItem = False
        Me.SuperTabItem11.Name = "SuperTabItem11"
        Me.SuperTabItem11.Tag = "마"
        Me.SuperTabItem11.Text = "마"
        '
        'SuperTabItem12
        '
        Me.SuperTabItem12.GlobalItem = False
        Me.SuperTabItem12.Name = "SuperTabItem12"
        Me.SuperTabItem12.Tag = "바"
        Me.SuperTabItem12.Text = "바"
        '
        'SuperTabItem13
        '
        Me.SuperTabItem13.GlobalItem = False
        Me.SuperTabItem13.Name = "SuperTabItem13"
        Me.SuperTabItem13.Tag = "사"
        Me.SuperTabItem13.Text = "사"
        '
        'SuperTabItem14
        '
        Me.SuperTabItem14.GlobalItem = False
        Me.SuperTabItem14.Name = "SuperTabItem14"
        Me.SuperTabItem14.Tag = "아"
        Me.SuperTabItem14.Text = "아"
        '
        'SuperTabItem15
        '
        Me.SuperTabItem15.GlobalItem = False
        Me.SuperTabItem15.Name = "SuperTabItem15"
        Me.SuperTabItem15.Tag = "자"
        Me.SuperTabItem15.Text = "자"
        '
        'SuperTabItem18
        '
        Me.SuperTabItem18.GlobalItem = False
        Me.SuperTabItem18.Name = "SuperTabItem18"
        Me.SuperTabItem18.Tag = "차"
        Me.SuperTabItem18.Text = "차"
        '
        'SuperTabItem19
        '
        Me.SuperTabItem19.GlobalItem = False
        Me.SuperTabItem19.Name = "SuperTabItem19"
        Me.SuperTabItem19.Tag = "카"
        Me.SuperTabItem19.Text = "카"
        '
        'SuperTabItem20
        '
        Me.SuperTabItem20.GlobalItem = False
        Me.SuperTabItem20.Name = "SuperTabItem20"
        Me.SuperTabItem20.Tag = "타"
        Me.SuperTabItem20.Text = "타"
        '
        'SuperTabItem21
        '
        Me.SuperTabItem21.GlobalItem = False
        Me.SuperTabItem21.Name = "SuperTabItem21"
        Me.SuperTabItem21.Tag = "파"
        Me.SuperTabItem21.Text = "파"
        '
        'SuperTabItem22
        '
        Me.SuperTabItem22.GlobalItem = False
        Me.SuperTabItem22.Name = "SuperTabItem22"
        Me.SuperTabItem22.Tag = "하"
        Me.SuperTabItem22.Text = "하"
        '
        'PanelEx5
        '
        Me.PanelEx5.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx5.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx5.Controls.Add(Me.CheckBoxX3)
        Me.PanelEx5.Controls.Add(Me.txt_searchcode)
        Me.PanelEx5.Controls.Add(Me.chk_wechk)
        Me.PanelEx5.Controls.Add(Me.com_Gasan)
        Me.PanelEx5.Controls.Add(Me.com_Mcode)
        Me.PanelEx5.Controls.Add(Me.com_Hcode)
        Me.PanelEx5.Controls.Add(Me.com_searchgubun)
        Me.PanelEx5.Controls.Add(Me.com_gubun)
        Me.PanelEx5.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx5.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx5.Name = "PanelEx5"
        Me.PanelEx5.Size = New System.Drawing.Size(370, 51)
        Me.PanelEx5.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx5.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx5.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx5.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx5.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx5.Style.GradientAngle = 90
        Me.PanelEx5.TabIndex = 15
        '
        'CheckBoxX3
        '
        Me.CheckBoxX3.AutoSize = True
        Me.CheckBoxX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.CheckBoxX3.Location = New System.Drawing.Point(301, 24)
        Me.CheckBoxX3.Name = "CheckBoxX3"
        Me.CheckBoxX3.Size = New System.Drawing.Size(67, 18)
        Me.CheckBoxX3.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.CheckBoxX3.TabIndex = 7
        Me.CheckBoxX3.Text = "비급여"
        '
        'txt_searchcode
        '
        '
        '
        '
        Me.txt_searchcode.Border.Class = "TextBoxBorder"
        Me.txt_searchcode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_searchcode.Location = New System.Drawing.Point(88, 25)
        Me.txt_searchcode.Name = "txt_searchcode"
        Me.txt_searchcode.PreventEnterBeep = True
        Me.txt_searchcode.Size = New System.Drawing.Size(207, 21)
        Me.txt_searchcode.TabIndex = 1
        '
        'chk_wechk
        '
        Me.chk_wechk.AutoSize = True
        Me.chk_wechk.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_wechk.Checked = True
        Me.chk_wechk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_wechk.CheckValue = "Y"
        Me.chk_wechk.Location = New System.Drawing.Point(301, 7)
        Me.chk_wechk.Name = "chk_wechk"
        Me.chk_wechk.Size = New System.Drawing.Size(54, 18)
        Me.chk_wechk.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.chk_wechk.TabIndex = 7
        Me.chk_wechk.Text = "원내"
        '
        'com_Gasan
        '
        Me.com_Gasan.DisplayMember = "Text"
        Me.com_Gasan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Gasan.FormattingEnabled = True
        Me.com_Gasan.ItemHeight = 15
        Me.com_Gasan.Location = New System.Drawing.Point(235, 3)
        Me.com_Gasan.Name = "com_Gasan"
        Me.com_Gasan.Size = New System.Drawing.Size(60, 21)
        Me.com_Gasan.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_Gasan.TabIndex = 0
        '
        'com_Mcode
        '
        Me.com_Mcode.DisplayMember = "Text"
        Me.com_Mcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Mcode.FormattingEnabled = True
        Me.com_Mcode.ItemHeight = 15
        Me.com_Mcode.Location = New System.Drawing.Point(144, 3)
        Me.com_Mcode.Name = "com_Mcode"
        Me.com_Mcode.Size = New System.Drawing.Size(92, 21)
        Me.com_Mcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_Mcode.TabIndex = 0
        '
        'com_Hcode
        '
        Me.com_Hcode.DisplayMember = "Text"
        Me.com_Hcode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Hcode.FormattingEnabled = True
        Me.com_Hcode.ItemHeight = 15
        Me.com_Hcode.Location = New System.Drawing.Point(53, 3)
        Me.com_Hcode.Name = "com_Hcode"
        Me.com_Hcode.Size = New System.Drawing.Size(92, 21)
        Me.com_Hcode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_Hcode.TabIndex = 0
        '
        'com_searchgubun
        '
        Me.com_searchgubun.DisplayMember = "Text"
        Me.com_searchgubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_searchgubun.FormattingEnabled = True
        Me.com_searchgubun.ItemHeight = 15
        Me.com_searchgubun.Items.AddRange(New Object() {Me.ComboItem3, Me.ComboItem4, Me.ComboItem5})
        Me.com_searchgubun.Location = New System.Drawing.Point(2, 25)
        Me.com_searchgubun.Name = "com_searchgubun"
        Me.com_searchgubun.Size = New System.Drawing.Size(87, 21)
        Me.com_searchgubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_searchgubun.TabIndex = 0
        '
        'ComboItem3
        '
        Me.ComboItem3.Text = "코드"
        '
        'ComboItem4
        '
        Me.ComboItem4.Text = "전산"
        '
        'ComboItem5
        '
        Me.ComboItem5.Text = "명칭"
        '
        'com_gubun
        '
        Me.com_gubun.DisplayMember = "Text"
        Me.com_gubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_gubun.FormattingEnabled = True
        Me.com_gubun.ItemHeight = 15
        Me.com_gubun.Location = New System.Drawing.Point(2, 3)
        Me.com_gubun.Name = "com_gubun"
        Me.com_gubun.Size = New System.Drawing.Size(52, 21)
        Me.com_gubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_gubun.TabIndex = 0
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "약수가"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.AdvTree1)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(370, 548)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'AdvTree1
        '
        Me.AdvTree1.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.AdvTree1.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.AdvTree1.BackgroundStyle.Class = "TreeBorderKey"
        Me.AdvTree1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.AdvTree1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.AdvTree1.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.AdvTree1.Location = New System.Drawing.Point(0, 0)
        Me.AdvTree1.Name = "AdvTree1"
        Me.AdvTree1.NodesConnector = Me.NodeConnector1
        Me.AdvTree1.NodeStyle = Me.ElementStyle1
        Me.AdvTree1.PathSeparator = ";"
        Me.AdvTree1.Size = New System.Drawing.Size(370, 548)
        Me.AdvTree1.Styles.Add(Me.ElementStyle1)
        Me.AdvTree1.TabIndex = 0
        Me.AdvTree1.Text = "AdvTree1"
        '
        'NodeConnector1
        '
        Me.NodeConnector1.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle1
        '
        Me.ElementStyle1.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle1.Name = "ElementStyle1"
        Me.ElementStyle1.TextColor = System.Drawing.SystemColors.ControlText
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "일괄묶음"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx2.Controls.Add(Me.com_Index)
        Me.PanelEx2.Controls.Add(Me.txt_YakMyung)
        Me.PanelEx2.Controls.Add(Me.LabelX3)
        Me.PanelEx2.Controls.Add(Me.txt_Myung)
        Me.PanelEx2.Controls.Add(Me.LabelX2)
        Me.PanelEx2.Controls.Add(Me.txt_Code)
        Me.PanelEx2.Controls.Add(Me.LabelX1)
        Me.PanelEx2.Controls.Add(Me.LabelX4)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx2.Location = New System.Drawing.Point(370, 55)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(577, 576)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 132
        '
        'com_Index
        '
        Me.com_Index.DisplayMember = "Text"
        Me.com_Index.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_Index.FormattingEnabled = True
        Me.com_Index.ItemHeight = 15
        Me.com_Index.Location = New System.Drawing.Point(129, 96)
        Me.com_Index.Name = "com_Index"
        Me.com_Index.Size = New System.Drawing.Size(121, 21)
        Me.com_Index.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.com_Index.TabIndex = 65
        '
        'txt_YakMyung
        '
        '
        '
        '
        Me.txt_YakMyung.Border.Class = "TextBoxBorder"
        Me.txt_YakMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_YakMyung.Location = New System.Drawing.Point(129, 69)
        Me.txt_YakMyung.Name = "txt_YakMyung"
        Me.txt_YakMyung.PreventEnterBeep = True
        Me.txt_YakMyung.Size = New System.Drawing.Size(357, 21)
        Me.txt_YakMyung.TabIndex = 64
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.FontBold = True
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(46, 96)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(54, 18)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 62
        Me.LabelX3.Text = "구분"
        '
        'txt_Myung
        '
        '
        '
        '
        Me.txt_Myung.Border.Class = "TextBoxBorder"
        Me.txt_Myung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Myung.Location = New System.Drawing.Point(129, 42)
        Me.txt_Myung.Name = "txt_Myung"
        Me.txt_Myung.PreventEnterBeep = True
        Me.txt_Myung.Size = New System.Drawing.Size(357, 21)
        Me.txt_Myung.TabIndex = 64
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(46, 69)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(92, 18)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 62
        Me.LabelX2.Text = "약수가명칭"
        '
        'txt_Code
        '
        '
        '
        '
        Me.txt_Code.Border.Class = "TextBoxBorder"
        Me.txt_Code.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_Code.Location = New System.Drawing.Point(129, 15)
        Me.txt_Code.Name = "txt_Code"
        Me.txt_Code.PreventEnterBeep = True
        Me.txt_Code.Size = New System.Drawing.Size(121, 21)
        Me.txt_Code.TabIndex = 64
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(46, 42)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(54, 18)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 62
        Me.LabelX1.Text = "명칭"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(46, 15)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(54, 18)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 62
        Me.LabelX4.Text = "코드"
        '
        'frmBatchBase
        '
        Me.ClientSize = New System.Drawing.Size(947, 631)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.PanelEx4)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(947, 631)
        Me.Name = "frmBatchBase"
        Me.Text = "처방일괄코드등록"
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx4.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        CType(Me.spr_yscode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_yscode_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SuperTabStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx5.ResumeLayout(False)
        Me.PanelEx5.PerformLayout()
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.AdvTree1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel1 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents spr_yscode As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_yscode_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SuperTabStrip1 As DevComponents.DotNetBar.SuperTabStrip
    Friend WithEvents SuperTabItem7 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem8 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem9 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem10 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem11 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem12 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem13 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem14 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem15 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem18 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem19 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem20 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem21 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabItem22 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PanelEx5 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents CheckBoxX3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents txt_searchcode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents chk_wechk As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents com_Gasan As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents com_Mcode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents com_Hcode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents com_searchgubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem3 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem4 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem5 As DevComponents.Editors.ComboItem
    Friend WithEvents com_gubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents AdvTree1 As DevComponents.AdvTree.AdvTree
    Friend WithEvents NodeConnector1 As DevComponents.AdvTree.NodeConnector
    Friend WithEvents ElementStyle1 As DevComponents.DotNetBar.ElementStyle
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents com_Index As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txt_YakMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txt_Myung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txt_Code As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents com_saup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lab_saup As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mSave As DevComponents.DotNetBar.ButtonX
End Class
