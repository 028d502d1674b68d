<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBatchVerbal
	Inherits DevComponents.DotNetBar.OfficeForm

	'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
	<System.Diagnostics.DebuggerNonUserCode()>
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
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
		Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
		Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim CheckBoxCellType1 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
		Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
		Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchVerbal))
		Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
		Me.chkJrOnly = New System.Windows.Forms.CheckBox()
		Me.dtiEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.optWe = New System.Windows.Forms.RadioButton()
		Me.optIb = New System.Windows.Forms.RadioButton()
		Me.optAll = New System.Windows.Forms.RadioButton()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.chkType4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkType1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkType3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.chkType2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
		Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
		Me.btnSave = New DevComponents.DotNetBar.ButtonX()
		Me.btnExit = New DevComponents.DotNetBar.ButtonX()
		Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
		Me.cmbSaup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
		Me.lab_saup = New DevComponents.DotNetBar.LabelX()
		Me.dtiSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
		Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
		Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
		Me.sprVerbal = New FarPoint.Win.Spread.FpSpread()
		Me.sprVerbal_Sheet1 = New FarPoint.Win.Spread.SheetView()
		Me.Bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
		Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.전체선택 = New System.Windows.Forms.ToolStripMenuItem()
		Me.전체선택취소 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.환자별선택 = New System.Windows.Forms.ToolStripMenuItem()
		Me.환자별선택취소 = New System.Windows.Forms.ToolStripMenuItem()
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
		Me.선택 = New System.Windows.Forms.ToolStripMenuItem()
		Me.선택취소 = New System.Windows.Forms.ToolStripMenuItem()
		Me.PanelEx2.SuspendLayout()
		CType(Me.dtiEymd, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel2.SuspendLayout()
		Me.Panel1.SuspendLayout()
		CType(Me.dtiSymd, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.sprVerbal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.sprVerbal_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.ctms.SuspendLayout()
		Me.SuspendLayout()
		'
		'PanelEx2
		'
		Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
		Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.PanelEx2.Controls.Add(Me.chkJrOnly)
		Me.PanelEx2.Controls.Add(Me.dtiEymd)
		Me.PanelEx2.Controls.Add(Me.Panel2)
		Me.PanelEx2.Controls.Add(Me.Panel1)
		Me.PanelEx2.Controls.Add(Me.btnSearch)
		Me.PanelEx2.Controls.Add(Me.btnSave)
		Me.PanelEx2.Controls.Add(Me.btnExit)
		Me.PanelEx2.Controls.Add(Me.btnCancel)
		Me.PanelEx2.Controls.Add(Me.cmbSaup)
		Me.PanelEx2.Controls.Add(Me.lab_saup)
		Me.PanelEx2.Controls.Add(Me.dtiSymd)
		Me.PanelEx2.Controls.Add(Me.LabelX5)
		Me.PanelEx2.Controls.Add(Me.LabelX1)
		Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
		Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
		Me.PanelEx2.Name = "PanelEx2"
		Me.PanelEx2.Size = New System.Drawing.Size(1264, 56)
		Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
		Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.Etched
		Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
		Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
		Me.PanelEx2.Style.GradientAngle = 90
		Me.PanelEx2.TabIndex = 97
		'
		'chkJrOnly
		'
		Me.chkJrOnly.AutoSize = True
		Me.chkJrOnly.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.chkJrOnly.Location = New System.Drawing.Point(712, 33)
		Me.chkJrOnly.Name = "chkJrOnly"
		Me.chkJrOnly.Size = New System.Drawing.Size(69, 16)
		Me.chkJrOnly.TabIndex = 95
		Me.chkJrOnly.Text = "명단조회"
		Me.chkJrOnly.UseVisualStyleBackColor = True
		'
		'dtiEymd
		'
		'
		'
		'
		Me.dtiEymd.BackgroundStyle.Class = "DateTimeInputBackground"
		Me.dtiEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.dtiEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
		Me.dtiEymd.ButtonDropDown.Visible = True
		Me.dtiEymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
		Me.dtiEymd.IsPopupCalendarOpen = False
		Me.dtiEymd.Location = New System.Drawing.Point(362, 5)
		'
		'
		'
		Me.dtiEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.dtiEymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
		Me.dtiEymd.MonthCalendar.ClearButtonVisible = True
		Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
		Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
		Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
		Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
		Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
		Me.dtiEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.dtiEymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
		Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
		Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.dtiEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.dtiEymd.MonthCalendar.TodayButtonVisible = True
		Me.dtiEymd.Name = "dtiEymd"
		Me.dtiEymd.Size = New System.Drawing.Size(121, 21)
		Me.dtiEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.dtiEymd.TabIndex = 94
		'
		'Panel2
		'
		Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel2.Controls.Add(Me.optWe)
		Me.Panel2.Controls.Add(Me.optIb)
		Me.Panel2.Controls.Add(Me.optAll)
		Me.Panel2.Location = New System.Drawing.Point(787, 30)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(161, 22)
		Me.Panel2.TabIndex = 93
		'
		'optWe
		'
		Me.optWe.AutoSize = True
		Me.optWe.Location = New System.Drawing.Point(109, 2)
		Me.optWe.Name = "optWe"
		Me.optWe.Size = New System.Drawing.Size(47, 16)
		Me.optWe.TabIndex = 2
		Me.optWe.Text = "외래"
		Me.optWe.UseVisualStyleBackColor = True
		'
		'optIb
		'
		Me.optIb.AutoSize = True
		Me.optIb.Checked = True
		Me.optIb.Location = New System.Drawing.Point(56, 2)
		Me.optIb.Name = "optIb"
		Me.optIb.Size = New System.Drawing.Size(47, 16)
		Me.optIb.TabIndex = 1
		Me.optIb.TabStop = True
		Me.optIb.Text = "입원"
		Me.optIb.UseVisualStyleBackColor = True
		'
		'optAll
		'
		Me.optAll.AutoSize = True
		Me.optAll.Location = New System.Drawing.Point(3, 2)
		Me.optAll.Name = "optAll"
		Me.optAll.Size = New System.Drawing.Size(47, 16)
		Me.optAll.TabIndex = 0
		Me.optAll.Text = "전체"
		Me.optAll.UseVisualStyleBackColor = True
		'
		'Panel1
		'
		Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.Panel1.Controls.Add(Me.chkType4)
		Me.Panel1.Controls.Add(Me.chkType1)
		Me.Panel1.Controls.Add(Me.chkType3)
		Me.Panel1.Controls.Add(Me.chkType2)
		Me.Panel1.Location = New System.Drawing.Point(679, 4)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(269, 22)
		Me.Panel1.TabIndex = 92
		'
		'chkType4
		'
		Me.chkType4.AutoSize = True
		'
		'
		'
		Me.chkType4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkType4.Location = New System.Drawing.Point(186, 1)
		Me.chkType4.Name = "chkType4"
		Me.chkType4.Size = New System.Drawing.Size(76, 18)
		Me.chkType4.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.chkType4.TabIndex = 0
		Me.chkType4.Text = "물리치료"
		'
		'chkType1
		'
		Me.chkType1.AutoSize = True
		'
		'
		'
		Me.chkType1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkType1.Location = New System.Drawing.Point(3, 0)
		Me.chkType1.Name = "chkType1"
		Me.chkType1.Size = New System.Drawing.Size(51, 18)
		Me.chkType1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.chkType1.TabIndex = 0
		Me.chkType1.Text = "처치"
		'
		'chkType3
		'
		Me.chkType3.AutoSize = True
		'
		'
		'
		Me.chkType3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkType3.Location = New System.Drawing.Point(116, 1)
		Me.chkType3.Name = "chkType3"
		Me.chkType3.Size = New System.Drawing.Size(64, 18)
		Me.chkType3.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.chkType3.TabIndex = 0
		Me.chkType3.Text = "방사선"
		'
		'chkType2
		'
		Me.chkType2.AutoSize = True
		'
		'
		'
		Me.chkType2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.chkType2.Location = New System.Drawing.Point(59, 1)
		Me.chkType2.Name = "chkType2"
		Me.chkType2.Size = New System.Drawing.Size(51, 18)
		Me.chkType2.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.chkType2.TabIndex = 0
		Me.chkType2.Text = "검사"
		'
		'btnSearch
		'
		Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.btnSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.btnSearch.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btnSearch.Location = New System.Drawing.Point(954, 4)
		Me.btnSearch.Name = "btnSearch"
		Me.btnSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
		Me.btnSearch.Size = New System.Drawing.Size(75, 48)
		Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.btnSearch.Symbol = ""
		Me.btnSearch.SymbolSize = 13.0!
		Me.btnSearch.TabIndex = 87
		Me.btnSearch.Text = "조회"
		'
		'btnSave
		'
		Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.btnSave.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.btnSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btnSave.Location = New System.Drawing.Point(1031, 4)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
		Me.btnSave.Size = New System.Drawing.Size(75, 48)
		Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.btnSave.Symbol = ""
		Me.btnSave.SymbolSize = 13.0!
		Me.btnSave.TabIndex = 87
		Me.btnSave.Text = "저장"
		'
		'btnExit
		'
		Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.btnExit.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.btnExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btnExit.Location = New System.Drawing.Point(1183, 4)
		Me.btnExit.Name = "btnExit"
		Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
		Me.btnExit.Size = New System.Drawing.Size(75, 48)
		Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.btnExit.Symbol = ""
		Me.btnExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.btnExit.SymbolSize = 13.0!
		Me.btnExit.TabIndex = 91
		Me.btnExit.Text = "종료"
		'
		'btnCancel
		'
		Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
		Me.btnCancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
		Me.btnCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
		Me.btnCancel.Location = New System.Drawing.Point(1107, 4)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
		Me.btnCancel.Size = New System.Drawing.Size(75, 48)
		Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.btnCancel.Symbol = ""
		Me.btnCancel.SymbolSize = 13.0!
		Me.btnCancel.TabIndex = 90
		Me.btnCancel.Text = "취소"
		'
		'cmbSaup
		'
		Me.cmbSaup.DisplayMember = "text"
		Me.cmbSaup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
		Me.cmbSaup.DropDownHeight = 150
		Me.cmbSaup.DropDownWidth = 150
		Me.cmbSaup.FormattingEnabled = True
		Me.cmbSaup.IntegralHeight = False
		Me.cmbSaup.ItemHeight = 16
		Me.cmbSaup.Location = New System.Drawing.Point(80, 5)
		Me.cmbSaup.Name = "cmbSaup"
		Me.cmbSaup.Size = New System.Drawing.Size(100, 22)
		Me.cmbSaup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.cmbSaup.TabIndex = 86
		'
		'lab_saup
		'
		Me.lab_saup.AutoSize = True
		'
		'
		'
		Me.lab_saup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.lab_saup.FontBold = True
		Me.lab_saup.ForeColor = System.Drawing.Color.Black
		Me.lab_saup.Location = New System.Drawing.Point(9, 7)
		Me.lab_saup.Name = "lab_saup"
		Me.lab_saup.Size = New System.Drawing.Size(67, 18)
		Me.lab_saup.Symbol = ""
		Me.lab_saup.SymbolSize = 10.0!
		Me.lab_saup.TabIndex = 85
		Me.lab_saup.Text = "사업자"
		'
		'dtiSymd
		'
		'
		'
		'
		Me.dtiSymd.BackgroundStyle.Class = "DateTimeInputBackground"
		Me.dtiSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.dtiSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDownArrow
		Me.dtiSymd.ButtonDropDown.Visible = True
		Me.dtiSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
		Me.dtiSymd.IsPopupCalendarOpen = False
		Me.dtiSymd.Location = New System.Drawing.Point(240, 5)
		'
		'
		'
		Me.dtiSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.dtiSymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
		Me.dtiSymd.MonthCalendar.ClearButtonVisible = True
		Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
		Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
		Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
		Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
		Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
		Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
		Me.dtiSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.dtiSymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
		Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
		Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
		Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
		Me.dtiSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.dtiSymd.MonthCalendar.TodayButtonVisible = True
		Me.dtiSymd.Name = "dtiSymd"
		Me.dtiSymd.Size = New System.Drawing.Size(121, 21)
		Me.dtiSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
		Me.dtiSymd.TabIndex = 62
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
		Me.LabelX5.Location = New System.Drawing.Point(189, 7)
		Me.LabelX5.Name = "LabelX5"
		Me.LabelX5.Size = New System.Drawing.Size(54, 18)
		Me.LabelX5.Symbol = ""
		Me.LabelX5.SymbolSize = 10.0!
		Me.LabelX5.TabIndex = 60
		Me.LabelX5.Text = "일자"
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
		Me.LabelX1.Location = New System.Drawing.Point(594, 5)
		Me.LabelX1.Name = "LabelX1"
		Me.LabelX1.Size = New System.Drawing.Size(79, 18)
		Me.LabelX1.Symbol = ""
		Me.LabelX1.SymbolSize = 10.0!
		Me.LabelX1.TabIndex = 60
		Me.LabelX1.Text = "제외항목"
		'
		'sprVerbal
		'
		Me.sprVerbal.AccessibleDescription = "spr_VerbalList, Sheet1, Row 0, Column 0, "
		Me.sprVerbal.Dock = System.Windows.Forms.DockStyle.Fill
		Me.sprVerbal.FocusRenderer = EnhancedFocusIndicatorRenderer1
		Me.sprVerbal.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
		Me.sprVerbal.HorizontalScrollBar.Name = ""
		Me.sprVerbal.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
		Me.sprVerbal.Location = New System.Drawing.Point(0, 56)
		Me.sprVerbal.Name = "sprVerbal"
		Me.sprVerbal.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprVerbal_Sheet1})
		Me.sprVerbal.Size = New System.Drawing.Size(1264, 836)
		Me.sprVerbal.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
		Me.sprVerbal.TabIndex = 106
		'
		'sprVerbal_Sheet1
		'
		Me.sprVerbal_Sheet1.Reset()
		Me.sprVerbal_Sheet1.SheetName = "Sheet1"
		'Formulas and custom names must be loaded with R1C1 reference style
		Me.sprVerbal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
		Me.sprVerbal_Sheet1.ColumnCount = 28
		Me.sprVerbal_Sheet1.RowCount = 1
		Me.sprVerbal_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
		Me.sprVerbal_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprVerbal_Sheet1.ColumnFooter.DefaultStyle.Locked = False
		Me.sprVerbal_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
		Me.sprVerbal_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprVerbal_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprVerbal_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
		Me.sprVerbal_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
		Me.sprVerbal_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprVerbal_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "처방일자"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "나이"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "외/입"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "C"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "약수가코드"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "명칭"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "가감"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "가감코드"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "G"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "예"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "침술"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "혈1"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "혈2"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "혈3"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "일투"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "D"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "총"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "용법"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 21).Value = "참고사항"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 22).Value = "입력자"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 23).Value = "입력일시"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 24).Value = "jrAuto"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 25).Value = "jyAuto"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 26).Value = "Chart"
		Me.sprVerbal_Sheet1.ColumnHeader.Cells.Get(0, 27).Value = "docUser"
		Me.sprVerbal_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprVerbal_Sheet1.ColumnHeader.DefaultStyle.Locked = False
		Me.sprVerbal_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
		Me.sprVerbal_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprVerbal_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.Columns.Get(0).CellType = TextCellType1
		Me.sprVerbal_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(0).Label = "처방일자"
		Me.sprVerbal_Sheet1.Columns.Get(0).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(0).Tag = "처방일자"
		Me.sprVerbal_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(0).Width = 75.0!
		Me.sprVerbal_Sheet1.Columns.Get(1).CellType = TextCellType2
		Me.sprVerbal_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(1).Label = "차트번호"
		Me.sprVerbal_Sheet1.Columns.Get(1).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(1).Tag = "차트번호"
		Me.sprVerbal_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(1).Width = 70.0!
		Me.sprVerbal_Sheet1.Columns.Get(2).CellType = TextCellType3
		Me.sprVerbal_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(2).Label = "수진자명"
		Me.sprVerbal_Sheet1.Columns.Get(2).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(2).Tag = "수진자명"
		Me.sprVerbal_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(2).Width = 75.0!
		Me.sprVerbal_Sheet1.Columns.Get(3).CellType = TextCellType4
		Me.sprVerbal_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(3).Label = "성"
		Me.sprVerbal_Sheet1.Columns.Get(3).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(3).Tag = "성"
		Me.sprVerbal_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(3).Width = 24.0!
		Me.sprVerbal_Sheet1.Columns.Get(4).CellType = TextCellType5
		Me.sprVerbal_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(4).Label = "나이"
		Me.sprVerbal_Sheet1.Columns.Get(4).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(4).Tag = "나이"
		Me.sprVerbal_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(4).Width = 35.0!
		Me.sprVerbal_Sheet1.Columns.Get(5).CellType = TextCellType6
		Me.sprVerbal_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(5).Label = "외/입"
		Me.sprVerbal_Sheet1.Columns.Get(5).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(5).Tag = "외입"
		Me.sprVerbal_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(5).Width = 37.0!
		CheckBoxCellType1.BackgroundImage = New FarPoint.Win.Picture(Nothing, FarPoint.Win.RenderStyle.Normal, System.Drawing.Color.Empty, 0, FarPoint.Win.HorizontalAlignment.Center, FarPoint.Win.VerticalAlignment.Center)
		Me.sprVerbal_Sheet1.Columns.Get(6).CellType = CheckBoxCellType1
		Me.sprVerbal_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(6).Label = "C"
		Me.sprVerbal_Sheet1.Columns.Get(6).Locked = False
		Me.sprVerbal_Sheet1.Columns.Get(6).Tag = "C"
		Me.sprVerbal_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(6).Width = 20.0!
		Me.sprVerbal_Sheet1.Columns.Get(7).CellType = TextCellType7
		Me.sprVerbal_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(7).Label = "약수가코드"
		Me.sprVerbal_Sheet1.Columns.Get(7).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(7).Tag = "약수가코드"
		Me.sprVerbal_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(7).Width = 81.0!
		Me.sprVerbal_Sheet1.Columns.Get(8).CellType = TextCellType8
		Me.sprVerbal_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(8).Label = "명칭"
		Me.sprVerbal_Sheet1.Columns.Get(8).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(8).Tag = "명칭"
		Me.sprVerbal_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(8).Width = 281.0!
		Me.sprVerbal_Sheet1.Columns.Get(9).CellType = TextCellType9
		Me.sprVerbal_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(9).Label = "가감"
		Me.sprVerbal_Sheet1.Columns.Get(9).Tag = "가감"
		Me.sprVerbal_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(9).Width = 30.0!
		Me.sprVerbal_Sheet1.Columns.Get(10).CellType = TextCellType10
		Me.sprVerbal_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(10).Label = "가감코드"
		Me.sprVerbal_Sheet1.Columns.Get(10).Tag = "가감코드"
		Me.sprVerbal_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(10).Width = 55.0!
		Me.sprVerbal_Sheet1.Columns.Get(11).CellType = TextCellType11
		Me.sprVerbal_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(11).Label = "G"
		Me.sprVerbal_Sheet1.Columns.Get(11).Tag = "G"
		Me.sprVerbal_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(11).Width = 18.0!
		Me.sprVerbal_Sheet1.Columns.Get(12).CellType = TextCellType12
		Me.sprVerbal_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(12).Label = "예"
		Me.sprVerbal_Sheet1.Columns.Get(12).Tag = "예"
		Me.sprVerbal_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(12).Width = 18.0!
		Me.sprVerbal_Sheet1.Columns.Get(13).CellType = TextCellType13
		Me.sprVerbal_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(13).Label = "침술"
		Me.sprVerbal_Sheet1.Columns.Get(13).Tag = "침술"
		Me.sprVerbal_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(13).Width = 30.0!
		Me.sprVerbal_Sheet1.Columns.Get(14).CellType = TextCellType14
		Me.sprVerbal_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(14).Label = "혈1"
		Me.sprVerbal_Sheet1.Columns.Get(14).Tag = "혈1"
		Me.sprVerbal_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(14).Width = 38.0!
		Me.sprVerbal_Sheet1.Columns.Get(15).CellType = TextCellType15
		Me.sprVerbal_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(15).Label = "혈2"
		Me.sprVerbal_Sheet1.Columns.Get(15).Tag = "혈2"
		Me.sprVerbal_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(15).Width = 38.0!
		Me.sprVerbal_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(16).Label = "혈3"
		Me.sprVerbal_Sheet1.Columns.Get(16).Tag = "혈3"
		Me.sprVerbal_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(16).Width = 38.0!
		Me.sprVerbal_Sheet1.Columns.Get(17).CellType = TextCellType16
		Me.sprVerbal_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
		Me.sprVerbal_Sheet1.Columns.Get(17).Label = "일투"
		Me.sprVerbal_Sheet1.Columns.Get(17).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(17).Tag = "일투"
		Me.sprVerbal_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(17).Width = 58.0!
		Me.sprVerbal_Sheet1.Columns.Get(18).CellType = TextCellType17
		Me.sprVerbal_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(18).Label = "D"
		Me.sprVerbal_Sheet1.Columns.Get(18).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(18).Tag = "D"
		Me.sprVerbal_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(18).Width = 25.0!
		Me.sprVerbal_Sheet1.Columns.Get(19).CellType = TextCellType18
		Me.sprVerbal_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
		Me.sprVerbal_Sheet1.Columns.Get(19).Label = "총"
		Me.sprVerbal_Sheet1.Columns.Get(19).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(19).Tag = "총"
		Me.sprVerbal_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(19).Width = 25.0!
		Me.sprVerbal_Sheet1.Columns.Get(20).CellType = TextCellType19
		Me.sprVerbal_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(20).Label = "용법"
		Me.sprVerbal_Sheet1.Columns.Get(20).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(20).Tag = "용법"
		Me.sprVerbal_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(20).Width = 100.0!
		Me.sprVerbal_Sheet1.Columns.Get(21).CellType = TextCellType20
		Me.sprVerbal_Sheet1.Columns.Get(21).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(21).Label = "참고사항"
		Me.sprVerbal_Sheet1.Columns.Get(21).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(21).Tag = "참고사항"
		Me.sprVerbal_Sheet1.Columns.Get(21).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(21).Width = 241.0!
		Me.sprVerbal_Sheet1.Columns.Get(22).CellType = TextCellType21
		Me.sprVerbal_Sheet1.Columns.Get(22).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(22).Label = "입력자"
		Me.sprVerbal_Sheet1.Columns.Get(22).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(22).Tag = "입력자"
		Me.sprVerbal_Sheet1.Columns.Get(22).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(22).Width = 82.0!
		Me.sprVerbal_Sheet1.Columns.Get(23).CellType = TextCellType22
		Me.sprVerbal_Sheet1.Columns.Get(23).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(23).Label = "입력일시"
		Me.sprVerbal_Sheet1.Columns.Get(23).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(23).Tag = "입력일시"
		Me.sprVerbal_Sheet1.Columns.Get(23).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(23).Width = 139.0!
		Me.sprVerbal_Sheet1.Columns.Get(24).CellType = TextCellType23
		Me.sprVerbal_Sheet1.Columns.Get(24).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(24).Label = "jrAuto"
		Me.sprVerbal_Sheet1.Columns.Get(24).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(24).Tag = "jrAuto"
		Me.sprVerbal_Sheet1.Columns.Get(24).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(24).Width = 39.0!
		Me.sprVerbal_Sheet1.Columns.Get(25).CellType = TextCellType24
		Me.sprVerbal_Sheet1.Columns.Get(25).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(25).Label = "jyAuto"
		Me.sprVerbal_Sheet1.Columns.Get(25).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(25).Tag = "jyAuto"
		Me.sprVerbal_Sheet1.Columns.Get(25).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(25).Width = 42.0!
		Me.sprVerbal_Sheet1.Columns.Get(26).CellType = TextCellType25
		Me.sprVerbal_Sheet1.Columns.Get(26).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(26).Label = "Chart"
		Me.sprVerbal_Sheet1.Columns.Get(26).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(26).Tag = "Chart"
		Me.sprVerbal_Sheet1.Columns.Get(26).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(27).CellType = TextCellType26
		Me.sprVerbal_Sheet1.Columns.Get(27).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
		Me.sprVerbal_Sheet1.Columns.Get(27).Label = "docUser"
		Me.sprVerbal_Sheet1.Columns.Get(27).Locked = True
		Me.sprVerbal_Sheet1.Columns.Get(27).Tag = "docUser"
		Me.sprVerbal_Sheet1.Columns.Get(27).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
		Me.sprVerbal_Sheet1.Columns.Get(27).Width = 54.0!
		Me.sprVerbal_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.DefaultStyle.Locked = False
		Me.sprVerbal_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
		Me.sprVerbal_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprVerbal_Sheet1.FilterBar.DefaultStyle.Locked = False
		Me.sprVerbal_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
		Me.sprVerbal_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprVerbal_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprVerbal_Sheet1.FilterBarHeaderStyle.Locked = False
		Me.sprVerbal_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
		Me.sprVerbal_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprVerbal_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
		Me.sprVerbal_Sheet1.Protect = True
		Me.sprVerbal_Sheet1.RowHeader.Columns.Default.Resizable = False
		Me.sprVerbal_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprVerbal_Sheet1.RowHeader.DefaultStyle.Locked = False
		Me.sprVerbal_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
		Me.sprVerbal_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprVerbal_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
		Me.sprVerbal_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
		Me.sprVerbal_Sheet1.SheetCornerStyle.Locked = False
		Me.sprVerbal_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
		Me.sprVerbal_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
		Me.sprVerbal_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
		Me.sprVerbal_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
		'
		'Bar
		'
		'
		'
		'
		Me.Bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
		Me.Bar.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.Bar.Location = New System.Drawing.Point(0, 872)
		Me.Bar.Name = "Bar"
		Me.Bar.Size = New System.Drawing.Size(1264, 20)
		Me.Bar.TabIndex = 107
		Me.Bar.Text = "ProgressBarX1"
		'
		'ctms
		'
		Me.ctms.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.전체선택, Me.전체선택취소, Me.ToolStripSeparator1, Me.환자별선택, Me.환자별선택취소, Me.ToolStripSeparator2, Me.선택, Me.선택취소})
		Me.ctms.Name = "ctms"
		Me.ctms.Size = New System.Drawing.Size(159, 148)
		'
		'전체선택
		'
		Me.전체선택.Name = "전체선택"
		Me.전체선택.Size = New System.Drawing.Size(158, 22)
		Me.전체선택.Text = "전체선택"
		'
		'전체선택취소
		'
		Me.전체선택취소.Name = "전체선택취소"
		Me.전체선택취소.Size = New System.Drawing.Size(158, 22)
		Me.전체선택취소.Text = "전체선택취소"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(155, 6)
		'
		'환자별선택
		'
		Me.환자별선택.Name = "환자별선택"
		Me.환자별선택.Size = New System.Drawing.Size(158, 22)
		Me.환자별선택.Text = "환자별선택"
		'
		'환자별선택취소
		'
		Me.환자별선택취소.Name = "환자별선택취소"
		Me.환자별선택취소.Size = New System.Drawing.Size(158, 22)
		Me.환자별선택취소.Text = "환자별선택취소"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(155, 6)
		'
		'선택
		'
		Me.선택.Name = "선택"
		Me.선택.Size = New System.Drawing.Size(158, 22)
		Me.선택.Text = "선택"
		'
		'선택취소
		'
		Me.선택취소.Name = "선택취소"
		Me.선택취소.Size = New System.Drawing.Size(158, 22)
		Me.선택취소.Text = "선택취소"
		'
		'frmBatchVerbal
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(1264, 892)
		Me.Controls.Add(Me.Bar)
		Me.Controls.Add(Me.sprVerbal)
		Me.Controls.Add(Me.PanelEx2)
		Me.EnableGlass = False
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MinimumSize = New System.Drawing.Size(1280, 930)
		Me.Name = "frmBatchVerbal"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "버발(PRN)오더 일괄확인"
		Me.PanelEx2.ResumeLayout(False)
		Me.PanelEx2.PerformLayout()
		CType(Me.dtiEymd, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		CType(Me.dtiSymd, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sprVerbal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.sprVerbal_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ctms.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents cmbSaup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lab_saup As DevComponents.DotNetBar.LabelX
    Friend WithEvents chkType4 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkType3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkType2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chkType1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dtiSymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents sprVerbal As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprVerbal_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents ctms As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 전체선택 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 전체선택취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 환자별선택 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 환자별선택취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 선택 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 선택취소 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optWe As System.Windows.Forms.RadioButton
    Friend WithEvents optIb As System.Windows.Forms.RadioButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents dtiEymd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents chkJrOnly As System.Windows.Forms.CheckBox
End Class
