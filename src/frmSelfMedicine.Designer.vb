Partial Class frmSelfMedicine
    Inherits DevComponents.DotNetBar.OfficeForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim SuperTabColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabColorTable = New DevComponents.DotNetBar.Rendering.SuperTabColorTable()
        Dim SuperTabLinearGradientColorTable1 As DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable = New DevComponents.DotNetBar.Rendering.SuperTabLinearGradientColorTable()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedRowHeaderRenderer2 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim EnhancedRowHeaderRenderer3 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim GcComboBoxCellType1 As GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType = New GrapeCity.Win.Spread.InputMan.CellType.GcComboBoxCellType()
        Dim DropDownButtonInfo1 As GrapeCity.Win.Spread.InputMan.CellType.DropDownButtonInfo = New GrapeCity.Win.Spread.InputMan.CellType.DropDownButtonInfo()
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType31 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelfMedicine))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.txtBigo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.txtHpCode = New DevExpress.XtraEditors.TextEdit()
        Me.cmbHospital = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblHospital = New DevComponents.DotNetBar.LabelX()
        Me.dtiYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.btnExcel = New DevComponents.DotNetBar.ButtonX()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.txtSuname = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtIbymd = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmdExit = New DevComponents.DotNetBar.ButtonX()
        Me.btn화면저장 = New DevComponents.DotNetBar.ButtonItem()
        Me.btn화면초기화 = New DevComponents.DotNetBar.ButtonItem()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.cmdSave = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.tab_Main = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprHistory = New FarPoint.Win.Spread.FpSpread()
        Me.sprHistory_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel3 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprYakga = New FarPoint.Win.Spread.FpSpread()
        Me.sprYakga_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtSearch_Yakga = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbSearch_Yakga = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.SuperTabItem3 = New DevComponents.DotNetBar.SuperTabItem()
        Me.SuperTabControlPanel1 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.pnl_SkCode = New DevComponents.DotNetBar.PanelEx()
        Me.sprCode = New FarPoint.Win.Spread.FpSpread()
        Me.sprCode_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelEx3 = New DevComponents.DotNetBar.PanelEx()
        Me.optJusa = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCodeName = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.optToYak = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.txtChongto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.sprSelf = New FarPoint.Win.Spread.FpSpread()
        Me.sprSelf_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ctmsMedi = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.의약품정보조회 = New System.Windows.Forms.ToolStripMenuItem()
        Me.약수가코드추가 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RowContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.처방반복방법선택 = New System.Windows.Forms.ToolStripMenuItem()
        Me.지참약이력추가ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PanelEx2.SuspendLayout()
        CType(Me.txtBigo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHpCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbHospital.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tab_Main, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tab_Main.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sprHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprHistory_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControlPanel3.SuspendLayout()
        CType(Me.sprYakga, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprYakga_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuperTabControlPanel1.SuspendLayout()
        Me.pnl_SkCode.SuspendLayout()
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx3.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sprSelf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSelf_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctmsMedi.SuspendLayout()
        Me.RowContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx2.Controls.Add(Me.btnCancel)
        Me.PanelEx2.Controls.Add(Me.txtBigo)
        Me.PanelEx2.Controls.Add(Me.LabelX6)
        Me.PanelEx2.Controls.Add(Me.txtHpCode)
        Me.PanelEx2.Controls.Add(Me.cmbHospital)
        Me.PanelEx2.Controls.Add(Me.lblHospital)
        Me.PanelEx2.Controls.Add(Me.dtiYmd)
        Me.PanelEx2.Controls.Add(Me.btnExcel)
        Me.PanelEx2.Controls.Add(Me.btnPrint)
        Me.PanelEx2.Controls.Add(Me.LabelX4)
        Me.PanelEx2.Controls.Add(Me.txtSuname)
        Me.PanelEx2.Controls.Add(Me.txtIbymd)
        Me.PanelEx2.Controls.Add(Me.txtChart)
        Me.PanelEx2.Controls.Add(Me.cmdExit)
        Me.PanelEx2.Controls.Add(Me.LabelX3)
        Me.PanelEx2.Controls.Add(Me.cmdSave)
        Me.PanelEx2.Controls.Add(Me.LabelX1)
        Me.PanelEx2.Controls.Add(Me.LabelX2)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1256, 66)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 97
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(976, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel.Size = New System.Drawing.Size(66, 56)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnCancel.Symbol = ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 15.0!
        Me.btnCancel.TabIndex = 102
        Me.btnCancel.Text = "취소"
        '
        'txtBigo
        '
        Me.txtBigo.Location = New System.Drawing.Point(463, 38)
        Me.txtBigo.Name = "txtBigo"
        Me.txtBigo.Size = New System.Drawing.Size(308, 18)
        Me.txtBigo.TabIndex = 101
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX6.FontBold = True
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(415, 39)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(54, 18)
        Me.LabelX6.Symbol = ChrW(&HF0DA)
        Me.LabelX6.SymbolSize = 10.0!
        Me.LabelX6.TabIndex = 100
        Me.LabelX6.Text = "비고"
        '
        'txtHpCode
        '
        Me.txtHpCode.Location = New System.Drawing.Point(304, 38)
        Me.txtHpCode.Name = "txtHpCode"
        Me.txtHpCode.Size = New System.Drawing.Size(89, 18)
        Me.txtHpCode.TabIndex = 99
        '
        'cmbHospital
        '
        Me.cmbHospital.Location = New System.Drawing.Point(140, 38)
        Me.cmbHospital.Name = "cmbHospital"
        Me.cmbHospital.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbHospital.Size = New System.Drawing.Size(162, 18)
        Me.cmbHospital.TabIndex = 98
        '
        'lblHospital
        '
        Me.lblHospital.AutoSize = True
        Me.lblHospital.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        '
        '
        '
        Me.lblHospital.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.lblHospital.FontBold = True
        Me.lblHospital.ForeColor = System.Drawing.Color.Black
        Me.lblHospital.Location = New System.Drawing.Point(6, 38)
        Me.lblHospital.Name = "lblHospital"
        Me.lblHospital.Size = New System.Drawing.Size(129, 18)
        Me.lblHospital.Symbol = ChrW(&HF0DA)
        Me.lblHospital.SymbolSize = 10.0!
        Me.lblHospital.TabIndex = 97
        Me.lblHospital.Text = "위탁진료의뢰기관"
        '
        'dtiYmd
        '
        Me.dtiYmd.AllowEmptyState = False
        '
        '
        '
        Me.dtiYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        '
        '
        '
        Me.dtiYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiYmd.ButtonDropDown.Visible = True
        Me.dtiYmd.IsPopupCalendarOpen = False
        Me.dtiYmd.Location = New System.Drawing.Point(646, 9)
        '
        '
        '
        Me.dtiYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.dtiYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.dtiYmd.MonthCalendar.DisplayMonth = New Date(2021, 5, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.dtiYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtiYmd.Name = "dtiYmd"
        Me.dtiYmd.Size = New System.Drawing.Size(125, 21)
        Me.dtiYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.dtiYmd.TabIndex = 96
        '
        'btnExcel
        '
        Me.btnExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExcel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExcel.Location = New System.Drawing.Point(1112, 4)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExcel.Size = New System.Drawing.Size(66, 56)
        Me.btnExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnExcel.Symbol = ChrW(&HF1C3)
        Me.btnExcel.SymbolSize = 15.0!
        Me.btnExcel.TabIndex = 95
        Me.btnExcel.Text = "엑셀"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnPrint.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(1044, 4)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnPrint.Size = New System.Drawing.Size(66, 56)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.btnPrint.Symbol = ChrW(&HF016)
        Me.btnPrint.SymbolSize = 15.0!
        Me.btnPrint.TabIndex = 94
        Me.btnPrint.Text = "출력"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(174, 10)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(79, 18)
        Me.LabelX4.Symbol = ChrW(&HF0DA)
        Me.LabelX4.SymbolSize = 10.0!
        Me.LabelX4.TabIndex = 93
        Me.LabelX4.Text = "수진자명"
        '
        'txtSuname
        '
        Me.txtSuname.Border.Class = "TextBoxBorder"
        Me.txtSuname.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtSuname.Location = New System.Drawing.Point(256, 9)
        Me.txtSuname.Name = "txtSuname"
        Me.txtSuname.PreventEnterBeep = True
        Me.txtSuname.Size = New System.Drawing.Size(100, 21)
        Me.txtSuname.TabIndex = 92
        '
        'txtIbymd
        '
        Me.txtIbymd.Border.Class = "TextBoxBorder"
        Me.txtIbymd.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtIbymd.Location = New System.Drawing.Point(453, 9)
        Me.txtIbymd.Name = "txtIbymd"
        Me.txtIbymd.PreventEnterBeep = True
        Me.txtIbymd.Size = New System.Drawing.Size(100, 21)
        Me.txtIbymd.TabIndex = 92
        Me.txtIbymd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChart
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtChart.Location = New System.Drawing.Point(88, 9)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.Size = New System.Drawing.Size(69, 21)
        Me.txtChart.TabIndex = 92
        '
        'cmdExit
        '
        Me.cmdExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(1180, 4)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.cmdExit.Size = New System.Drawing.Size(72, 56)
        Me.cmdExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdExit.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.btn화면저장, Me.btn화면초기화})
        Me.cmdExit.Symbol = ChrW(&HF011)
        Me.cmdExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.cmdExit.SymbolSize = 15.0!
        Me.cmdExit.TabIndex = 91
        Me.cmdExit.Text = "종료"
        '
        'btn화면저장
        '
        Me.btn화면저장.GlobalItem = False
        Me.btn화면저장.Name = "btn화면저장"
        Me.btn화면저장.Text = "화면저장"
        '
        'btn화면초기화
        '
        Me.btn화면초기화.GlobalItem = False
        Me.btn화면초기화.Name = "btn화면초기화"
        Me.btn화면초기화.Text = "화면초기화"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX3.FontBold = True
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(561, 10)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(79, 18)
        Me.LabelX3.Symbol = ChrW(&HF0DA)
        Me.LabelX3.SymbolSize = 10.0!
        Me.LabelX3.TabIndex = 60
        Me.LabelX3.Text = "진료일자"
        '
        'cmdSave
        '
        Me.cmdSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.cmdSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.cmdSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(908, 4)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.cmdSave.Size = New System.Drawing.Size(66, 56)
        Me.cmdSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmdSave.Symbol = ChrW(&HF0C7)
        Me.cmdSave.SymbolSize = 15.0!
        Me.cmdSave.TabIndex = 88
        Me.cmdSave.Text = "저장"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(368, 10)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(79, 18)
        Me.LabelX1.Symbol = ChrW(&HF0DA)
        Me.LabelX1.SymbolSize = 10.0!
        Me.LabelX1.TabIndex = 60
        Me.LabelX1.Text = "입원일자"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(6, 10)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(79, 18)
        Me.LabelX2.Symbol = ChrW(&HF0DA)
        Me.LabelX2.SymbolSize = 10.0!
        Me.LabelX2.TabIndex = 60
        Me.LabelX2.Text = "차트번호"
        '
        'tab_Main
        '
        Me.tab_Main.BackColor = System.Drawing.Color.Transparent
        '
        '
        '
        Me.tab_Main.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.tab_Main.ControlBox.MenuBox.Name = ""
        Me.tab_Main.ControlBox.Name = ""
        Me.tab_Main.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.tab_Main.ControlBox.MenuBox, Me.tab_Main.ControlBox.CloseBox})
        Me.tab_Main.ControlBox.Visible = False
        Me.tab_Main.Controls.Add(Me.SuperTabControlPanel2)
        Me.tab_Main.Controls.Add(Me.SuperTabControlPanel3)
        Me.tab_Main.Controls.Add(Me.SuperTabControlPanel1)
        Me.tab_Main.Dock = System.Windows.Forms.DockStyle.Left
        Me.tab_Main.Location = New System.Drawing.Point(0, 66)
        Me.tab_Main.Name = "tab_Main"
        Me.tab_Main.ReorderTabsEnabled = True
        Me.tab_Main.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.tab_Main.SelectedTabIndex = 0
        Me.tab_Main.Size = New System.Drawing.Size(463, 585)
        Me.tab_Main.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.tab_Main.TabIndex = 106
        Me.tab_Main.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem2, Me.SuperTabItem1, Me.SuperTabItem3})
        SuperTabLinearGradientColorTable1.Colors = New System.Drawing.Color() {System.Drawing.Color.Transparent}
        SuperTabColorTable1.Background = SuperTabLinearGradientColorTable1
        Me.tab_Main.TabStripColor = SuperTabColorTable1
        Me.tab_Main.TabStyle = DevComponents.DotNetBar.eSuperTabStyle.Office2010BackstageBlue
        Me.tab_Main.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sprHistory)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(463, 557)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'sprHistory
        '
        Me.sprHistory.AccessibleDescription = "sprHistory, Sheet1, Row 0, Column 0"
        Me.sprHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprHistory.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHistory.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer1.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer1.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprHistory.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprHistory.Location = New System.Drawing.Point(0, 0)
        Me.sprHistory.Name = "sprHistory"
        Me.sprHistory.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprHistory_Sheet1})
        Me.sprHistory.Size = New System.Drawing.Size(463, 557)
        Me.sprHistory.TabIndex = 1
        Me.sprHistory.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprHistory.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.ArrowColor = System.Drawing.Color.FromArgb(CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer), CType(CType(121, Byte), Integer))
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        FlatScrollBarRenderer2.BorderActiveColor = System.Drawing.Color.FromArgb(CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer), CType(CType(171, Byte), Integer))
        FlatScrollBarRenderer2.TrackBarBackColor = System.Drawing.Color.FromArgb(CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(219, Byte), Integer))
        Me.sprHistory.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprHistory_Sheet1
        '
        Me.sprHistory_Sheet1.Reset()
        Me.sprHistory_Sheet1.SheetName = "Sheet1"
        Me.sprHistory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprHistory_Sheet1.ColumnCount = 16
        Me.sprHistory_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprHistory_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprHistory_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterDefaultEnhanced"
        Me.sprHistory_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "약수가명칭"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "일투"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "총투"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "용법"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "참고사항"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "항"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "목"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "일자"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "종료일자"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "병원명"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "요양기호번호"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "비고"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "입력자"
        Me.sprHistory_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "오더넘버"
        Me.sprHistory_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprHistory_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprHistory_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("굴림", 9.0!)
        Me.sprHistory_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprHistory_Sheet1.Columns.Get(0).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprHistory_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(0).Width = 67.0!
        Me.sprHistory_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_Sheet1.Columns.Get(1).Label = "약수가명칭"
        Me.sprHistory_Sheet1.Columns.Get(1).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(1).Tag = "약수가명칭"
        Me.sprHistory_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(1).Width = 191.0!
        Me.sprHistory_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprHistory_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHistory_Sheet1.Columns.Get(2).Label = "일투"
        Me.sprHistory_Sheet1.Columns.Get(2).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(2).Tag = "일투"
        Me.sprHistory_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(2).Width = 43.0!
        Me.sprHistory_Sheet1.Columns.Get(3).CellType = TextCellType3
        Me.sprHistory_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHistory_Sheet1.Columns.Get(3).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(3).Tag = "D"
        Me.sprHistory_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(3).Width = 22.0!
        Me.sprHistory_Sheet1.Columns.Get(4).CellType = TextCellType4
        Me.sprHistory_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprHistory_Sheet1.Columns.Get(4).Label = "총투"
        Me.sprHistory_Sheet1.Columns.Get(4).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(4).Tag = "총투"
        Me.sprHistory_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(4).Width = 32.0!
        Me.sprHistory_Sheet1.Columns.Get(5).CellType = TextCellType5
        Me.sprHistory_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_Sheet1.Columns.Get(5).Label = "용법"
        Me.sprHistory_Sheet1.Columns.Get(5).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(5).Tag = "용법"
        Me.sprHistory_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(5).Width = 69.0!
        Me.sprHistory_Sheet1.Columns.Get(6).CellType = TextCellType6
        Me.sprHistory_Sheet1.Columns.Get(6).Label = "참고사항"
        Me.sprHistory_Sheet1.Columns.Get(6).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(6).Tag = "참고사항"
        Me.sprHistory_Sheet1.Columns.Get(6).Width = 127.0!
        Me.sprHistory_Sheet1.Columns.Get(7).CellType = TextCellType7
        Me.sprHistory_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(7).Label = "항"
        Me.sprHistory_Sheet1.Columns.Get(7).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(7).Tag = "항"
        Me.sprHistory_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(7).Width = 29.0!
        Me.sprHistory_Sheet1.Columns.Get(8).CellType = TextCellType8
        Me.sprHistory_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(8).Label = "목"
        Me.sprHistory_Sheet1.Columns.Get(8).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(8).Tag = "목"
        Me.sprHistory_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(8).Width = 29.0!
        Me.sprHistory_Sheet1.Columns.Get(9).CellType = TextCellType9
        Me.sprHistory_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(9).Label = "일자"
        Me.sprHistory_Sheet1.Columns.Get(9).Locked = True
        Me.sprHistory_Sheet1.Columns.Get(9).Tag = "일자"
        Me.sprHistory_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(9).Width = 89.0!
        Me.sprHistory_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(10).Label = "종료일자"
        Me.sprHistory_Sheet1.Columns.Get(10).Tag = "종료일자"
        Me.sprHistory_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(10).Width = 89.0!
        Me.sprHistory_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_Sheet1.Columns.Get(11).Label = "병원명"
        Me.sprHistory_Sheet1.Columns.Get(11).Tag = "병원명"
        Me.sprHistory_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(11).Width = 230.0!
        Me.sprHistory_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(12).Label = "요양기호번호"
        Me.sprHistory_Sheet1.Columns.Get(12).Tag = "요양기호번호"
        Me.sprHistory_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(12).Width = 85.0!
        Me.sprHistory_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_Sheet1.Columns.Get(13).Label = "비고"
        Me.sprHistory_Sheet1.Columns.Get(13).Tag = "비고"
        Me.sprHistory_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(13).Width = 230.0!
        Me.sprHistory_Sheet1.Columns.Get(14).Label = "입력자"
        Me.sprHistory_Sheet1.Columns.Get(14).Tag = "입력자"
        Me.sprHistory_Sheet1.Columns.Get(14).Width = 120.0!
        Me.sprHistory_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprHistory_Sheet1.Columns.Get(15).Label = "오더넘버"
        Me.sprHistory_Sheet1.Columns.Get(15).Tag = "오더넘버"
        Me.sprHistory_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.Columns.Get(15).Width = 160.0!
        Me.sprHistory_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.DefaultStyle.Locked = False
        Me.sprHistory_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprHistory_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprHistory_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprHistory_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderDefaultEnhanced"
        Me.sprHistory_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprHistory_Sheet1.Protect = True
        Me.sprHistory_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprHistory_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprHistory_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprHistory_Sheet1.SheetCornerStyle.Locked = False
        Me.sprHistory_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprHistory_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "과거력"
        '
        'SuperTabControlPanel3
        '
        Me.SuperTabControlPanel3.Controls.Add(Me.sprYakga)
        Me.SuperTabControlPanel3.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel3.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel3.Name = "SuperTabControlPanel3"
        Me.SuperTabControlPanel3.Size = New System.Drawing.Size(463, 579)
        Me.SuperTabControlPanel3.TabIndex = 0
        Me.SuperTabControlPanel3.TabItem = Me.SuperTabItem3
        '
        'sprYakga
        '
        Me.sprYakga.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprYakga.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprYakga.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprYakga.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprYakga.HorizontalScrollBar.Name = ""
        Me.sprYakga.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprYakga.Location = New System.Drawing.Point(0, 30)
        Me.sprYakga.Name = "sprYakga"
        Me.sprYakga.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprYakga_Sheet1})
        Me.sprYakga.Size = New System.Drawing.Size(463, 549)
        Me.sprYakga.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprYakga.TabIndex = 2
        '
        'sprYakga_Sheet1
        '
        Me.sprYakga_Sheet1.Reset()
        Me.sprYakga_Sheet1.SheetName = "Sheet1"
        Me.sprYakga_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprYakga_Sheet1.ColumnCount = 8
        Me.sprYakga_Sheet1.RowCount = 1
        Me.sprYakga_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprYakga_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprYakga_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprYakga_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprYakga_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprYakga_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprYakga_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprYakga_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "제약회사"
        Me.sprYakga_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "급여구분"
        Me.sprYakga_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "단가"
        Me.sprYakga_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "퇴장"
        Me.sprYakga_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "예"
        Me.sprYakga_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "적용일"
        Me.sprYakga_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprYakga_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprYakga_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.Columns.Get(0).CellType = TextCellType10
        Me.sprYakga_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprYakga_Sheet1.Columns.Get(0).Locked = True
        Me.sprYakga_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprYakga_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(0).Width = 70.0!
        Me.sprYakga_Sheet1.Columns.Get(1).CellType = TextCellType11
        Me.sprYakga_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprYakga_Sheet1.Columns.Get(1).Locked = True
        Me.sprYakga_Sheet1.Columns.Get(1).Tag = "명칭"
        Me.sprYakga_Sheet1.Columns.Get(1).Width = 225.0!
        Me.sprYakga_Sheet1.Columns.Get(2).CellType = TextCellType12
        Me.sprYakga_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYakga_Sheet1.Columns.Get(2).Label = "제약회사"
        Me.sprYakga_Sheet1.Columns.Get(2).Locked = True
        Me.sprYakga_Sheet1.Columns.Get(2).Tag = "제약회사"
        Me.sprYakga_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(2).Width = 120.0!
        Me.sprYakga_Sheet1.Columns.Get(3).CellType = TextCellType13
        Me.sprYakga_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprYakga_Sheet1.Columns.Get(3).Label = "급여구분"
        Me.sprYakga_Sheet1.Columns.Get(3).Locked = True
        Me.sprYakga_Sheet1.Columns.Get(3).Tag = "급여구분"
        Me.sprYakga_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(3).Width = 120.0!
        Me.sprYakga_Sheet1.Columns.Get(4).CellType = TextCellType14
        Me.sprYakga_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprYakga_Sheet1.Columns.Get(4).Label = "단가"
        Me.sprYakga_Sheet1.Columns.Get(4).Locked = True
        Me.sprYakga_Sheet1.Columns.Get(4).Tag = "단가"
        Me.sprYakga_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(4).Width = 75.0!
        Me.sprYakga_Sheet1.Columns.Get(5).CellType = TextCellType15
        Me.sprYakga_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(5).Label = "퇴장"
        Me.sprYakga_Sheet1.Columns.Get(5).Locked = True
        Me.sprYakga_Sheet1.Columns.Get(5).Tag = "퇴장"
        Me.sprYakga_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(5).Width = 45.0!
        Me.sprYakga_Sheet1.Columns.Get(6).CellType = TextCellType16
        Me.sprYakga_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(6).Label = "예"
        Me.sprYakga_Sheet1.Columns.Get(6).Locked = True
        Me.sprYakga_Sheet1.Columns.Get(6).Tag = "예"
        Me.sprYakga_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(6).Width = 22.0!
        Me.sprYakga_Sheet1.Columns.Get(7).CellType = TextCellType17
        Me.sprYakga_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(7).Label = "적용일"
        Me.sprYakga_Sheet1.Columns.Get(7).Locked = True
        Me.sprYakga_Sheet1.Columns.Get(7).Tag = "적용일"
        Me.sprYakga_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_Sheet1.Columns.Get(7).Width = 80.0!
        Me.sprYakga_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.DefaultStyle.Locked = False
        Me.sprYakga_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprYakga_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprYakga_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprYakga_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprYakga_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprYakga_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprYakga_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprYakga_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        EnhancedRowHeaderRenderer2.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer2.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer2.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer2.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer2.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer2.Name = "EnhancedRowHeaderRenderer2"
        EnhancedRowHeaderRenderer2.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer2.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        Me.sprYakga_Sheet1.FilterBarHeaderStyle.Renderer = EnhancedRowHeaderRenderer2
        Me.sprYakga_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprYakga_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprYakga_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprYakga_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprYakga_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprYakga_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprYakga_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprYakga_Sheet1.SheetCornerStyle.Locked = False
        Me.sprYakga_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprYakga_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprYakga_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprYakga_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Panel1.Controls.Add(Me.txtSearch_Yakga)
        Me.Panel1.Controls.Add(Me.cmbSearch_Yakga)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(463, 30)
        Me.Panel1.TabIndex = 0
        '
        'txtSearch_Yakga
        '
        Me.txtSearch_Yakga.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch_Yakga.Border.Class = "TextBoxBorder"
        Me.txtSearch_Yakga.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtSearch_Yakga.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtSearch_Yakga.Location = New System.Drawing.Point(112, 4)
        Me.txtSearch_Yakga.Name = "txtSearch_Yakga"
        Me.txtSearch_Yakga.PreventEnterBeep = True
        Me.txtSearch_Yakga.Size = New System.Drawing.Size(345, 21)
        Me.txtSearch_Yakga.TabIndex = 1
        '
        'cmbSearch_Yakga
        '
        Me.cmbSearch_Yakga.DisplayMember = "Text"
        Me.cmbSearch_Yakga.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSearch_Yakga.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearch_Yakga.FormattingEnabled = True
        Me.cmbSearch_Yakga.ItemHeight = 16
        Me.cmbSearch_Yakga.Location = New System.Drawing.Point(6, 4)
        Me.cmbSearch_Yakga.Name = "cmbSearch_Yakga"
        Me.cmbSearch_Yakga.Size = New System.Drawing.Size(100, 22)
        Me.cmbSearch_Yakga.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.cmbSearch_Yakga.TabIndex = 0
        '
        'SuperTabItem3
        '
        Me.SuperTabItem3.AttachedControl = Me.SuperTabControlPanel3
        Me.SuperTabItem3.GlobalItem = False
        Me.SuperTabItem3.Name = "SuperTabItem3"
        Me.SuperTabItem3.Text = "심평원약가"
        '
        'SuperTabControlPanel1
        '
        Me.SuperTabControlPanel1.Controls.Add(Me.pnl_SkCode)
        Me.SuperTabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel1.Name = "SuperTabControlPanel1"
        Me.SuperTabControlPanel1.Size = New System.Drawing.Size(463, 579)
        Me.SuperTabControlPanel1.TabIndex = 1
        Me.SuperTabControlPanel1.TabItem = Me.SuperTabItem1
        '
        'pnl_SkCode
        '
        Me.pnl_SkCode.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnl_SkCode.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.pnl_SkCode.Controls.Add(Me.sprCode)
        Me.pnl_SkCode.Controls.Add(Me.PanelEx3)
        Me.pnl_SkCode.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnl_SkCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_SkCode.Location = New System.Drawing.Point(0, 0)
        Me.pnl_SkCode.Name = "pnl_SkCode"
        Me.pnl_SkCode.Size = New System.Drawing.Size(463, 579)
        Me.pnl_SkCode.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnl_SkCode.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnl_SkCode.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnl_SkCode.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnl_SkCode.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnl_SkCode.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnl_SkCode.Style.GradientAngle = 90
        Me.pnl_SkCode.TabIndex = 11
        '
        'sprCode
        '
        Me.sprCode.AccessibleDescription = "sprCode, Sheet1, Row 0, Column 0, "
        Me.sprCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprCode.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprCode.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprCode.HorizontalScrollBar.Name = ""
        Me.sprCode.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.sprCode.Location = New System.Drawing.Point(0, 29)
        Me.sprCode.Name = "sprCode"
        Me.sprCode.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprCode_Sheet1})
        Me.sprCode.Size = New System.Drawing.Size(463, 550)
        Me.sprCode.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprCode.TabIndex = 0
        '
        'sprCode_Sheet1
        '
        Me.sprCode_Sheet1.Reset()
        Me.sprCode_Sheet1.SheetName = "Sheet1"
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprCode_Sheet1.ColumnCount = 4
        Me.sprCode_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprCode_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "약수가명칭"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "항"
        Me.sprCode_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "목"
        Me.sprCode_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        TextCellType18.ReadOnly = True
        Me.sprCode_Sheet1.Columns.Get(0).CellType = TextCellType18
        Me.sprCode_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprCode_Sheet1.Columns.Get(0).Locked = True
        Me.sprCode_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprCode_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(0).Width = 79.0!
        TextCellType19.ReadOnly = True
        Me.sprCode_Sheet1.Columns.Get(1).CellType = TextCellType19
        Me.sprCode_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprCode_Sheet1.Columns.Get(1).Label = "약수가명칭"
        Me.sprCode_Sheet1.Columns.Get(1).Tag = "약수가명칭"
        Me.sprCode_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(1).Width = 259.0!
        TextCellType20.ReadOnly = True
        Me.sprCode_Sheet1.Columns.Get(2).CellType = TextCellType20
        Me.sprCode_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(2).Label = "항"
        Me.sprCode_Sheet1.Columns.Get(2).Locked = True
        Me.sprCode_Sheet1.Columns.Get(2).Tag = "항"
        Me.sprCode_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(2).Width = 29.0!
        TextCellType21.ReadOnly = True
        Me.sprCode_Sheet1.Columns.Get(3).CellType = TextCellType21
        Me.sprCode_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(3).Label = "목"
        Me.sprCode_Sheet1.Columns.Get(3).Locked = True
        Me.sprCode_Sheet1.Columns.Get(3).Tag = "목"
        Me.sprCode_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.Columns.Get(3).Width = 29.0!
        Me.sprCode_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprCode_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprCode_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        EnhancedRowHeaderRenderer3.BackColor = System.Drawing.SystemColors.Control
        EnhancedRowHeaderRenderer3.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        EnhancedRowHeaderRenderer3.ForeColor = System.Drawing.SystemColors.ControlText
        EnhancedRowHeaderRenderer3.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer3.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer3.Name = "EnhancedRowHeaderRenderer3"
        EnhancedRowHeaderRenderer3.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer3.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        Me.sprCode_Sheet1.FilterBarHeaderStyle.Renderer = EnhancedRowHeaderRenderer3
        Me.sprCode_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprCode_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprCode_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprCode_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprCode_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprCode_Sheet1.SheetCornerStyle.Locked = False
        Me.sprCode_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprCode_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprCode_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprCode_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelEx3
        '
        Me.PanelEx3.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx3.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx3.Controls.Add(Me.optJusa)
        Me.PanelEx3.Controls.Add(Me.txtCodeName)
        Me.PanelEx3.Controls.Add(Me.optToYak)
        Me.PanelEx3.Controls.Add(Me.txtCode)
        Me.PanelEx3.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx3.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx3.Name = "PanelEx3"
        Me.PanelEx3.Size = New System.Drawing.Size(463, 29)
        Me.PanelEx3.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx3.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx3.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx3.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx3.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx3.Style.GradientAngle = 90
        Me.PanelEx3.TabIndex = 0
        Me.PanelEx3.Text = "PanelEx3"
        '
        'optJusa
        '
        Me.optJusa.AutoSize = True
        '
        '
        '
        Me.optJusa.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.optJusa.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optJusa.Location = New System.Drawing.Point(319, 6)
        Me.optJusa.Name = "optJusa"
        Me.optJusa.Size = New System.Drawing.Size(51, 18)
        Me.optJusa.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.optJusa.TabIndex = 0
        Me.optJusa.Text = "주사"
        '
        'txtCodeName
        '
        Me.txtCodeName.Border.Class = "TextBoxBorder"
        Me.txtCodeName.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtCodeName.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtCodeName.Location = New System.Drawing.Point(103, 4)
        Me.txtCodeName.Name = "txtCodeName"
        Me.txtCodeName.PreventEnterBeep = True
        Me.txtCodeName.Size = New System.Drawing.Size(157, 21)
        Me.txtCodeName.TabIndex = 1
        Me.txtCodeName.WatermarkText = "명칭"
        '
        'optToYak
        '
        Me.optToYak.AutoSize = True
        '
        '
        '
        Me.optToYak.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.optToYak.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.optToYak.Checked = True
        Me.optToYak.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optToYak.CheckValue = "Y"
        Me.optToYak.Location = New System.Drawing.Point(264, 6)
        Me.optToYak.Name = "optToYak"
        Me.optToYak.Size = New System.Drawing.Size(51, 18)
        Me.optToYak.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.optToYak.TabIndex = 0
        Me.optToYak.Text = "투약"
        '
        'txtCode
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtCode.Location = New System.Drawing.Point(4, 4)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.PreventEnterBeep = True
        Me.txtCode.Size = New System.Drawing.Size(98, 21)
        Me.txtCode.TabIndex = 0
        Me.txtCode.WatermarkText = "코드"
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.SuperTabControlPanel1
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "조회"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
        Me.PanelEx1.Controls.Add(Me.txtChongto)
        Me.PanelEx1.Controls.Add(Me.sprSelf)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(466, 66)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(790, 585)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 107
        Me.PanelEx1.Text = "PanelEx1"
        '
        'txtChongto
        '
        Me.txtChongto.Border.Class = "TextBoxBorder"
        Me.txtChongto.Border.CornerType = DevComponents.DotNetBar.eCornerType.Rectangular
        Me.txtChongto.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtChongto.Location = New System.Drawing.Point(462, 6)
        Me.txtChongto.MaxLength = 10
        Me.txtChongto.Name = "txtChongto"
        Me.txtChongto.PreventEnterBeep = True
        Me.txtChongto.Size = New System.Drawing.Size(33, 21)
        Me.txtChongto.TabIndex = 95
        Me.txtChongto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtChongto.Visible = False
        Me.txtChongto.WordWrap = False
        '
        'sprSelf
        '
        Me.sprSelf.AccessibleDescription = "sprSelf, Sheet1, Row 0, Column 0"
        Me.sprSelf.ButtonDrawMode = FarPoint.Win.Spread.ButtonDrawModes.CurrentCell
        Me.sprSelf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSelf.EditModeReplace = True
        Me.sprSelf.Location = New System.Drawing.Point(0, 0)
        Me.sprSelf.Name = "sprSelf"
        Me.sprSelf.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSelf_Sheet1})
        Me.sprSelf.Size = New System.Drawing.Size(790, 585)
        Me.sprSelf.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprSelf.TabIndex = 93
        '
        'sprSelf_Sheet1
        '
        Me.sprSelf_Sheet1.Reset()
        Me.sprSelf_Sheet1.SheetName = "Sheet1"
        Me.sprSelf_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSelf_Sheet1.ColumnCount = 15
        Me.sprSelf_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSelf_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelf_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSelf_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprSelf_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSelf_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelf_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSelf_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprSelf_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSelf_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "약수가명칭"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "일투"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "총투"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "용법"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "참고사항"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "항"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "목"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "반복"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "반복방법"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "반복일자"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "병원명"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "요양기호번호"
        Me.sprSelf_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "비고"
        Me.sprSelf_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelf_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSelf_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprSelf_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSelf_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        GcComboBoxCellType1.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Left, FarPoint.Win.VerticalAlignment.Top)
        GcComboBoxCellType1.ClearCollection = True
        GcComboBoxCellType1.DropDownMaxHeight = Nothing
        GcComboBoxCellType1.EllipsisString = "..."
        GcComboBoxCellType1.ListHeaderPane.Height = 19
        GcComboBoxCellType1.ShortcutKeys.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry() {New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(System.Windows.Forms.Keys.F2, "ShortcutClear"), New GrapeCity.Win.Spread.InputMan.CellType.ShortcutDictionaryEntry(CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Enter), System.Windows.Forms.Keys), "ApplyRecommendedValue")})
        GcComboBoxCellType1.SideButtons.AddRange(New GrapeCity.Win.Spread.InputMan.CellType.SideButtonBaseInfo() {DropDownButtonInfo1})
        Me.sprSelf_Sheet1.Columns.Get(0).CellType = GcComboBoxCellType1
        Me.sprSelf_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSelf_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprSelf_Sheet1.Columns.Get(0).Locked = False
        Me.sprSelf_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprSelf_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(0).Width = 84.0!
        Me.sprSelf_Sheet1.Columns.Get(1).CellType = TextCellType22
        Me.sprSelf_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSelf_Sheet1.Columns.Get(1).Label = "약수가명칭"
        Me.sprSelf_Sheet1.Columns.Get(1).Tag = "약수가명칭"
        Me.sprSelf_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(1).Width = 252.0!
        NumberCellType1.DecimalPlaces = 4
        NumberCellType1.MaximumValue = 99999999.9999R
        NumberCellType1.MinimumValue = 0R
        Me.sprSelf_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprSelf_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSelf_Sheet1.Columns.Get(2).Label = "일투"
        Me.sprSelf_Sheet1.Columns.Get(2).Locked = False
        Me.sprSelf_Sheet1.Columns.Get(2).Tag = "일투"
        Me.sprSelf_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(2).Width = 65.0!
        TextCellType23.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType23.MaxLength = 3
        Me.sprSelf_Sheet1.Columns.Get(3).CellType = TextCellType23
        Me.sprSelf_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSelf_Sheet1.Columns.Get(3).Locked = False
        Me.sprSelf_Sheet1.Columns.Get(3).Tag = "D"
        Me.sprSelf_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(3).Width = 22.0!
        TextCellType24.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType24.MaxLength = 3
        Me.sprSelf_Sheet1.Columns.Get(4).CellType = TextCellType24
        Me.sprSelf_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprSelf_Sheet1.Columns.Get(4).Label = "총투"
        Me.sprSelf_Sheet1.Columns.Get(4).Locked = False
        Me.sprSelf_Sheet1.Columns.Get(4).Tag = "총투"
        Me.sprSelf_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(4).Width = 32.0!
        Me.sprSelf_Sheet1.Columns.Get(5).CellType = TextCellType25
        Me.sprSelf_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSelf_Sheet1.Columns.Get(5).Label = "용법"
        Me.sprSelf_Sheet1.Columns.Get(5).Locked = False
        Me.sprSelf_Sheet1.Columns.Get(5).Tag = "용법"
        Me.sprSelf_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(5).Width = 73.0!
        Me.sprSelf_Sheet1.Columns.Get(6).CellType = TextCellType26
        Me.sprSelf_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSelf_Sheet1.Columns.Get(6).Label = "참고사항"
        Me.sprSelf_Sheet1.Columns.Get(6).Locked = False
        Me.sprSelf_Sheet1.Columns.Get(6).Tag = "참고사항"
        Me.sprSelf_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(6).Width = 206.0!
        Me.sprSelf_Sheet1.Columns.Get(7).CellType = TextCellType27
        Me.sprSelf_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(7).Label = "항"
        Me.sprSelf_Sheet1.Columns.Get(7).Locked = True
        Me.sprSelf_Sheet1.Columns.Get(7).Tag = "항"
        Me.sprSelf_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(7).Width = 28.0!
        Me.sprSelf_Sheet1.Columns.Get(8).CellType = TextCellType28
        Me.sprSelf_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(8).Label = "목"
        Me.sprSelf_Sheet1.Columns.Get(8).Locked = True
        Me.sprSelf_Sheet1.Columns.Get(8).Tag = "목"
        Me.sprSelf_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(8).Width = 29.0!
        Me.sprSelf_Sheet1.Columns.Get(9).CellType = TextCellType29
        Me.sprSelf_Sheet1.Columns.Get(9).Label = "반복"
        Me.sprSelf_Sheet1.Columns.Get(9).Locked = True
        Me.sprSelf_Sheet1.Columns.Get(9).Tag = "반복"
        Me.sprSelf_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(9).Width = 31.0!
        Me.sprSelf_Sheet1.Columns.Get(10).CellType = TextCellType30
        Me.sprSelf_Sheet1.Columns.Get(10).Label = "반복방법"
        Me.sprSelf_Sheet1.Columns.Get(10).Locked = True
        Me.sprSelf_Sheet1.Columns.Get(10).Tag = "반복방법"
        Me.sprSelf_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(11).CellType = TextCellType31
        Me.sprSelf_Sheet1.Columns.Get(11).Label = "반복일자"
        Me.sprSelf_Sheet1.Columns.Get(11).Locked = True
        Me.sprSelf_Sheet1.Columns.Get(11).Tag = "반복일자"
        Me.sprSelf_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSelf_Sheet1.Columns.Get(12).Label = "병원명"
        Me.sprSelf_Sheet1.Columns.Get(12).Tag = "병원명"
        Me.sprSelf_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(12).Width = 215.0!
        Me.sprSelf_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(13).Label = "요양기호번호"
        Me.sprSelf_Sheet1.Columns.Get(13).Tag = "요양기호번호"
        Me.sprSelf_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(13).Width = 95.0!
        Me.sprSelf_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSelf_Sheet1.Columns.Get(14).Label = "비고"
        Me.sprSelf_Sheet1.Columns.Get(14).Tag = "비고"
        Me.sprSelf_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSelf_Sheet1.Columns.Get(14).Width = 250.0!
        Me.sprSelf_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.DefaultStyle.Locked = False
        Me.sprSelf_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSelf_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelf_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprSelf_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprSelf_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSelf_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelf_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprSelf_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprSelf_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSelf_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.Protect = True
        Me.sprSelf_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSelf_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelf_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprSelf_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprSelf_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSelf_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSelf_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSelf_Sheet1.SheetCornerStyle.Locked = False
        Me.sprSelf_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprSelf_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSelf_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprSelf_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'ctmsMedi
        '
        Me.ctmsMedi.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.의약품정보조회, Me.약수가코드추가})
        Me.ctmsMedi.Name = "ctmsMedi"
        Me.ctmsMedi.Size = New System.Drawing.Size(159, 48)
        '
        '의약품정보조회
        '
        Me.의약품정보조회.Name = "의약품정보조회"
        Me.의약품정보조회.Size = New System.Drawing.Size(158, 22)
        Me.의약품정보조회.Text = "의약품정보조회"
        '
        '약수가코드추가
        '
        Me.약수가코드추가.Name = "약수가코드추가"
        Me.약수가코드추가.Size = New System.Drawing.Size(158, 22)
        Me.약수가코드추가.Text = "약수가코드추가"
        '
        'RowContextMenu
        '
        Me.RowContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.처방반복방법선택, Me.지참약이력추가ToolStripMenuItem})
        Me.RowContextMenu.Name = "RowContextMenu"
        Me.RowContextMenu.Size = New System.Drawing.Size(199, 48)
        '
        '처방반복방법선택
        '
        Me.처방반복방법선택.Name = "처방반복방법선택"
        Me.처방반복방법선택.Size = New System.Drawing.Size(198, 22)
        Me.처방반복방법선택.Text = "처방반복방법선택"
        '
        '지참약이력추가ToolStripMenuItem
        '
        Me.지참약이력추가ToolStripMenuItem.Name = "지참약이력추가ToolStripMenuItem"
        Me.지참약이력추가ToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.지참약이력추가ToolStripMenuItem.Text = "위탁진료의뢰기관 추가"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(463, 66)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 585)
        Me.Splitter1.TabIndex = 114
        Me.Splitter1.TabStop = False
        '
        'frmSelfMedicine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1256, 651)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.tab_Main)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSelfMedicine"
        Me.Text = "지참약처방"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.txtBigo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHpCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbHospital.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tab_Main, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tab_Main.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sprHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprHistory_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControlPanel3.ResumeLayout(False)
        CType(Me.sprYakga, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprYakga_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.SuperTabControlPanel1.ResumeLayout(False)
        Me.pnl_SkCode.ResumeLayout(False)
        CType(Me.sprCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprCode_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx3.ResumeLayout(False)
        Me.PanelEx3.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sprSelf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSelf_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctmsMedi.ResumeLayout(False)
        Me.RowContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
