Partial Class frmBatchOrder
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim CheckBoxCellType2 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedScrollBarRenderer3 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchOrder))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCorona = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ContextMenuBar1 = New DevComponents.DotNetBar.ContextMenuBar()
        Me.pop_NameList = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_PIAll = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_PICancel = New DevComponents.DotNetBar.ButtonItem()
        Me.선택체크 = New DevComponents.DotNetBar.ButtonItem()
        Me.선택체크취소 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_PIMoveAll = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_PIMoveSel = New DevComponents.DotNetBar.ButtonItem()
        Me.pop_BscodeList = New DevComponents.DotNetBar.ButtonItem()
        Me.btn전체선택 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn전체취소 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn병동전체선택 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn병동전체취소 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn병실전체선택 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn병실전체취소 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn전체이동 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn선택이동 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn병동전체이동 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn병실전체이동 = New DevComponents.DotNetBar.ButtonItem()
        Me.pop_ChkList = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_AllDelet = New DevComponents.DotNetBar.ButtonItem()
        Me.btn_SelectDelet = New DevComponents.DotNetBar.ButtonItem()
        Me.txt_yewe = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnBase = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.chk_Duplicate = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.DateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.com_jinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.com_bydong = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.pnlBar = New DevComponents.DotNetBar.PanelEx()
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.XtraTabControls = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlPRNspr = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlCb = New System.Windows.Forms.Panel()
        Me.pnlCBSk = New System.Windows.Forms.Panel()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.tabList = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.spr_IbwonList = New FarPoint.Win.Spread.FpSpread()
        Me.spr_IbwonList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.adt_BsList = New DevComponents.AdvTree.AdvTree()
        Me.NodeConnector2 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle2 = New DevComponents.DotNetBar.ElementStyle()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.spr_ConsultList = New FarPoint.Win.Spread.FpSpread()
        Me.spr_ConsultList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.spr_BatchIbWon = New FarPoint.Win.Spread.FpSpread()
        Me.spr_BatchIbWon_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.tabCode = New DevComponents.DotNetBar.TabControl()
        Me.pnlYs = New DevComponents.DotNetBar.TabControlPanel()
        Me.tabiCode_ys = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.adt_BatchCodeList = New DevComponents.AdvTree.AdvTree()
        Me.NodeConnector1 = New DevComponents.AdvTree.NodeConnector()
        Me.ElementStyle1 = New DevComponents.DotNetBar.ElementStyle()
        Me.tabiCode_bundle = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.pnlSk = New DevComponents.DotNetBar.TabControlPanel()
        Me.SkSearch = New pelnodexControls.UserSkSearch()
        Me.tabiCode_sk = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.ctmsConsult = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiConsult전체선택 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiConsult전체취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiConsult선택체크 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiConsult선택취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.tsmiConsult전체이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiConsult선택이동 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx2.SuspendLayout()
        CType(Me.ContextMenuBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DateInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx4.SuspendLayout()
        CType(Me.XtraTabControls, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControls.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.pnlPRNspr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.tabList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabList.SuspendLayout()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.spr_IbwonList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_IbwonList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        CType(Me.adt_BsList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        CType(Me.spr_ConsultList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_ConsultList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_BatchIbWon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_BatchIbWon_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabCode, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCode.SuspendLayout()
        Me.pnlYs.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.adt_BatchCodeList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSk.SuspendLayout()
        Me.ctmsConsult.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx2.Controls.Add(Me.LabelX2)
        Me.PanelEx2.Controls.Add(Me.cmbCorona)
        Me.PanelEx2.Controls.Add(Me.ContextMenuBar1)
        Me.PanelEx2.Controls.Add(Me.txt_yewe)
        Me.PanelEx2.Controls.Add(Me.btnBase)
        Me.PanelEx2.Controls.Add(Me.btnCancel)
        Me.PanelEx2.Controls.Add(Me.btnSave)
        Me.PanelEx2.Controls.Add(Me.btnExit)
        Me.PanelEx2.Controls.Add(Me.chk_Duplicate)
        Me.PanelEx2.Controls.Add(Me.DateInput)
        Me.PanelEx2.Controls.Add(Me.com_jinchal)
        Me.PanelEx2.Controls.Add(Me.LabelX5)
        Me.PanelEx2.Controls.Add(Me.LabelX4)
        Me.PanelEx2.Controls.Add(Me.com_bydong)
        Me.PanelEx2.Controls.Add(Me.LabelX1)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1280, 38)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 100
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(615, 9)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(54, 18)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 91
        Me.LabelX2.Text = "대상"
        '
        'cmbCorona
        '
        Me.cmbCorona.DisplayMember = "Text"
        Me.cmbCorona.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbCorona.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCorona.DropDownWidth = 260
        Me.cmbCorona.FormattingEnabled = True
        Me.cmbCorona.ItemHeight = 16
        Me.cmbCorona.Location = New System.Drawing.Point(675, 7)
        Me.cmbCorona.Name = "cmbCorona"
        Me.cmbCorona.Size = New System.Drawing.Size(201, 22)
        Me.cmbCorona.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbCorona.TabIndex = 90
        '
        'ContextMenuBar1
        '
        Me.ContextMenuBar1.AntiAlias = True
        Me.ContextMenuBar1.DockSide = DevComponents.DotNetBar.eDockSide.Document
        Me.ContextMenuBar1.Font = New System.Drawing.Font("맑은 고딕", 9.0!)
        Me.ContextMenuBar1.IsMaximized = False
        Me.ContextMenuBar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.pop_NameList, Me.pop_BscodeList, Me.pop_ChkList})
        Me.ContextMenuBar1.Location = New System.Drawing.Point(624, 21)
        Me.ContextMenuBar1.Name = "ContextMenuBar1"
        Me.ContextMenuBar1.Size = New System.Drawing.Size(409, 27)
        Me.ContextMenuBar1.Stretch = True
        Me.ContextMenuBar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ContextMenuBar1.TabIndex = 0
        Me.ContextMenuBar1.TabStop = False
        Me.ContextMenuBar1.Text = "ContextMenuBar1"
        '
        'pop_NameList
        '
        Me.pop_NameList.AutoExpandOnClick = True
        Me.pop_NameList.Name = "pop_NameList"
        Me.pop_NameList.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_PIAll, Me.btn_PICancel, Me.선택체크, Me.선택체크취소, Me.btn_PIMoveAll, Me.btn_PIMoveSel})
        Me.pop_NameList.Text = "환자별"
        '
        'btn_PIAll
        '
        Me.btn_PIAll.Name = "btn_PIAll"
        Me.btn_PIAll.Text = "전체선택"
        '
        'btn_PICancel
        '
        Me.btn_PICancel.Name = "btn_PICancel"
        Me.btn_PICancel.Text = "전체취소"
        '
        '선택체크
        '
        Me.선택체크.BeginGroup = True
        Me.선택체크.Name = "선택체크"
        Me.선택체크.Text = "선택체크"
        '
        '선택체크취소
        '
        Me.선택체크취소.Name = "선택체크취소"
        Me.선택체크취소.Text = "선택체크취소"
        '
        'btn_PIMoveAll
        '
        Me.btn_PIMoveAll.BeginGroup = True
        Me.btn_PIMoveAll.Name = "btn_PIMoveAll"
        Me.btn_PIMoveAll.Text = "전체이동"
        '
        'btn_PIMoveSel
        '
        Me.btn_PIMoveSel.Name = "btn_PIMoveSel"
        Me.btn_PIMoveSel.Text = "선택이동"
        '
        'pop_BscodeList
        '
        Me.pop_BscodeList.AutoExpandOnClick = True
        Me.pop_BscodeList.Name = "pop_BscodeList"
        Me.pop_BscodeList.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn전체선택, Me.btn전체취소, Me.btn병동전체선택, Me.btn병동전체취소, Me.btn병실전체선택, Me.btn병실전체취소, Me.btn전체이동, Me.btn선택이동, Me.btn병동전체이동, Me.btn병실전체이동})
        Me.pop_BscodeList.Text = "병동별"
        '
        'btn전체선택
        '
        Me.btn전체선택.Name = "btn전체선택"
        Me.btn전체선택.Text = "전체선택"
        '
        'btn전체취소
        '
        Me.btn전체취소.Name = "btn전체취소"
        Me.btn전체취소.Text = "전체취소"
        '
        'btn병동전체선택
        '
        Me.btn병동전체선택.BeginGroup = True
        Me.btn병동전체선택.Enabled = False
        Me.btn병동전체선택.Name = "btn병동전체선택"
        Me.btn병동전체선택.Text = "병동전체선택"
        '
        'btn병동전체취소
        '
        Me.btn병동전체취소.Enabled = False
        Me.btn병동전체취소.Name = "btn병동전체취소"
        Me.btn병동전체취소.Text = "병동전체취소"
        '
        'btn병실전체선택
        '
        Me.btn병실전체선택.BeginGroup = True
        Me.btn병실전체선택.Enabled = False
        Me.btn병실전체선택.Name = "btn병실전체선택"
        Me.btn병실전체선택.Text = "병실전체선택"
        '
        'btn병실전체취소
        '
        Me.btn병실전체취소.Enabled = False
        Me.btn병실전체취소.Name = "btn병실전체취소"
        Me.btn병실전체취소.Text = "병실전체취소"
        '
        'btn전체이동
        '
        Me.btn전체이동.BeginGroup = True
        Me.btn전체이동.Name = "btn전체이동"
        Me.btn전체이동.Text = "전체이동"
        '
        'btn선택이동
        '
        Me.btn선택이동.Name = "btn선택이동"
        Me.btn선택이동.Text = "선택이동"
        '
        'btn병동전체이동
        '
        Me.btn병동전체이동.Enabled = False
        Me.btn병동전체이동.Name = "btn병동전체이동"
        Me.btn병동전체이동.Text = "병동전체이동"
        '
        'btn병실전체이동
        '
        Me.btn병실전체이동.Enabled = False
        Me.btn병실전체이동.Name = "btn병실전체이동"
        Me.btn병실전체이동.Text = "병실전체이동"
        '
        'pop_ChkList
        '
        Me.pop_ChkList.AutoExpandOnClick = True
        Me.pop_ChkList.Name = "pop_ChkList"
        Me.pop_ChkList.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn_AllDelet, Me.btn_SelectDelet})
        Me.pop_ChkList.Text = "선택리스트"
        '
        'btn_AllDelet
        '
        Me.btn_AllDelet.Name = "btn_AllDelet"
        Me.btn_AllDelet.Text = "전체삭제"
        '
        'btn_SelectDelet
        '
        Me.btn_SelectDelet.Name = "btn_SelectDelet"
        Me.btn_SelectDelet.Text = "선택삭제"
        '
        'txt_yewe
        '
        Me.txt_yewe.Border.Class = "TextBoxBorder"
        Me.txt_yewe.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txt_yewe.Enabled = False
        Me.txt_yewe.Location = New System.Drawing.Point(582, 6)
        Me.txt_yewe.Name = "txt_yewe"
        Me.txt_yewe.PreventEnterBeep = True
        Me.txt_yewe.Size = New System.Drawing.Size(27, 21)
        Me.txt_yewe.TabIndex = 88
        Me.txt_yewe.Text = "*"
        Me.txt_yewe.Visible = False
        '
        'btnBase
        '
        Me.btnBase.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBase.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnBase.Location = New System.Drawing.Point(974, 3)
        Me.btnBase.Name = "btnBase"
        Me.btnBase.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnBase.Size = New System.Drawing.Size(75, 31)
        Me.btnBase.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnBase.Symbol = ChrW(&HF00B)
        Me.btnBase.SymbolSize = 15.0!
        Me.btnBase.TabIndex = 87
        Me.btnBase.Text = "기초"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Location = New System.Drawing.Point(1126, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel.Size = New System.Drawing.Size(75, 31)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 15.0!
        Me.btnCancel.TabIndex = 86
        Me.btnCancel.Text = "취소"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Location = New System.Drawing.Point(1050, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSave.Size = New System.Drawing.Size(75, 31)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnSave.Symbol = ChrW(&HF0C7)
        Me.btnSave.SymbolSize = 15.0!
        Me.btnSave.TabIndex = 85
        Me.btnSave.Text = "저장"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(1202, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(75, 31)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 84
        Me.btnExit.Text = "종료"
        '
        'chk_Duplicate
        '
        Me.chk_Duplicate.AutoSize = True
        '
        '
        '
        Me.chk_Duplicate.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Duplicate.Location = New System.Drawing.Point(500, 9)
        Me.chk_Duplicate.Name = "chk_Duplicate"
        Me.chk_Duplicate.Size = New System.Drawing.Size(76, 18)
        Me.chk_Duplicate.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chk_Duplicate.TabIndex = 63
        Me.chk_Duplicate.Text = "중복전송"
        '
        'DateInput
        '
        '
        '
        '
        Me.DateInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.DateInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.DateInput.ButtonDropDown.Visible = True
        Me.DateInput.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.DateInput.IsPopupCalendarOpen = False
        Me.DateInput.Location = New System.Drawing.Point(378, 7)
        '
        '
        '
        Me.DateInput.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.DateInput.MonthCalendar.ClearButtonVisible = True
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.DateInput.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.DateInput.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.DateInput.MonthCalendar.TodayButtonVisible = True
        Me.DateInput.Name = "DateInput"
        Me.DateInput.Size = New System.Drawing.Size(116, 21)
        Me.DateInput.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.DateInput.TabIndex = 62
        '
        'com_jinchal
        '
        Me.com_jinchal.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.com_jinchal.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_jinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_jinchal.DropDownHeight = 200
        Me.com_jinchal.DropDownWidth = 150
        Me.com_jinchal.FormattingEnabled = True
        Me.com_jinchal.IntegralHeight = False
        Me.com_jinchal.ItemHeight = 16
        Me.com_jinchal.Location = New System.Drawing.Point(235, 6)
        Me.com_jinchal.Name = "com_jinchal"
        Me.com_jinchal.Size = New System.Drawing.Size(85, 22)
        Me.com_jinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_jinchal.TabIndex = 61
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.FontBold = True
        Me.LabelX5.ForeColor = System.Drawing.Color.Black
        Me.LabelX5.Location = New System.Drawing.Point(326, 9)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(54, 18)
        Me.LabelX5.Symbol = ChrW(&HF0DA)
        Me.LabelX5.SymbolSize = 10.0!
        Me.LabelX5.TabIndex = 60
        Me.LabelX5.Text = "일자"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(170, 9)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(67, 18)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 60
        Me.LabelX4.Text = "진료실"
        '
        'com_bydong
        '
        Me.com_bydong.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.com_bydong.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_bydong.DisplayMember = "bsb_stationname"
        Me.com_bydong.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_bydong.DropDownColumns = "bsb_station,bsb_stationname"
        Me.com_bydong.DropDownColumnsHeaders = "코드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "명칭"
        Me.com_bydong.DropDownHeight = 150
        Me.com_bydong.DropDownWidth = 150
        Me.com_bydong.FormattingEnabled = True
        Me.com_bydong.IntegralHeight = False
        Me.com_bydong.ItemHeight = 16
        Me.com_bydong.Location = New System.Drawing.Point(64, 6)
        Me.com_bydong.Name = "com_bydong"
        Me.com_bydong.Size = New System.Drawing.Size(100, 22)
        Me.com_bydong.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.com_bydong.TabIndex = 61
        Me.com_bydong.ValueMember = "bsb_station"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(12, 9)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(54, 18)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 60
        Me.LabelX1.Text = "병동"
        '
        'pnlBar
        '
        Me.pnlBar.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlBar.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlBar.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlBar.Location = New System.Drawing.Point(12, 68)
        Me.pnlBar.Name = "pnlBar"
        Me.pnlBar.Size = New System.Drawing.Size(399, 123)
        Me.pnlBar.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlBar.Style.BackColor1.Color = System.Drawing.Color.DimGray
        Me.pnlBar.Style.BackColor2.Color = System.Drawing.Color.Silver
        Me.pnlBar.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlBar.Style.BorderColor.Color = System.Drawing.Color.Black
        Me.pnlBar.Style.BorderWidth = 5
        Me.pnlBar.Style.Font = New System.Drawing.Font("휴먼모음T", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.pnlBar.Style.ForeColor.Color = System.Drawing.Color.White
        Me.pnlBar.Style.GradientAngle = 90
        Me.pnlBar.Style.WordWrap = True
        Me.pnlBar.TabIndex = 414
        Me.pnlBar.Text = "데이터를 저장중 입니다."
        Me.pnlBar.Visible = False
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx4.Controls.Add(Me.XtraTabControls)
        Me.PanelEx4.Controls.Add(Me.Splitter4)
        Me.PanelEx4.Controls.Add(Me.Splitter3)
        Me.PanelEx4.Controls.Add(Me.Panel1)
        Me.PanelEx4.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx4.Location = New System.Drawing.Point(411, 38)
        Me.PanelEx4.Name = "PanelEx4"
        Me.PanelEx4.Size = New System.Drawing.Size(869, 892)
        Me.PanelEx4.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx4.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx4.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx4.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx4.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx4.Style.GradientAngle = 90
        Me.PanelEx4.TabIndex = 113
        Me.PanelEx4.Text = "PanelEx4"
        '
        'XtraTabControls
        '
        Me.XtraTabControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControls.Location = New System.Drawing.Point(0, 391)
        Me.XtraTabControls.Name = "XtraTabControls"
        Me.XtraTabControls.SelectedTabPage = Me.XtraTabPage2
        Me.XtraTabControls.Size = New System.Drawing.Size(869, 501)
        Me.XtraTabControls.TabIndex = 22
        Me.XtraTabControls.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.pnlPRNspr)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(867, 477)
        Me.XtraTabPage2.Text = "PRN오더"
        '
        'pnlPRNspr
        '
        Me.pnlPRNspr.Appearance.BackColor = System.Drawing.Color.White
        Me.pnlPRNspr.Appearance.Options.UseBackColor = True
        Me.pnlPRNspr.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlPRNspr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPRNspr.Location = New System.Drawing.Point(0, 0)
        Me.pnlPRNspr.Name = "pnlPRNspr"
        Me.pnlPRNspr.Size = New System.Drawing.Size(867, 477)
        Me.pnlPRNspr.TabIndex = 23
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.pnlCb)
        Me.XtraTabPage1.Controls.Add(Me.pnlCBSk)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(867, 477)
        Me.XtraTabPage1.Text = "일괄처방"
        '
        'pnlCb
        '
        Me.pnlCb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCb.Location = New System.Drawing.Point(0, 203)
        Me.pnlCb.Name = "pnlCb"
        Me.pnlCb.Size = New System.Drawing.Size(867, 274)
        Me.pnlCb.TabIndex = 21
        '
        'pnlCBSk
        '
        Me.pnlCBSk.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCBSk.Location = New System.Drawing.Point(0, 0)
        Me.pnlCBSk.Name = "pnlCBSk"
        Me.pnlCBSk.Size = New System.Drawing.Size(867, 203)
        Me.pnlCBSk.TabIndex = 19
        '
        'Splitter4
        '
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Location = New System.Drawing.Point(0, 388)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(869, 3)
        Me.Splitter4.TabIndex = 20
        Me.Splitter4.TabStop = False
        '
        'Splitter3
        '
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Location = New System.Drawing.Point(0, 385)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(869, 3)
        Me.Splitter3.TabIndex = 18
        Me.Splitter3.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.tabList)
        Me.Panel1.Controls.Add(Me.Splitter2)
        Me.Panel1.Controls.Add(Me.spr_BatchIbWon)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(869, 385)
        Me.Panel1.TabIndex = 17
        '
        'tabList
        '
        Me.tabList.BackColor = System.Drawing.Color.Transparent
        Me.tabList.CanReorderTabs = False
        Me.tabList.Controls.Add(Me.TabControlPanel3)
        Me.tabList.Controls.Add(Me.TabControlPanel1)
        Me.tabList.Controls.Add(Me.TabControlPanel4)
        Me.tabList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabList.Location = New System.Drawing.Point(0, 0)
        Me.tabList.Name = "tabList"
        Me.tabList.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabList.SelectedTabIndex = 0
        Me.tabList.Size = New System.Drawing.Size(462, 385)
        Me.tabList.TabIndex = 0
        Me.tabList.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.tabList.Tabs.Add(Me.TabItem3)
        Me.tabList.Tabs.Add(Me.TabItem4)
        Me.tabList.Tabs.Add(Me.TabItem5)
        Me.tabList.Text = "TabControl2"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.Controls.Add(Me.spr_IbwonList)
        Me.TabControlPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(462, 359)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TabItem3
        '
        'spr_IbwonList
        '
        Me.spr_IbwonList.AccessibleDescription = "spr_IbwonList, 환자별, Row 0, Column 0, "
        Me.spr_IbwonList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr_IbwonList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_IbwonList.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_IbwonList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_IbwonList.HorizontalScrollBar.Name = ""
        Me.spr_IbwonList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.spr_IbwonList.Location = New System.Drawing.Point(1, 1)
        Me.spr_IbwonList.Name = "spr_IbwonList"
        Me.spr_IbwonList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_IbwonList_Sheet1})
        Me.spr_IbwonList.Size = New System.Drawing.Size(460, 357)
        Me.spr_IbwonList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_IbwonList.TabIndex = 2
        '
        'spr_IbwonList_Sheet1
        '
        Me.spr_IbwonList_Sheet1.Reset()
        Me.spr_IbwonList_Sheet1.SheetName = "환자별"
        Me.spr_IbwonList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_IbwonList_Sheet1.ColumnCount = 13
        Me.spr_IbwonList_Sheet1.RowCount = 50
        Me.spr_IbwonList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_IbwonList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_IbwonList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_IbwonList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_IbwonList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_IbwonList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_IbwonList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_IbwonList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_IbwonList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_IbwonList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "유형"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "수진자명"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "성"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "나이"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "병실"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "진료실"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "사"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "입원일자"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "퇴원일자"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Jinchal"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "Yuhyung"
        Me.spr_IbwonList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_IbwonList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_IbwonList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_IbwonList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_IbwonList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.Columns.Get(0).CellType = CheckBoxCellType1
        Me.spr_IbwonList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(0).Label = " "
        Me.spr_IbwonList_Sheet1.Columns.Get(0).Locked = False
        Me.spr_IbwonList_Sheet1.Columns.Get(0).Tag = "C"
        Me.spr_IbwonList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(0).Width = 19.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.spr_IbwonList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.spr_IbwonList_Sheet1.Columns.Get(1).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.spr_IbwonList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(1).Width = 66.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.spr_IbwonList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(2).Label = "유형"
        Me.spr_IbwonList_Sheet1.Columns.Get(2).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(2).Tag = "유형"
        Me.spr_IbwonList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(2).Width = 36.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.spr_IbwonList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(3).Label = "수진자명"
        Me.spr_IbwonList_Sheet1.Columns.Get(3).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(3).Tag = "수진자명"
        Me.spr_IbwonList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(3).Width = 55.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.spr_IbwonList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(4).Label = "성"
        Me.spr_IbwonList_Sheet1.Columns.Get(4).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(4).Tag = "성"
        Me.spr_IbwonList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(4).Width = 19.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.spr_IbwonList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(5).Label = "나이"
        Me.spr_IbwonList_Sheet1.Columns.Get(5).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(5).Tag = "나이"
        Me.spr_IbwonList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(5).Width = 31.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.spr_IbwonList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(6).Label = "병실"
        Me.spr_IbwonList_Sheet1.Columns.Get(6).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(6).Tag = "병실"
        Me.spr_IbwonList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(6).Width = 77.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.spr_IbwonList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(7).Label = "진료실"
        Me.spr_IbwonList_Sheet1.Columns.Get(7).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(7).Tag = "진료실"
        Me.spr_IbwonList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(7).Width = 70.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.spr_IbwonList_Sheet1.Columns.Get(8).Label = "사"
        Me.spr_IbwonList_Sheet1.Columns.Get(8).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(8).Tag = "사"
        Me.spr_IbwonList_Sheet1.Columns.Get(8).Width = 19.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.spr_IbwonList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(9).Label = "입원일자"
        Me.spr_IbwonList_Sheet1.Columns.Get(9).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(9).Tag = "입원일자"
        Me.spr_IbwonList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(9).Width = 90.0!
        Me.spr_IbwonList_Sheet1.Columns.Get(10).CellType = TextCellType10
        Me.spr_IbwonList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(10).Label = "퇴원일자"
        Me.spr_IbwonList_Sheet1.Columns.Get(10).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(10).Tag = "퇴원일자"
        Me.spr_IbwonList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_IbwonList_Sheet1.Columns.Get(10).Width = 86.0!
        TextCellType11.ReadOnly = True
        Me.spr_IbwonList_Sheet1.Columns.Get(11).CellType = TextCellType11
        Me.spr_IbwonList_Sheet1.Columns.Get(11).Label = "Jinchal"
        Me.spr_IbwonList_Sheet1.Columns.Get(11).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(11).Tag = "Jinchal"
        TextCellType12.ReadOnly = True
        Me.spr_IbwonList_Sheet1.Columns.Get(12).CellType = TextCellType12
        Me.spr_IbwonList_Sheet1.Columns.Get(12).Label = "Yuhyung"
        Me.spr_IbwonList_Sheet1.Columns.Get(12).Locked = True
        Me.spr_IbwonList_Sheet1.Columns.Get(12).Tag = "Yuhyung"
        Me.spr_IbwonList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.DefaultStyle.Locked = False
        Me.spr_IbwonList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_IbwonList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_IbwonList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_IbwonList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_IbwonList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_IbwonList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_IbwonList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_IbwonList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_IbwonList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_IbwonList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_IbwonList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_IbwonList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_IbwonList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_IbwonList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_IbwonList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_IbwonList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_IbwonList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_IbwonList_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_IbwonList_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_IbwonList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_IbwonList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_IbwonList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabItem3
        '
        Me.TabItem3.AttachedControl = Me.TabControlPanel1
        Me.TabItem3.Name = "TabItem3"
        Me.TabItem3.Text = "환자별"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.adt_BsList)
        Me.TabControlPanel3.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(462, 359)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 5
        Me.TabControlPanel3.TabItem = Me.TabItem4
        '
        'adt_BsList
        '
        Me.adt_BsList.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.adt_BsList.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.adt_BsList.BackgroundStyle.Class = "TreeBorderKey"
        Me.adt_BsList.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.adt_BsList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.adt_BsList.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.adt_BsList.Location = New System.Drawing.Point(1, 1)
        Me.adt_BsList.Name = "adt_BsList"
        Me.adt_BsList.NodesConnector = Me.NodeConnector2
        Me.adt_BsList.NodeStyle = Me.ElementStyle2
        Me.adt_BsList.PathSeparator = ";"
        Me.adt_BsList.Size = New System.Drawing.Size(460, 357)
        Me.adt_BsList.Styles.Add(Me.ElementStyle2)
        Me.adt_BsList.TabIndex = 1
        Me.adt_BsList.Text = "AdvTree2"
        '
        'NodeConnector2
        '
        Me.NodeConnector2.LineColor = System.Drawing.SystemColors.ControlText
        '
        'ElementStyle2
        '
        Me.ElementStyle2.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ElementStyle2.Name = "ElementStyle2"
        Me.ElementStyle2.TextColor = System.Drawing.SystemColors.ControlText
        '
        'TabItem4
        '
        Me.TabItem4.AttachedControl = Me.TabControlPanel3
        Me.TabItem4.Name = "TabItem4"
        Me.TabItem4.Text = "병동별"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.spr_ConsultList)
        Me.TabControlPanel4.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(462, 359)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 9
        Me.TabControlPanel4.TabItem = Me.TabItem5
        '
        'spr_ConsultList
        '
        Me.spr_ConsultList.AccessibleDescription = "spr_ConsultList, Sheet1, Row 0, Column 0"
        Me.spr_ConsultList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr_ConsultList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_ConsultList.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_ConsultList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_ConsultList.HorizontalScrollBar.Name = ""
        Me.spr_ConsultList.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.spr_ConsultList.Location = New System.Drawing.Point(1, 1)
        Me.spr_ConsultList.Name = "spr_ConsultList"
        Me.spr_ConsultList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_ConsultList_Sheet1})
        Me.spr_ConsultList.Size = New System.Drawing.Size(460, 357)
        Me.spr_ConsultList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_ConsultList.TabIndex = 1
        '
        'spr_ConsultList_Sheet1
        '
        Me.spr_ConsultList_Sheet1.Reset()
        Me.spr_ConsultList_Sheet1.SheetName = "Sheet1"
        Me.spr_ConsultList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_ConsultList_Sheet1.ColumnCount = 13
        Me.spr_ConsultList_Sheet1.RowCount = 50
        Me.spr_ConsultList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_ConsultList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_ConsultList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_ConsultList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_ConsultList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_ConsultList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_ConsultList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_ConsultList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_ConsultList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_ConsultList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = " "
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "유형"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "수진자명"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "성"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "나이"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "병실"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "진료실"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "사"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "입원일자"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "퇴원일자"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "진찰"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "유형"
        Me.spr_ConsultList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_ConsultList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_ConsultList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_ConsultList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_ConsultList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.Columns.Get(0).CellType = CheckBoxCellType2
        Me.spr_ConsultList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(0).Label = " "
        Me.spr_ConsultList_Sheet1.Columns.Get(0).Tag = "C"
        Me.spr_ConsultList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(0).Width = 19.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.spr_ConsultList_Sheet1.Columns.Get(1).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.spr_ConsultList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(1).Width = 66.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(2).Label = "유형"
        Me.spr_ConsultList_Sheet1.Columns.Get(2).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(2).Tag = "유형"
        Me.spr_ConsultList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(2).Width = 36.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(3).Label = "수진자명"
        Me.spr_ConsultList_Sheet1.Columns.Get(3).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(3).Tag = "수진자명"
        Me.spr_ConsultList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(3).Width = 55.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(4).Label = "성"
        Me.spr_ConsultList_Sheet1.Columns.Get(4).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(4).Tag = "성"
        Me.spr_ConsultList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(4).Width = 19.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(5).Label = "나이"
        Me.spr_ConsultList_Sheet1.Columns.Get(5).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(5).Tag = "나이"
        Me.spr_ConsultList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(5).Width = 31.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(6).Label = "병실"
        Me.spr_ConsultList_Sheet1.Columns.Get(6).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(6).Tag = "병실"
        Me.spr_ConsultList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(6).Width = 77.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(7).Label = "진료실"
        Me.spr_ConsultList_Sheet1.Columns.Get(7).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(7).Tag = "진료실"
        Me.spr_ConsultList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(7).Width = 70.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(8).Label = "사"
        Me.spr_ConsultList_Sheet1.Columns.Get(8).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(8).Tag = "사"
        Me.spr_ConsultList_Sheet1.Columns.Get(8).Width = 19.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(9).Label = "입원일자"
        Me.spr_ConsultList_Sheet1.Columns.Get(9).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(9).Tag = "입원일자"
        Me.spr_ConsultList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(9).Width = 90.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(10).Label = "퇴원일자"
        Me.spr_ConsultList_Sheet1.Columns.Get(10).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(10).Tag = "퇴원일자"
        Me.spr_ConsultList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(10).Width = 86.0!
        Me.spr_ConsultList_Sheet1.Columns.Get(11).CellType = TextCellType14
        Me.spr_ConsultList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_ConsultList_Sheet1.Columns.Get(11).Label = "진찰"
        Me.spr_ConsultList_Sheet1.Columns.Get(11).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(11).Tag = "진찰"
        Me.spr_ConsultList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.Columns.Get(12).CellType = TextCellType14
        Me.spr_ConsultList_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.spr_ConsultList_Sheet1.Columns.Get(12).Label = "유형"
        Me.spr_ConsultList_Sheet1.Columns.Get(12).Locked = True
        Me.spr_ConsultList_Sheet1.Columns.Get(12).Tag = "유형"
        Me.spr_ConsultList_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_ConsultList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.DefaultStyle.Locked = False
        Me.spr_ConsultList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_ConsultList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_ConsultList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_ConsultList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_ConsultList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_ConsultList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_ConsultList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_ConsultList_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_ConsultList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_ConsultList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_ConsultList_Sheet1.Protect = True
        Me.spr_ConsultList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_ConsultList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_ConsultList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_ConsultList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_ConsultList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_ConsultList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_ConsultList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_ConsultList_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_ConsultList_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_ConsultList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_ConsultList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_ConsultList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TabItem5
        '
        Me.TabItem5.AttachedControl = Me.TabControlPanel4
        Me.TabItem5.Name = "TabItem5"
        Me.TabItem5.Text = "Consult"
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter2.Location = New System.Drawing.Point(462, 0)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(3, 385)
        Me.Splitter2.TabIndex = 1
        Me.Splitter2.TabStop = False
        '
        'spr_BatchIbWon
        '
        Me.spr_BatchIbWon.AccessibleDescription = ""
        Me.spr_BatchIbWon.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr_BatchIbWon.Dock = System.Windows.Forms.DockStyle.Right
        Me.spr_BatchIbWon.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_BatchIbWon.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_BatchIbWon.HorizontalScrollBar.Name = ""
        Me.spr_BatchIbWon.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer3
        Me.spr_BatchIbWon.Location = New System.Drawing.Point(465, 0)
        Me.spr_BatchIbWon.Name = "spr_BatchIbWon"
        Me.spr_BatchIbWon.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_BatchIbWon_Sheet1})
        Me.spr_BatchIbWon.Size = New System.Drawing.Size(404, 385)
        Me.spr_BatchIbWon.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_BatchIbWon.TabIndex = 419
        '
        'spr_BatchIbWon_Sheet1
        '
        Me.spr_BatchIbWon_Sheet1.Reset()
        Me.spr_BatchIbWon_Sheet1.SheetName = "Sheet1"
        Me.spr_BatchIbWon_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_BatchIbWon_Sheet1.ColumnCount = 12
        Me.spr_BatchIbWon_Sheet1.RowCount = 0
        Me.spr_BatchIbWon_Sheet1.ActiveColumnIndex = -1
        Me.spr_BatchIbWon_Sheet1.ActiveRowIndex = -1
        Me.spr_BatchIbWon_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_BatchIbWon_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BatchIbWon_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_BatchIbWon_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_BatchIbWon_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BatchIbWon_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BatchIbWon_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_BatchIbWon_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BatchIbWon_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BatchIbWon_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "차트번호"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "유형"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "나이"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "병실"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "진료실"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "사"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "입원일자"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "퇴원일자"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "Jinchal"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "Yuhyung"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.Columns.Get(0).CellType = TextCellType15
        Me.spr_BatchIbWon_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(0).Label = "차트번호"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(0).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(0).Tag = "차트번호"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(0).Width = 66.0!
        Me.spr_BatchIbWon_Sheet1.Columns.Get(1).CellType = TextCellType16
        Me.spr_BatchIbWon_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(1).Label = "유형"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(1).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(1).Tag = "유형"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(1).Width = 36.0!
        Me.spr_BatchIbWon_Sheet1.Columns.Get(2).CellType = TextCellType17
        Me.spr_BatchIbWon_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(2).Label = "수진자명"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(2).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(2).Width = 55.0!
        Me.spr_BatchIbWon_Sheet1.Columns.Get(3).CellType = TextCellType18
        Me.spr_BatchIbWon_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(3).Label = "성"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(3).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(3).Tag = "성"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(3).Width = 19.0!
        Me.spr_BatchIbWon_Sheet1.Columns.Get(4).CellType = TextCellType19
        Me.spr_BatchIbWon_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(4).Label = "나이"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(4).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(4).Tag = "나이"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(4).Width = 31.0!
        Me.spr_BatchIbWon_Sheet1.Columns.Get(5).CellType = TextCellType20
        Me.spr_BatchIbWon_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(5).Label = "병실"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(5).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(5).Tag = "병실"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(5).Width = 77.0!
        Me.spr_BatchIbWon_Sheet1.Columns.Get(6).CellType = TextCellType21
        Me.spr_BatchIbWon_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(6).Label = "진료실"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(6).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(6).Tag = "진료실"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(6).Width = 70.0!
        Me.spr_BatchIbWon_Sheet1.Columns.Get(7).CellType = TextCellType22
        Me.spr_BatchIbWon_Sheet1.Columns.Get(7).Label = "사"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(7).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(7).Tag = "사"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(7).Width = 19.0!
        Me.spr_BatchIbWon_Sheet1.Columns.Get(8).CellType = TextCellType23
        Me.spr_BatchIbWon_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(8).Label = "입원일자"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(8).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(8).Tag = "입원일자"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(8).Width = 90.0!
        Me.spr_BatchIbWon_Sheet1.Columns.Get(9).CellType = TextCellType24
        Me.spr_BatchIbWon_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(9).Label = "퇴원일자"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(9).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(9).Tag = "퇴원일자"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_BatchIbWon_Sheet1.Columns.Get(9).Width = 86.0!
        TextCellType25.ReadOnly = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(10).CellType = TextCellType25
        Me.spr_BatchIbWon_Sheet1.Columns.Get(10).Label = "Jinchal"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(10).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(10).Tag = "Jinchal"
        TextCellType26.ReadOnly = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(11).CellType = TextCellType26
        Me.spr_BatchIbWon_Sheet1.Columns.Get(11).Label = "Yuhyung"
        Me.spr_BatchIbWon_Sheet1.Columns.Get(11).Locked = True
        Me.spr_BatchIbWon_Sheet1.Columns.Get(11).Tag = "Yuhyung"
        Me.spr_BatchIbWon_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.DefaultStyle.Locked = False
        Me.spr_BatchIbWon_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_BatchIbWon_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BatchIbWon_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_BatchIbWon_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_BatchIbWon_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BatchIbWon_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BatchIbWon_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_BatchIbWon_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BatchIbWon_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BatchIbWon_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_BatchIbWon_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_BatchIbWon_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BatchIbWon_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_BatchIbWon_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_BatchIbWon_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BatchIbWon_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_BatchIbWon_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_BatchIbWon_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_BatchIbWon_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_BatchIbWon_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_BatchIbWon_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_BatchIbWon_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'tabCode
        '
        Me.tabCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(217, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.tabCode.CanReorderTabs = False
        Me.tabCode.Controls.Add(Me.TabControlPanel2)
        Me.tabCode.Controls.Add(Me.pnlSk)
        Me.tabCode.Controls.Add(Me.pnlYs)
        Me.tabCode.Dock = System.Windows.Forms.DockStyle.Left
        Me.tabCode.Location = New System.Drawing.Point(0, 38)
        Me.tabCode.Name = "tabCode"
        Me.tabCode.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tabCode.SelectedTabIndex = 0
        Me.tabCode.Size = New System.Drawing.Size(408, 892)
        Me.tabCode.TabIndex = 2
        Me.tabCode.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.tabCode.Tabs.Add(Me.tabiCode_ys)
        Me.tabCode.Tabs.Add(Me.tabiCode_bundle)
        Me.tabCode.Tabs.Add(Me.tabiCode_sk)
        Me.tabCode.Text = "TabControl1"
        '
        'pnlYs
        '
        Me.pnlYs.Controls.Add(Me.pnlBar)
        Me.pnlYs.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlYs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlYs.Location = New System.Drawing.Point(0, 26)
        Me.pnlYs.Name = "pnlYs"
        Me.pnlYs.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlYs.Size = New System.Drawing.Size(408, 866)
        Me.pnlYs.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlYs.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlYs.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlYs.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.pnlYs.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.pnlYs.Style.GradientAngle = 90
        Me.pnlYs.TabIndex = 1
        Me.pnlYs.TabItem = Me.tabiCode_ys
        '
        'tabiCode_ys
        '
        Me.tabiCode_ys.AttachedControl = Me.pnlYs
        Me.tabiCode_ys.Name = "tabiCode_ys"
        Me.tabiCode_ys.Text = "약수가"
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.adt_BatchCodeList)
        Me.TabControlPanel2.DisabledBackColor = System.Drawing.Color.Empty
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 26)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(408, 866)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 5
        Me.TabControlPanel2.TabItem = Me.tabiCode_bundle
        '
        'adt_BatchCodeList
        '
        Me.adt_BatchCodeList.AccessibleRole = System.Windows.Forms.AccessibleRole.Outline
        Me.adt_BatchCodeList.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.adt_BatchCodeList.BackgroundStyle.Class = "TreeBorderKey"
        Me.adt_BatchCodeList.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.adt_BatchCodeList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.adt_BatchCodeList.LicenseKey = "F962CEC7-CD8F-4911-A9E9-CAB39962FC1F"
        Me.adt_BatchCodeList.Location = New System.Drawing.Point(1, 1)
        Me.adt_BatchCodeList.Name = "adt_BatchCodeList"
        Me.adt_BatchCodeList.NodesConnector = Me.NodeConnector1
        Me.adt_BatchCodeList.NodeStyle = Me.ElementStyle1
        Me.adt_BatchCodeList.PathSeparator = ";"
        Me.adt_BatchCodeList.Size = New System.Drawing.Size(406, 864)
        Me.adt_BatchCodeList.Styles.Add(Me.ElementStyle1)
        Me.adt_BatchCodeList.TabIndex = 1
        Me.adt_BatchCodeList.Text = "AdvTree1"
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
        'tabiCode_bundle
        '
        Me.tabiCode_bundle.AttachedControl = Me.TabControlPanel2
        Me.tabiCode_bundle.Name = "tabiCode_bundle"
        Me.tabiCode_bundle.Text = "일괄묶음"
        '
        'pnlSk
        '
        Me.pnlSk.Controls.Add(Me.SkSearch)
        Me.pnlSk.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlSk.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSk.Location = New System.Drawing.Point(0, 26)
        Me.pnlSk.Name = "pnlSk"
        Me.pnlSk.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlSk.Size = New System.Drawing.Size(408, 866)
        Me.pnlSk.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(142, Byte), Integer), CType(CType(179, Byte), Integer), CType(CType(231, Byte), Integer))
        Me.pnlSk.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSk.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlSk.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(59, Byte), Integer), CType(CType(97, Byte), Integer), CType(CType(156, Byte), Integer))
        Me.pnlSk.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
            Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.pnlSk.Style.GradientAngle = 90
        Me.pnlSk.TabIndex = 9
        Me.pnlSk.TabItem = Me.tabiCode_sk
        '
        'SkSearch
        '
        Me.SkSearch.BackColor = System.Drawing.Color.White
        Me.SkSearch.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SkSearch.Location = New System.Drawing.Point(1, 1)
        Me.SkSearch.Name = "SkSearch"
        Me.SkSearch.Size = New System.Drawing.Size(406, 864)
        Me.SkSearch.TabIndex = 0
        '
        'tabiCode_sk
        '
        Me.tabiCode_sk.AttachedControl = Me.pnlSk
        Me.tabiCode_sk.Name = "tabiCode_sk"
        Me.tabiCode_sk.Text = "상병"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(408, 38)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 892)
        Me.Splitter1.TabIndex = 126
        Me.Splitter1.TabStop = False
        '
        'ctmsConsult
        '
        Me.ctmsConsult.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiConsult전체선택, Me.tsmiConsult전체취소, Me.ToolStripSeparator2, Me.tsmiConsult선택체크, Me.tsmiConsult선택취소, Me.ToolStripSeparator1, Me.tsmiConsult전체이동, Me.tsmiConsult선택이동})
        Me.ctmsConsult.Name = "ctmsConsult"
        Me.ctmsConsult.Size = New System.Drawing.Size(123, 148)
        '
        'tsmiConsult전체선택
        '
        Me.tsmiConsult전체선택.Name = "tsmiConsult전체선택"
        Me.tsmiConsult전체선택.Size = New System.Drawing.Size(122, 22)
        Me.tsmiConsult전체선택.Text = "전체선택"
        '
        'tsmiConsult전체취소
        '
        Me.tsmiConsult전체취소.Name = "tsmiConsult전체취소"
        Me.tsmiConsult전체취소.Size = New System.Drawing.Size(122, 22)
        Me.tsmiConsult전체취소.Text = "전체취소"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(119, 6)
        '
        'tsmiConsult선택체크
        '
        Me.tsmiConsult선택체크.Name = "tsmiConsult선택체크"
        Me.tsmiConsult선택체크.Size = New System.Drawing.Size(122, 22)
        Me.tsmiConsult선택체크.Text = "선택체크"
        '
        'tsmiConsult선택취소
        '
        Me.tsmiConsult선택취소.Name = "tsmiConsult선택취소"
        Me.tsmiConsult선택취소.Size = New System.Drawing.Size(122, 22)
        Me.tsmiConsult선택취소.Text = "선택취소"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(119, 6)
        '
        'tsmiConsult전체이동
        '
        Me.tsmiConsult전체이동.Name = "tsmiConsult전체이동"
        Me.tsmiConsult전체이동.Size = New System.Drawing.Size(122, 22)
        Me.tsmiConsult전체이동.Text = "전체이동"
        '
        'tsmiConsult선택이동
        '
        Me.tsmiConsult선택이동.Name = "tsmiConsult선택이동"
        Me.tsmiConsult선택이동.Size = New System.Drawing.Size(122, 22)
        Me.tsmiConsult선택이동.Text = "선택이동"
        '
        'frmBatchOrder
        '
        Me.ClientSize = New System.Drawing.Size(1280, 930)
        Me.Controls.Add(Me.PanelEx4)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.tabCode)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(1280, 930)
        Me.Name = "frmBatchOrder"
        Me.Text = "처방일괄입력"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.ContextMenuBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DateInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx4.ResumeLayout(False)
        CType(Me.XtraTabControls, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControls.ResumeLayout(False)
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.pnlPRNspr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        CType(Me.tabList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabList.ResumeLayout(False)
        Me.TabControlPanel1.ResumeLayout(False)
        CType(Me.spr_IbwonList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_IbwonList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        CType(Me.adt_BsList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        CType(Me.spr_ConsultList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_ConsultList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_BatchIbWon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_BatchIbWon_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabCode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCode.ResumeLayout(False)
        Me.pnlYs.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        CType(Me.adt_BatchCodeList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSk.ResumeLayout(False)
        Me.ctmsConsult.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
