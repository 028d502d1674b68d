Partial Class frmJrBatch
    Inherits DevComponents.DotNetBar.OfficeForm

    '참고: 다음 프로시저는 Windows Form 디자이너에서 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
    Dim ColumnHeaderStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderFlatOffice2016White")
    Dim FlatColumnHeaderRenderer1 As FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer()
    Dim FilterBarStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarFlatOffice2016White")
    Dim FilterBarCellType1 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
    Dim FilterBarHeaderStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarHeaderFlatOffice2016White")
    Dim FlatFilterBarHeaderRenderer1 As FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer()
    Dim ColumnFooterStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterFlatOffice2016White")
    Dim FlatColumnFooterRenderer1 As FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer = New FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer()
    Dim RowHeaderStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderFlatOffice2016White")
    Dim FlatRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer()
    Dim CornerHeaderStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerHeaderFlatOffice2016White")
    Dim FlatCornerHeaderRenderer1 As FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer()
    Dim CornerFooterStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerFooterFlatOffice2016White")
    Dim FlatCornerFooterRenderer1 As FarPoint.Win.Spread.CellType.FlatCornerFooterRenderer = New FarPoint.Win.Spread.CellType.FlatCornerFooterRenderer()
    Dim DataAreaStyle1 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
    Dim GeneralCellType1 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
    Dim CheckBoxCellType4 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJrBatch))
    Dim CheckBoxCellType5 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
    Dim CheckBoxCellType7 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
    Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
    Dim CheckBoxCellType6 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
    Dim ColumnHeaderStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnHeaderFlatOffice2016White")
    Dim FlatColumnHeaderRenderer10 As FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatColumnHeaderRenderer()
    Dim FilterBarStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarFlatOffice2016White")
    Dim FilterBarCellType10 As FarPoint.Win.Spread.CellType.FilterBarCellType = New FarPoint.Win.Spread.CellType.FilterBarCellType()
    Dim FilterBarHeaderStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("FilterBarHeaderFlatOffice2016White")
    Dim FlatFilterBarHeaderRenderer10 As FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatFilterBarHeaderRenderer()
    Dim ColumnFooterStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("ColumnFooterFlatOffice2016White")
    Dim FlatColumnFooterRenderer10 As FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer = New FarPoint.Win.Spread.CellType.FlatColumnFooterRenderer()
    Dim RowHeaderStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("RowHeaderFlatOffice2016White")
    Dim FlatRowHeaderRenderer9 As FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatRowHeaderRenderer()
    Dim CornerHeaderStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerHeaderFlatOffice2016White")
    Dim FlatCornerHeaderRenderer9 As FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer = New FarPoint.Win.Spread.CellType.FlatCornerHeaderRenderer()
    Dim CornerFooterStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("CornerFooterFlatOffice2016White")
    Dim CornerFooterRenderer9 As FarPoint.Win.Spread.CellType.FlatCornerFooterRenderer = New FarPoint.Win.Spread.CellType.FlatCornerFooterRenderer()
    Dim DataAreaStyle9 As FarPoint.Win.Spread.NamedStyle = New FarPoint.Win.Spread.NamedStyle("DataAreaDefault")
    Dim GeneralCellType13 As FarPoint.Win.Spread.CellType.GeneralCellType = New FarPoint.Win.Spread.CellType.GeneralCellType()
    PanelEx1 = New DevComponents.DotNetBar.PanelEx()
    cmbSub = New DevComponents.DotNetBar.Controls.ComboBoxEx()
    btnSearch = New DevComponents.DotNetBar.ButtonX()
    btnSave = New DevComponents.DotNetBar.ButtonX()
    LabelX2 = New DevComponents.DotNetBar.LabelX()
    LabelX1 = New DevComponents.DotNetBar.LabelX()
    btnExit = New DevComponents.DotNetBar.ButtonX()
    cmbGubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
    cmbSaup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
    Panel1 = New System.Windows.Forms.Panel()
    cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
    LabelX5 = New DevComponents.DotNetBar.LabelX()
    optWe = New System.Windows.Forms.RadioButton()
    optIb = New System.Windows.Forms.RadioButton()
    TxtChartH1 = New pelnodexControls.txtChartH()
    LabelX21 = New DevComponents.DotNetBar.LabelX()
    dtiSymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
    LabelX3 = New DevComponents.DotNetBar.LabelX()
    dtiEymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
    pnlDp = New System.Windows.Forms.Panel()
    cmbDpCode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
    LabelX4 = New DevComponents.DotNetBar.LabelX()
    spr = New FarPoint.Win.Spread.FpSpread()
    spr_Sheet1 = New FarPoint.Win.Spread.SheetView()
    spr_Sheet2 = New FarPoint.Win.Spread.SheetView()
    spr_Sheet3 = New FarPoint.Win.Spread.SheetView()
    spr_Sheet4 = New FarPoint.Win.Spread.SheetView()
    spr_Sheet5 = New FarPoint.Win.Spread.SheetView()
    spr_Sheet6 = New FarPoint.Win.Spread.SheetView()
    spr_Sheet7 = New FarPoint.Win.Spread.SheetView()
    spr_Sheet8 = New FarPoint.Win.Spread.SheetView()
    txtDpCodeSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
    PanelEx1.SuspendLayout()
    Panel1.SuspendLayout()
    CType(dtiSymd, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(dtiEymd, System.ComponentModel.ISupportInitialize).BeginInit()
    pnlDp.SuspendLayout()
    CType(spr, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(spr_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(spr_Sheet2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(spr_Sheet3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(spr_Sheet4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(spr_Sheet5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(spr_Sheet6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(spr_Sheet7, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(spr_Sheet8, System.ComponentModel.ISupportInitialize).BeginInit()
    SuspendLayout()
    ' 
    ' PanelEx1
    ' 
    PanelEx1.CanvasColor = SystemColors.Control
    PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    PanelEx1.Controls.Add(cmbSub)
    PanelEx1.Controls.Add(btnSearch)
    PanelEx1.Controls.Add(btnSave)
    PanelEx1.Controls.Add(LabelX2)
    PanelEx1.Controls.Add(LabelX1)
    PanelEx1.Controls.Add(btnExit)
    PanelEx1.Controls.Add(cmbGubun)
    PanelEx1.Controls.Add(cmbSaup)
    PanelEx1.DisabledBackColor = Color.Empty
    PanelEx1.Dock = DockStyle.Top
    PanelEx1.Location = New Point(0, 0)
    PanelEx1.Name = "PanelEx1"
    PanelEx1.Size = New Size(826, 28)
    PanelEx1.Style.Alignment = StringAlignment.Center
    PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
    PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
    PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
    PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
    PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
    PanelEx1.Style.GradientAngle = 90
    PanelEx1.TabIndex = 0
    ' 
    ' cmbSub
    ' 
    cmbSub.DisplayMember = "Text"
    cmbSub.DrawMode = DrawMode.OwnerDrawFixed
    cmbSub.DropDownStyle = ComboBoxStyle.DropDownList
    cmbSub.DropDownWidth = 210
    cmbSub.FormattingEnabled = True
    cmbSub.ItemHeight = 16
    cmbSub.Location = New Point(403, 3)
    cmbSub.Name = "cmbSub"
    cmbSub.Size = New Size(179, 22)
    cmbSub.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    cmbSub.TabIndex = 70
    cmbSub.Visible = False
    ' 
    ' btnSearch
    ' 
    btnSearch.AccessibleRole = AccessibleRole.PushButton
    btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
    btnSearch.Dock = DockStyle.Right
    btnSearch.Location = New Point(628, 0)
    btnSearch.Name = "btnSearch"
    btnSearch.Size = New Size(66, 28)
    btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    btnSearch.Symbol = ChrW(&HF002)
    btnSearch.SymbolSize = 11.0F
    btnSearch.TabIndex = 69
    btnSearch.Text = "조회"
    ' 
    ' btnSave
    ' 
    btnSave.AccessibleRole = AccessibleRole.PushButton
    btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
    btnSave.Dock = DockStyle.Right
    btnSave.Location = New Point(694, 0)
    btnSave.Name = "btnSave"
    btnSave.Size = New Size(66, 28)
    btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    btnSave.Symbol = ChrW(&HF0C7)
    btnSave.SymbolSize = 11.0F
    btnSave.TabIndex = 68
    btnSave.Text = "저장"
    ' 
    ' LabelX2
    ' 
    LabelX2.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX2.BackgroundStyle.BorderBottomWidth = 1
    LabelX2.BackgroundStyle.BorderColor = Color.Gray
    LabelX2.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX2.BackgroundStyle.BorderLeftWidth = 1
    LabelX2.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX2.BackgroundStyle.BorderRightWidth = 1
    LabelX2.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX2.BackgroundStyle.BorderTopWidth = 1
    LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    LabelX2.Location = New Point(172, 3)
    LabelX2.Name = "LabelX2"
    LabelX2.Size = New Size(49, 22)
    LabelX2.TabIndex = 67
    LabelX2.Text = "구분"
    LabelX2.TextAlignment = StringAlignment.Center
    ' 
    ' LabelX1
    ' 
    LabelX1.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX1.BackgroundStyle.BorderBottomWidth = 1
    LabelX1.BackgroundStyle.BorderColor = Color.Gray
    LabelX1.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX1.BackgroundStyle.BorderLeftWidth = 1
    LabelX1.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX1.BackgroundStyle.BorderRightWidth = 1
    LabelX1.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX1.BackgroundStyle.BorderTopWidth = 1
    LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    LabelX1.Location = New Point(3, 3)
    LabelX1.Name = "LabelX1"
    LabelX1.Size = New Size(49, 22)
    LabelX1.TabIndex = 66
    LabelX1.Text = "사업"
    LabelX1.TextAlignment = StringAlignment.Center
    ' 
    ' btnExit
    ' 
    btnExit.AccessibleRole = AccessibleRole.PushButton
    btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Magenta
    btnExit.Dock = DockStyle.Right
    btnExit.Location = New Point(760, 0)
    btnExit.Name = "btnExit"
    btnExit.Size = New Size(66, 28)
    btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    btnExit.Symbol = ChrW(&HF011)
    btnExit.SymbolSize = 11.0F
    btnExit.TabIndex = 4
    btnExit.Text = "종료"
    ' 
    ' cmbGubun
    ' 
    cmbGubun.DisplayMember = "Text"
    cmbGubun.DrawMode = DrawMode.OwnerDrawFixed
    cmbGubun.DropDownStyle = ComboBoxStyle.DropDownList
    cmbGubun.FormattingEnabled = True
    cmbGubun.ItemHeight = 16
    cmbGubun.Location = New Point(223, 3)
    cmbGubun.Name = "cmbGubun"
    cmbGubun.Size = New Size(179, 22)
    cmbGubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    cmbGubun.TabIndex = 1
    ' 
    ' cmbSaup
    ' 
    cmbSaup.DisplayMember = "Text"
    cmbSaup.DrawMode = DrawMode.OwnerDrawFixed
    cmbSaup.DropDownStyle = ComboBoxStyle.DropDownList
    cmbSaup.FormattingEnabled = True
    cmbSaup.ItemHeight = 16
    cmbSaup.Location = New Point(54, 3)
    cmbSaup.Name = "cmbSaup"
    cmbSaup.Size = New Size(116, 22)
    cmbSaup.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    cmbSaup.TabIndex = 0
    ' 
    ' Panel1
    ' 
    Panel1.Controls.Add(cmbJinchal)
    Panel1.Controls.Add(LabelX5)
    Panel1.Controls.Add(optWe)
    Panel1.Controls.Add(optIb)
    Panel1.Controls.Add(TxtChartH1)
    Panel1.Controls.Add(LabelX21)
    Panel1.Controls.Add(dtiSymd)
    Panel1.Controls.Add(LabelX3)
    Panel1.Controls.Add(dtiEymd)
    Panel1.Dock = DockStyle.Top
    Panel1.Location = New Point(0, 28)
    Panel1.Name = "Panel1"
    Panel1.Size = New Size(826, 28)
    Panel1.TabIndex = 4
    ' 
    ' cmbJinchal
    ' 
    cmbJinchal.DisplayMember = "Text"
    cmbJinchal.DrawMode = DrawMode.OwnerDrawFixed
    cmbJinchal.DropDownStyle = ComboBoxStyle.DropDownList
    cmbJinchal.FormattingEnabled = True
    cmbJinchal.ItemHeight = 16
    cmbJinchal.Location = New Point(562, 3)
    cmbJinchal.Name = "cmbJinchal"
    cmbJinchal.Size = New Size(116, 22)
    cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    cmbJinchal.TabIndex = 241
    ' 
    ' LabelX5
    ' 
    LabelX5.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX5.BackgroundStyle.BorderBottomWidth = 1
    LabelX5.BackgroundStyle.BorderColor = Color.Gray
    LabelX5.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX5.BackgroundStyle.BorderLeftWidth = 1
    LabelX5.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX5.BackgroundStyle.BorderRightWidth = 1
    LabelX5.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX5.BackgroundStyle.BorderTopWidth = 1
    LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    LabelX5.Location = New Point(511, 3)
    LabelX5.Name = "LabelX5"
    LabelX5.Size = New Size(49, 22)
    LabelX5.TabIndex = 240
    LabelX5.Text = "진료실"
    LabelX5.TextAlignment = StringAlignment.Center
    ' 
    ' optWe
    ' 
    optWe.Anchor = AnchorStyles.Top Or AnchorStyles.Right
    optWe.AutoSize = True
    optWe.FlatStyle = FlatStyle.Flat
    optWe.Location = New Point(777, 6)
    optWe.Name = "optWe"
    optWe.Size = New Size(46, 16)
    optWe.TabIndex = 239
    optWe.Text = "외래"
    optWe.UseVisualStyleBackColor = True
    ' 
    ' optIb
    ' 
    optIb.Anchor = AnchorStyles.Top Or AnchorStyles.Right
    optIb.AutoSize = True
    optIb.Checked = True
    optIb.FlatStyle = FlatStyle.Flat
    optIb.Location = New Point(725, 6)
    optIb.Name = "optIb"
    optIb.Size = New Size(46, 16)
    optIb.TabIndex = 238
    optIb.TabStop = True
    optIb.Text = "입원"
    optIb.UseVisualStyleBackColor = True
    ' 
    ' TxtChartH1
    ' 
    TxtChartH1.Border.Class = "TextBoxBorder"
    TxtChartH1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    TxtChartH1.ButtonCustom.Text = "ALL"
    TxtChartH1.ButtonCustom.Visible = True
    TxtChartH1.ButtonCustom2.Symbol = ChrW(&HF002)
    TxtChartH1.ButtonCustom2.Visible = True
    TxtChartH1.Location = New Point(345, 4)
    TxtChartH1.Name = "TxtChartH1"
    TxtChartH1.PreventEnterBeep = True
    TxtChartH1.ShowSuname = False
    TxtChartH1.Size = New Size(160, 21)
    TxtChartH1.TabIndex = 237
    TxtChartH1.Tag = ""
    ' 
    ' LabelX21
    ' 
    LabelX21.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX21.BackgroundStyle.BorderBottomWidth = 1
    LabelX21.BackgroundStyle.BorderColor = Color.Gray
    LabelX21.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX21.BackgroundStyle.BorderLeftWidth = 1
    LabelX21.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX21.BackgroundStyle.BorderRightWidth = 1
    LabelX21.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX21.BackgroundStyle.BorderTopWidth = 1
    LabelX21.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    LabelX21.Location = New Point(3, 3)
    LabelX21.Name = "LabelX21"
    LabelX21.Size = New Size(49, 22)
    LabelX21.TabIndex = 65
    LabelX21.Text = "기간"
    LabelX21.TextAlignment = StringAlignment.Center
    ' 
    ' dtiSymd
    ' 
    dtiSymd.BackgroundStyle.Class = "DateTimeInputBackground"
    dtiSymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    dtiSymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
    dtiSymd.ButtonDropDown.Visible = True
    dtiSymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
    dtiSymd.IsPopupCalendarOpen = False
    dtiSymd.Location = New Point(54, 4)
    dtiSymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    dtiSymd.MonthCalendar.CalendarDimensions = New Size(1, 1)
    dtiSymd.MonthCalendar.ClearButtonVisible = True
    dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
    dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
    dtiSymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
    dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
    dtiSymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
    dtiSymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    dtiSymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
    dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
    dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
    dtiSymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
    dtiSymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    dtiSymd.MonthCalendar.TodayButtonVisible = True
    dtiSymd.Name = "dtiSymd"
    dtiSymd.Size = New Size(116, 21)
    dtiSymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    dtiSymd.TabIndex = 64
    ' 
    ' LabelX3
    ' 
    LabelX3.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX3.BackgroundStyle.BorderBottomWidth = 1
    LabelX3.BackgroundStyle.BorderColor = Color.Gray
    LabelX3.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX3.BackgroundStyle.BorderLeftWidth = 1
    LabelX3.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX3.BackgroundStyle.BorderRightWidth = 1
    LabelX3.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX3.BackgroundStyle.BorderTopWidth = 1
    LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    LabelX3.Location = New Point(294, 3)
    LabelX3.Name = "LabelX3"
    LabelX3.Size = New Size(49, 22)
    LabelX3.TabIndex = 66
    LabelX3.Text = "차트"
    LabelX3.TextAlignment = StringAlignment.Center
    ' 
    ' dtiEymd
    ' 
    dtiEymd.BackgroundStyle.Class = "DateTimeInputBackground"
    dtiEymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    dtiEymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
    dtiEymd.ButtonDropDown.Visible = True
    dtiEymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
    dtiEymd.IsPopupCalendarOpen = False
    dtiEymd.Location = New Point(172, 4)
    dtiEymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    dtiEymd.MonthCalendar.CalendarDimensions = New Size(1, 1)
    dtiEymd.MonthCalendar.ClearButtonVisible = True
    dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
    dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
    dtiEymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
    dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
    dtiEymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
    dtiEymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    dtiEymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
    dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
    dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
    dtiEymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
    dtiEymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    dtiEymd.MonthCalendar.TodayButtonVisible = True
    dtiEymd.Name = "dtiEymd"
    dtiEymd.Size = New Size(116, 21)
    dtiEymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    dtiEymd.TabIndex = 63
    ' 
    ' pnlDp
    ' 
    pnlDp.Controls.Add(txtDpCodeSearch)
    pnlDp.Controls.Add(cmbDpCode)
    pnlDp.Controls.Add(LabelX4)
    pnlDp.Dock = DockStyle.Top
    pnlDp.Location = New Point(0, 56)
    pnlDp.Name = "pnlDp"
    pnlDp.Size = New Size(826, 28)
    pnlDp.TabIndex = 66
    ' 
    ' cmbDpCode
    ' 
    cmbDpCode.DisplayMember = "Text"
    cmbDpCode.DrawMode = DrawMode.OwnerDrawFixed
    cmbDpCode.DropDownStyle = ComboBoxStyle.DropDownList
    cmbDpCode.FormattingEnabled = True
    cmbDpCode.ItemHeight = 16
    cmbDpCode.Location = New Point(116, 4)
    cmbDpCode.Name = "cmbDpCode"
    cmbDpCode.Size = New Size(389, 22)
    cmbDpCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2010
    cmbDpCode.TabIndex = 67
    ' 
    ' LabelX4
    ' 
    LabelX4.BackgroundStyle.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX4.BackgroundStyle.BorderBottomWidth = 1
    LabelX4.BackgroundStyle.BorderColor = Color.Gray
    LabelX4.BackgroundStyle.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX4.BackgroundStyle.BorderLeftWidth = 1
    LabelX4.BackgroundStyle.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX4.BackgroundStyle.BorderRightWidth = 1
    LabelX4.BackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
    LabelX4.BackgroundStyle.BorderTopWidth = 1
    LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
    LabelX4.Location = New Point(3, 3)
    LabelX4.Name = "LabelX4"
    LabelX4.Size = New Size(111, 22)
    LabelX4.TabIndex = 66
    LabelX4.Text = "변경할 위탁 기관"
    LabelX4.TextAlignment = StringAlignment.Center
    ' 
    ' spr
    ' 
    spr.AccessibleDescription = "spr, 조제료미산정, Row 0, Column 0"
    spr.Dock = DockStyle.Fill
    spr.Location = New Point(0, 84)
    spr.Name = "spr"
    ColumnHeaderStyle1.BackColor = Color.White
    ColumnHeaderStyle1.ForeColor = SystemColors.ControlText
    ColumnHeaderStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FlatColumnHeaderRenderer1.ActiveFontStyle = FontStyle.Regular
    FlatColumnHeaderRenderer1.BackColor = Color.Empty
    FlatColumnHeaderRenderer1.BackColor2 = Color.Empty
    FlatColumnHeaderRenderer1.DarkColor = Color.Empty
    FlatColumnHeaderRenderer1.Font = Nothing
    FlatColumnHeaderRenderer1.ForeColor = Color.Empty
    FlatColumnHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
    FlatColumnHeaderRenderer1.LightColor = Color.Empty
    FlatColumnHeaderRenderer1.Name = Nothing
    FlatColumnHeaderRenderer1.TextRotationAngle = 0R
    FlatColumnHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
    ColumnHeaderStyle1.Renderer = FlatColumnHeaderRenderer1
    ColumnHeaderStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    FilterBarStyle1.BackColor = Color.White
    FilterBarCellType1.FormatString = ""
    FilterBarStyle1.CellType = FilterBarCellType1
    FilterBarStyle1.ForeColor = SystemColors.ControlText
    FilterBarStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FilterBarStyle1.Renderer = FilterBarCellType1
    FilterBarStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    FilterBarHeaderStyle1.BackColor = Color.White
    FilterBarHeaderStyle1.ForeColor = SystemColors.ControlText
    FilterBarHeaderStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FlatFilterBarHeaderRenderer1.BackColor = Color.Empty
    FlatFilterBarHeaderRenderer1.BackColor2 = Color.Empty
    FlatFilterBarHeaderRenderer1.DarkColor = Color.Empty
    FlatFilterBarHeaderRenderer1.Font = Nothing
    FlatFilterBarHeaderRenderer1.ForeColor = Color.Empty
    FlatFilterBarHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
    FlatFilterBarHeaderRenderer1.LightColor = Color.Empty
    FlatFilterBarHeaderRenderer1.Name = Nothing
    FlatFilterBarHeaderRenderer1.TextRotationAngle = 0R
    FlatFilterBarHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
    FilterBarHeaderStyle1.Renderer = FlatFilterBarHeaderRenderer1
    FilterBarHeaderStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    ColumnFooterStyle1.BackColor = Color.White
    ColumnFooterStyle1.ForeColor = SystemColors.ControlText
    ColumnFooterStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FlatColumnFooterRenderer1.ActiveFontStyle = FontStyle.Regular
    FlatColumnFooterRenderer1.BackColor = Color.Empty
    FlatColumnFooterRenderer1.BackColor2 = Color.Empty
    FlatColumnFooterRenderer1.DarkColor = Color.Empty
    FlatColumnFooterRenderer1.Font = Nothing
    FlatColumnFooterRenderer1.ForeColor = Color.Empty
    FlatColumnFooterRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
    FlatColumnFooterRenderer1.LightColor = Color.Empty
    FlatColumnFooterRenderer1.Name = Nothing
    FlatColumnFooterRenderer1.TextRotationAngle = 0R
    FlatColumnFooterRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
    ColumnFooterStyle1.Renderer = FlatColumnFooterRenderer1
    ColumnFooterStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    RowHeaderStyle1.BackColor = Color.White
    RowHeaderStyle1.ForeColor = SystemColors.ControlText
    RowHeaderStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FlatRowHeaderRenderer1.ActiveFontStyle = FontStyle.Regular
    FlatRowHeaderRenderer1.BackColor = Color.Empty
    FlatRowHeaderRenderer1.BackColor2 = Color.Empty
    FlatRowHeaderRenderer1.DarkColor = Color.Empty
    FlatRowHeaderRenderer1.Font = Nothing
    FlatRowHeaderRenderer1.ForeColor = Color.Empty
    FlatRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
    FlatRowHeaderRenderer1.LightColor = Color.Empty
    FlatRowHeaderRenderer1.Name = Nothing
    FlatRowHeaderRenderer1.TextRotationAngle = 0R
    FlatRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
    RowHeaderStyle1.Renderer = FlatRowHeaderRenderer1
    RowHeaderStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    CornerHeaderStyle1.BackColor = Color.White
    CornerHeaderStyle1.ForeColor = SystemColors.ControlText
    CornerHeaderStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    CornerHeaderStyle1.Renderer = FlatCornerHeaderRenderer1
    CornerHeaderStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    CornerFooterStyle1.BackColor = Color.White
    CornerFooterStyle1.ForeColor = SystemColors.ControlText
    CornerFooterStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    CornerFooterStyle1.Renderer = FlatCornerFooterRenderer1
    CornerFooterStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    DataAreaStyle1.BackColor = Color.Empty
    DataAreaStyle1.CellType = GeneralCellType1
    DataAreaStyle1.ForeColor = SystemColors.WindowText
    DataAreaStyle1.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    DataAreaStyle1.Renderer = GeneralCellType1
    DataAreaStyle1.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {spr_Sheet1, spr_Sheet2, spr_Sheet3, spr_Sheet4, spr_Sheet5, spr_Sheet6, spr_Sheet7, spr_Sheet8})
    spr.Size = New Size(826, 525)
    spr.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
    spr.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {ColumnHeaderStyle1, FilterBarStyle1, FilterBarHeaderStyle1, ColumnFooterStyle1, RowHeaderStyle1, CornerHeaderStyle1, CornerFooterStyle1, DataAreaStyle1})
    spr.TabIndex = 67
    spr.TabStripPolicy = FarPoint.Win.Spread.TabStripPolicy.Always
    spr.TabStripRatio = 0.66263603385731598R
    ' 
    ' spr_Sheet1
    ' 
    spr_Sheet1.Reset()
    spr_Sheet1.SheetName = "의뢰기관"
    ' Formulas and custom names must be loaded with R1C1 reference style
    spr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    spr_Sheet1.ColumnCount = 9
    spr_Sheet1.RowCount = 1
    spr_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
    spr_Sheet1.Cells.Get(0, 8).Tag = ""
    spr_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.ColumnFooter.DefaultStyle.BackColor = Color.Empty
    spr_Sheet1.ColumnFooter.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet1.ColumnFooter.DefaultStyle.Locked = False
    spr_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
    spr_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.ColumnFooterSheetCornerStyle.BackColor = Color.Empty
    spr_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
    spr_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
    spr_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
    spr_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "진료일자"
    spr_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "차트"
    spr_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "수진자"
    spr_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "유형"
    spr_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "성"
    spr_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "나이"
    spr_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "진찰"
    spr_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "위탁기관"
    spr_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.ColumnHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet1.ColumnHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet1.ColumnHeader.DefaultStyle.Locked = False
    spr_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
    spr_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet1.Columns.Get(0).Label = "C"
    spr_Sheet1.Columns.Get(0).Tag = "C"
    spr_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet1.Columns.Get(0).Width = 20.0F
    spr_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet1.Columns.Get(1).Label = "진료일자"
    spr_Sheet1.Columns.Get(1).Locked = True
    spr_Sheet1.Columns.Get(1).Tag = "진료일자"
    spr_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet1.Columns.Get(1).Width = 80.0F
    spr_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet1.Columns.Get(2).Label = "차트"
    spr_Sheet1.Columns.Get(2).Locked = True
    spr_Sheet1.Columns.Get(2).Tag = "차트"
    spr_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet1.Columns.Get(3).Label = "수진자"
    spr_Sheet1.Columns.Get(3).Locked = True
    spr_Sheet1.Columns.Get(3).Tag = "수진자"
    spr_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet1.Columns.Get(4).Label = "유형"
    spr_Sheet1.Columns.Get(4).Locked = True
    spr_Sheet1.Columns.Get(4).Tag = "유형"
    spr_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet1.Columns.Get(5).Label = "성"
    spr_Sheet1.Columns.Get(5).Locked = True
    spr_Sheet1.Columns.Get(5).Tag = "성"
    spr_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet1.Columns.Get(5).Width = 25.0F
    spr_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet1.Columns.Get(6).Label = "나이"
    spr_Sheet1.Columns.Get(6).Locked = True
    spr_Sheet1.Columns.Get(6).Tag = "나이"
    spr_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet1.Columns.Get(6).Width = 50.0F
    spr_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet1.Columns.Get(7).Label = "진찰"
    spr_Sheet1.Columns.Get(7).Locked = True
    spr_Sheet1.Columns.Get(7).Tag = "진찰"
    spr_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet1.Columns.Get(8).Label = "위탁기관"
    spr_Sheet1.Columns.Get(8).Locked = True
    spr_Sheet1.Columns.Get(8).Tag = "위탁기관"
    spr_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet1.Columns.Get(8).Width = 119.0F
    spr_Sheet1.DefaultStyle.BackColor = Color.Empty
    spr_Sheet1.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet1.DefaultStyle.Locked = False
    spr_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
    spr_Sheet1.FilterBar.DefaultStyle.BackColor = Color.Empty
    spr_Sheet1.FilterBar.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet1.FilterBar.DefaultStyle.Locked = False
    spr_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
    spr_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.FilterBarHeaderStyle.BackColor = Color.Empty
    spr_Sheet1.FilterBarHeaderStyle.ForeColor = Color.Empty
    spr_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet1.FilterBarHeaderStyle.Locked = False
    spr_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
    spr_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.Protect = True
    spr_Sheet1.RowHeader.Columns.Default.Resizable = False
    spr_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.RowHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet1.RowHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet1.RowHeader.DefaultStyle.Locked = False
    spr_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
    spr_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.SheetCornerStyle.BackColor = Color.Empty
    spr_Sheet1.SheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet1.SheetCornerStyle.Locked = False
    spr_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
    spr_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    ' 
    ' spr_Sheet2
    ' 
    spr_Sheet2.Reset()
    spr_Sheet2.SheetName = "조제료미산정"
    ' Formulas and custom names must be loaded with R1C1 reference style
    spr_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    spr_Sheet2.ColumnCount = 8
    spr_Sheet2.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
    spr_Sheet2.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.ColumnFooter.DefaultStyle.BackColor = Color.Empty
    spr_Sheet2.ColumnFooter.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet2.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet2.ColumnFooter.DefaultStyle.Locked = False
    spr_Sheet2.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
    spr_Sheet2.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet2.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.ColumnFooterSheetCornerStyle.BackColor = Color.Empty
    spr_Sheet2.ColumnFooterSheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet2.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet2.ColumnFooterSheetCornerStyle.Locked = False
    spr_Sheet2.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
    spr_Sheet2.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet2.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.ColumnHeader.Cells.Get(0, 0).Value = "조제료" & vbCrLf & "미산정"
    spr_Sheet2.ColumnHeader.Cells.Get(0, 1).Value = "진료일자"
    spr_Sheet2.ColumnHeader.Cells.Get(0, 2).Value = "차트"
    spr_Sheet2.ColumnHeader.Cells.Get(0, 3).Value = "수진자"
    spr_Sheet2.ColumnHeader.Cells.Get(0, 4).Value = "유형"
    spr_Sheet2.ColumnHeader.Cells.Get(0, 5).Value = "성"
    spr_Sheet2.ColumnHeader.Cells.Get(0, 6).Value = "나이"
    spr_Sheet2.ColumnHeader.Cells.Get(0, 7).Value = "진찰"
    spr_Sheet2.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.ColumnHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet2.ColumnHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet2.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet2.ColumnHeader.DefaultStyle.Locked = False
    spr_Sheet2.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
    spr_Sheet2.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet2.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.ColumnHeader.Rows.Get(0).Height = 31.0F
    CheckBoxCellType4.Picture.False = CType(resources.GetObject("resource.False"), Image)
    CheckBoxCellType4.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled"), Image)
    CheckBoxCellType4.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed"), Image)
    CheckBoxCellType4.Picture.True = CType(resources.GetObject("resource.True"), Image)
    CheckBoxCellType4.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled"), Image)
    CheckBoxCellType4.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed"), Image)
    spr_Sheet2.Columns.Get(0).CellType = CheckBoxCellType4
    spr_Sheet2.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet2.Columns.Get(0).Label = "조제료" & vbCrLf & "미산정"
    spr_Sheet2.Columns.Get(0).Tag = "C"
    spr_Sheet2.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet2.Columns.Get(0).Width = 49.0F
    spr_Sheet2.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet2.Columns.Get(1).Label = "진료일자"
    spr_Sheet2.Columns.Get(1).Tag = "진료일자"
    spr_Sheet2.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet2.Columns.Get(1).Width = 80.0F
    spr_Sheet2.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet2.Columns.Get(2).Label = "차트"
    spr_Sheet2.Columns.Get(2).Tag = "차트"
    spr_Sheet2.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet2.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet2.Columns.Get(3).Label = "수진자"
    spr_Sheet2.Columns.Get(3).Tag = "수진자"
    spr_Sheet2.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet2.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet2.Columns.Get(4).Label = "유형"
    spr_Sheet2.Columns.Get(4).Tag = "유형"
    spr_Sheet2.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet2.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet2.Columns.Get(5).Label = "성"
    spr_Sheet2.Columns.Get(5).Tag = "성"
    spr_Sheet2.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet2.Columns.Get(5).Width = 25.0F
    spr_Sheet2.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet2.Columns.Get(6).Label = "나이"
    spr_Sheet2.Columns.Get(6).Tag = "나이"
    spr_Sheet2.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet2.Columns.Get(6).Width = 50.0F
    spr_Sheet2.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet2.Columns.Get(7).Label = "진찰"
    spr_Sheet2.Columns.Get(7).Tag = "진찰"
    spr_Sheet2.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet2.DefaultStyle.BackColor = Color.Empty
    spr_Sheet2.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet2.DefaultStyle.Locked = False
    spr_Sheet2.DefaultStyle.Parent = "DataAreaDefault"
    spr_Sheet2.FilterBar.DefaultStyle.BackColor = Color.Empty
    spr_Sheet2.FilterBar.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet2.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet2.FilterBar.DefaultStyle.Locked = False
    spr_Sheet2.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
    spr_Sheet2.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet2.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.FilterBarHeaderStyle.BackColor = Color.Empty
    spr_Sheet2.FilterBarHeaderStyle.ForeColor = Color.Empty
    spr_Sheet2.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet2.FilterBarHeaderStyle.Locked = False
    spr_Sheet2.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
    spr_Sheet2.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet2.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.Protect = True
    spr_Sheet2.RowHeader.Columns.Default.Resizable = False
    spr_Sheet2.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.RowHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet2.RowHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet2.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet2.RowHeader.DefaultStyle.Locked = False
    spr_Sheet2.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
    spr_Sheet2.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet2.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.SheetCornerStyle.BackColor = Color.Empty
    spr_Sheet2.SheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet2.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet2.SheetCornerStyle.Locked = False
    spr_Sheet2.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
    spr_Sheet2.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet2.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet2.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    ' 
    ' spr_Sheet3
    ' 
    spr_Sheet3.Reset()
    spr_Sheet3.SheetName = "가루약처방"
    ' Formulas and custom names must be loaded with R1C1 reference style
    spr_Sheet3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    spr_Sheet3.ColumnCount = 8
    spr_Sheet3.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
    spr_Sheet3.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.ColumnFooter.DefaultStyle.BackColor = Color.Empty
    spr_Sheet3.ColumnFooter.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet3.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet3.ColumnFooter.DefaultStyle.Locked = False
    spr_Sheet3.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
    spr_Sheet3.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet3.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.ColumnFooterSheetCornerStyle.BackColor = Color.Empty
    spr_Sheet3.ColumnFooterSheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet3.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet3.ColumnFooterSheetCornerStyle.Locked = False
    spr_Sheet3.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
    spr_Sheet3.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet3.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.ColumnHeader.Cells.Get(0, 0).Value = "가루약처방"
    spr_Sheet3.ColumnHeader.Cells.Get(0, 1).Value = "진료일자"
    spr_Sheet3.ColumnHeader.Cells.Get(0, 2).Value = "차트"
    spr_Sheet3.ColumnHeader.Cells.Get(0, 3).Value = "수진자"
    spr_Sheet3.ColumnHeader.Cells.Get(0, 4).Value = "유형"
    spr_Sheet3.ColumnHeader.Cells.Get(0, 5).Value = "성"
    spr_Sheet3.ColumnHeader.Cells.Get(0, 6).Value = "나이"
    spr_Sheet3.ColumnHeader.Cells.Get(0, 7).Value = "진찰"
    spr_Sheet3.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.ColumnHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet3.ColumnHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet3.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet3.ColumnHeader.DefaultStyle.Locked = False
    spr_Sheet3.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
    spr_Sheet3.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet3.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.ColumnHeader.Rows.Get(0).Height = 31.0F
    CheckBoxCellType5.Picture.False = CType(resources.GetObject("resource.False1"), Image)
    CheckBoxCellType5.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled1"), Image)
    CheckBoxCellType5.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed1"), Image)
    CheckBoxCellType5.Picture.True = CType(resources.GetObject("resource.True1"), Image)
    CheckBoxCellType5.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled1"), Image)
    CheckBoxCellType5.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed1"), Image)
    spr_Sheet3.Columns.Get(0).CellType = CheckBoxCellType5
    spr_Sheet3.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet3.Columns.Get(0).Label = "가루약처방"
    spr_Sheet3.Columns.Get(0).Tag = "C"
    spr_Sheet3.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet3.Columns.Get(0).Width = 49.0F
    spr_Sheet3.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet3.Columns.Get(1).Label = "진료일자"
    spr_Sheet3.Columns.Get(1).Tag = "진료일자"
    spr_Sheet3.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet3.Columns.Get(1).Width = 80.0F
    spr_Sheet3.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet3.Columns.Get(2).Label = "차트"
    spr_Sheet3.Columns.Get(2).Tag = "차트"
    spr_Sheet3.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet3.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet3.Columns.Get(3).Label = "수진자"
    spr_Sheet3.Columns.Get(3).Tag = "수진자"
    spr_Sheet3.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet3.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet3.Columns.Get(4).Label = "유형"
    spr_Sheet3.Columns.Get(4).Tag = "유형"
    spr_Sheet3.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet3.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet3.Columns.Get(5).Label = "성"
    spr_Sheet3.Columns.Get(5).Tag = "성"
    spr_Sheet3.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet3.Columns.Get(5).Width = 25.0F
    spr_Sheet3.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet3.Columns.Get(6).Label = "나이"
    spr_Sheet3.Columns.Get(6).Tag = "나이"
    spr_Sheet3.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet3.Columns.Get(6).Width = 50.0F
    spr_Sheet3.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet3.Columns.Get(7).Label = "진찰"
    spr_Sheet3.Columns.Get(7).Tag = "진찰"
    spr_Sheet3.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet3.DefaultStyle.BackColor = Color.Empty
    spr_Sheet3.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet3.DefaultStyle.Locked = False
    spr_Sheet3.DefaultStyle.Parent = "DataAreaDefault"
    spr_Sheet3.FilterBar.DefaultStyle.BackColor = Color.Empty
    spr_Sheet3.FilterBar.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet3.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet3.FilterBar.DefaultStyle.Locked = False
    spr_Sheet3.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
    spr_Sheet3.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet3.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.FilterBarHeaderStyle.BackColor = Color.Empty
    spr_Sheet3.FilterBarHeaderStyle.ForeColor = Color.Empty
    spr_Sheet3.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet3.FilterBarHeaderStyle.Locked = False
    spr_Sheet3.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
    spr_Sheet3.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet3.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.Protect = True
    spr_Sheet3.RowHeader.Columns.Default.Resizable = False
    spr_Sheet3.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.RowHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet3.RowHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet3.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet3.RowHeader.DefaultStyle.Locked = False
    spr_Sheet3.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
    spr_Sheet3.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet3.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.SheetCornerStyle.BackColor = Color.Empty
    spr_Sheet3.SheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet3.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet3.SheetCornerStyle.Locked = False
    spr_Sheet3.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
    spr_Sheet3.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet3.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet3.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    ' 
    ' spr_Sheet4
    ' 
    spr_Sheet4.Reset()
    spr_Sheet4.SheetName = "급여제한"
    ' Formulas and custom names must be loaded with R1C1 reference style
    spr_Sheet4.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    spr_Sheet4.ColumnCount = 8
    spr_Sheet4.ActiveColumnIndex = 4
    spr_Sheet4.ActiveRowIndex = 2
    spr_Sheet4.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
    spr_Sheet4.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.ColumnFooter.DefaultStyle.BackColor = Color.Empty
    spr_Sheet4.ColumnFooter.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet4.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet4.ColumnFooter.DefaultStyle.Locked = False
    spr_Sheet4.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
    spr_Sheet4.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet4.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.ColumnFooterSheetCornerStyle.BackColor = Color.Empty
    spr_Sheet4.ColumnFooterSheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet4.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet4.ColumnFooterSheetCornerStyle.Locked = False
    spr_Sheet4.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
    spr_Sheet4.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet4.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.ColumnHeader.Cells.Get(0, 0).Value = "C"
    spr_Sheet4.ColumnHeader.Cells.Get(0, 1).Value = "진료일자"
    spr_Sheet4.ColumnHeader.Cells.Get(0, 2).Value = "차트"
    spr_Sheet4.ColumnHeader.Cells.Get(0, 3).Value = "수진자"
    spr_Sheet4.ColumnHeader.Cells.Get(0, 4).Value = "유형"
    spr_Sheet4.ColumnHeader.Cells.Get(0, 5).Value = "성"
    spr_Sheet4.ColumnHeader.Cells.Get(0, 6).Value = "나이"
    spr_Sheet4.ColumnHeader.Cells.Get(0, 7).Value = "진찰"
    spr_Sheet4.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.ColumnHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet4.ColumnHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet4.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet4.ColumnHeader.DefaultStyle.Locked = False
    spr_Sheet4.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
    spr_Sheet4.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet4.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.ColumnHeader.Rows.Get(0).Height = 31.0F
    CheckBoxCellType7.Picture.False = CType(resources.GetObject("resource.False2"), Image)
    CheckBoxCellType7.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled2"), Image)
    CheckBoxCellType7.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed2"), Image)
    CheckBoxCellType7.Picture.True = CType(resources.GetObject("resource.True2"), Image)
    CheckBoxCellType7.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled2"), Image)
    CheckBoxCellType7.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed2"), Image)
    spr_Sheet4.Columns.Get(0).CellType = CheckBoxCellType7
    spr_Sheet4.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet4.Columns.Get(0).Label = "C"
    spr_Sheet4.Columns.Get(0).Tag = "C"
    spr_Sheet4.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet4.Columns.Get(0).Width = 49.0F
    spr_Sheet4.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet4.Columns.Get(1).Label = "진료일자"
    spr_Sheet4.Columns.Get(1).Tag = "진료일자"
    spr_Sheet4.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet4.Columns.Get(1).Width = 80.0F
    spr_Sheet4.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet4.Columns.Get(2).Label = "차트"
    spr_Sheet4.Columns.Get(2).Tag = "차트"
    spr_Sheet4.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet4.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet4.Columns.Get(3).Label = "수진자"
    spr_Sheet4.Columns.Get(3).Tag = "수진자"
    spr_Sheet4.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet4.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet4.Columns.Get(4).Label = "유형"
    spr_Sheet4.Columns.Get(4).Tag = "유형"
    spr_Sheet4.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet4.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet4.Columns.Get(5).Label = "성"
    spr_Sheet4.Columns.Get(5).Tag = "성"
    spr_Sheet4.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet4.Columns.Get(5).Width = 25.0F
    spr_Sheet4.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet4.Columns.Get(6).Label = "나이"
    spr_Sheet4.Columns.Get(6).Tag = "나이"
    spr_Sheet4.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet4.Columns.Get(6).Width = 50.0F
    spr_Sheet4.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet4.Columns.Get(7).Label = "진찰"
    spr_Sheet4.Columns.Get(7).Tag = "진찰"
    spr_Sheet4.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet4.DefaultStyle.BackColor = Color.Empty
    spr_Sheet4.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet4.DefaultStyle.Locked = False
    spr_Sheet4.DefaultStyle.Parent = "DataAreaDefault"
    spr_Sheet4.FilterBar.DefaultStyle.BackColor = Color.Empty
    spr_Sheet4.FilterBar.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet4.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet4.FilterBar.DefaultStyle.Locked = False
    spr_Sheet4.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
    spr_Sheet4.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet4.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.FilterBarHeaderStyle.BackColor = Color.Empty
    spr_Sheet4.FilterBarHeaderStyle.ForeColor = Color.Empty
    spr_Sheet4.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet4.FilterBarHeaderStyle.Locked = False
    spr_Sheet4.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
    spr_Sheet4.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet4.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.Protect = True
    spr_Sheet4.RowHeader.Columns.Default.Resizable = False
    spr_Sheet4.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.RowHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet4.RowHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet4.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet4.RowHeader.DefaultStyle.Locked = False
    spr_Sheet4.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
    spr_Sheet4.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet4.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.SheetCornerStyle.BackColor = Color.Empty
    spr_Sheet4.SheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet4.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet4.SheetCornerStyle.Locked = False
    spr_Sheet4.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
    spr_Sheet4.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet4.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet4.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    ' 
    ' spr_Sheet5
    ' 
    spr_Sheet5.Reset()
    spr_Sheet5.SheetName = "진료구분"
    ' Formulas and custom names must be loaded with R1C1 reference style
    spr_Sheet5.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    spr_Sheet5.ColumnCount = 8
    spr_Sheet5.RowCount = 1
    spr_Sheet5.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
    spr_Sheet5.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.ColumnFooter.DefaultStyle.BackColor = Color.Empty
    spr_Sheet5.ColumnFooter.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet5.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet5.ColumnFooter.DefaultStyle.Locked = False
    spr_Sheet5.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
    spr_Sheet5.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet5.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.ColumnFooterSheetCornerStyle.BackColor = Color.Empty
    spr_Sheet5.ColumnFooterSheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet5.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet5.ColumnFooterSheetCornerStyle.Locked = False
    spr_Sheet5.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
    spr_Sheet5.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet5.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.ColumnHeader.Cells.Get(0, 0).Value = "진료일자"
    spr_Sheet5.ColumnHeader.Cells.Get(0, 1).Value = "차트"
    spr_Sheet5.ColumnHeader.Cells.Get(0, 2).Value = "수진자"
    spr_Sheet5.ColumnHeader.Cells.Get(0, 3).Value = "유형"
    spr_Sheet5.ColumnHeader.Cells.Get(0, 4).Value = "성"
    spr_Sheet5.ColumnHeader.Cells.Get(0, 5).Value = "나이"
    spr_Sheet5.ColumnHeader.Cells.Get(0, 6).Value = "진찰"
    spr_Sheet5.ColumnHeader.Cells.Get(0, 7).Value = "종류"
    spr_Sheet5.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.ColumnHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet5.ColumnHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet5.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet5.ColumnHeader.DefaultStyle.Locked = False
    spr_Sheet5.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
    spr_Sheet5.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet5.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.ColumnHeader.Rows.Get(0).Height = 31.0F
    spr_Sheet5.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet5.Columns.Get(0).Label = "진료일자"
    spr_Sheet5.Columns.Get(0).Tag = "진료일자"
    spr_Sheet5.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet5.Columns.Get(0).Width = 80.0F
    spr_Sheet5.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet5.Columns.Get(1).Label = "차트"
    spr_Sheet5.Columns.Get(1).Tag = "차트"
    spr_Sheet5.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet5.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet5.Columns.Get(2).Label = "수진자"
    spr_Sheet5.Columns.Get(2).Tag = "수진자"
    spr_Sheet5.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet5.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet5.Columns.Get(3).Label = "유형"
    spr_Sheet5.Columns.Get(3).Tag = "유형"
    spr_Sheet5.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet5.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet5.Columns.Get(4).Label = "성"
    spr_Sheet5.Columns.Get(4).Tag = "성"
    spr_Sheet5.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet5.Columns.Get(4).Width = 25.0F
    spr_Sheet5.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet5.Columns.Get(5).Label = "나이"
    spr_Sheet5.Columns.Get(5).Tag = "나이"
    spr_Sheet5.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet5.Columns.Get(5).Width = 50.0F
    spr_Sheet5.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet5.Columns.Get(6).Label = "진찰"
    spr_Sheet5.Columns.Get(6).Tag = "진찰"
    spr_Sheet5.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet5.Columns.Get(7).CellType = TextCellType7
    spr_Sheet5.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet5.Columns.Get(7).Label = "종류"
    spr_Sheet5.Columns.Get(7).Tag = "종류"
    spr_Sheet5.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet5.Columns.Get(7).Width = 319.0F
    spr_Sheet5.DefaultStyle.BackColor = Color.Empty
    spr_Sheet5.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet5.DefaultStyle.Locked = False
    spr_Sheet5.DefaultStyle.Parent = "DataAreaDefault"
    spr_Sheet5.FilterBar.DefaultStyle.BackColor = Color.Empty
    spr_Sheet5.FilterBar.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet5.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet5.FilterBar.DefaultStyle.Locked = False
    spr_Sheet5.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
    spr_Sheet5.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet5.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.FilterBarHeaderStyle.BackColor = Color.Empty
    spr_Sheet5.FilterBarHeaderStyle.ForeColor = Color.Empty
    spr_Sheet5.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet5.FilterBarHeaderStyle.Locked = False
    spr_Sheet5.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
    spr_Sheet5.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet5.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.Protect = True
    spr_Sheet5.RowHeader.Columns.Default.Resizable = False
    spr_Sheet5.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.RowHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet5.RowHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet5.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet5.RowHeader.DefaultStyle.Locked = False
    spr_Sheet5.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
    spr_Sheet5.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet5.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.SheetCornerStyle.BackColor = Color.Empty
    spr_Sheet5.SheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet5.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet5.SheetCornerStyle.Locked = False
    spr_Sheet5.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
    spr_Sheet5.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet5.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet5.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    ' 
    ' spr_Sheet6
    ' 
    spr_Sheet6.Reset()
    spr_Sheet6.SheetName = "감염X"
    ' Formulas and custom names must be loaded with R1C1 reference style
    spr_Sheet6.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    spr_Sheet6.ColumnCount = 8
    spr_Sheet6.RowCount = 1
    spr_Sheet6.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
    spr_Sheet6.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.ColumnFooter.DefaultStyle.BackColor = Color.Empty
    spr_Sheet6.ColumnFooter.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet6.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet6.ColumnFooter.DefaultStyle.Locked = False
    spr_Sheet6.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
    spr_Sheet6.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet6.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.ColumnFooterSheetCornerStyle.BackColor = Color.Empty
    spr_Sheet6.ColumnFooterSheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet6.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet6.ColumnFooterSheetCornerStyle.Locked = False
    spr_Sheet6.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
    spr_Sheet6.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet6.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.ColumnHeader.Cells.Get(0, 0).Value = "감염X"
    spr_Sheet6.ColumnHeader.Cells.Get(0, 1).Value = "진료일자"
    spr_Sheet6.ColumnHeader.Cells.Get(0, 2).Value = "차트"
    spr_Sheet6.ColumnHeader.Cells.Get(0, 3).Value = "수진자"
    spr_Sheet6.ColumnHeader.Cells.Get(0, 4).Value = "유형"
    spr_Sheet6.ColumnHeader.Cells.Get(0, 5).Value = "성"
    spr_Sheet6.ColumnHeader.Cells.Get(0, 6).Value = "나이"
    spr_Sheet6.ColumnHeader.Cells.Get(0, 7).Value = "진찰"
    spr_Sheet6.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.ColumnHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet6.ColumnHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet6.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet6.ColumnHeader.DefaultStyle.Locked = False
    spr_Sheet6.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
    spr_Sheet6.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet6.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.ColumnHeader.Rows.Get(0).Height = 31.0F
    CheckBoxCellType6.Picture.False = CType(resources.GetObject("resource.False3"), Image)
    CheckBoxCellType6.Picture.FalseDisabled = CType(resources.GetObject("resource.FalseDisabled3"), Image)
    CheckBoxCellType6.Picture.FalsePressed = CType(resources.GetObject("resource.FalsePressed3"), Image)
    CheckBoxCellType6.Picture.True = CType(resources.GetObject("resource.True3"), Image)
    CheckBoxCellType6.Picture.TrueDisabled = CType(resources.GetObject("resource.TrueDisabled3"), Image)
    CheckBoxCellType6.Picture.TruePressed = CType(resources.GetObject("resource.TruePressed3"), Image)
    spr_Sheet6.Columns.Get(0).CellType = CheckBoxCellType6
    spr_Sheet6.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet6.Columns.Get(0).Label = "감염X"
    spr_Sheet6.Columns.Get(0).Tag = "C"
    spr_Sheet6.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet6.Columns.Get(0).Width = 49.0F
    spr_Sheet6.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet6.Columns.Get(1).Label = "진료일자"
    spr_Sheet6.Columns.Get(1).Tag = "진료일자"
    spr_Sheet6.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet6.Columns.Get(1).Width = 80.0F
    spr_Sheet6.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet6.Columns.Get(2).Label = "차트"
    spr_Sheet6.Columns.Get(2).Tag = "차트"
    spr_Sheet6.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet6.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet6.Columns.Get(3).Label = "수진자"
    spr_Sheet6.Columns.Get(3).Tag = "수진자"
    spr_Sheet6.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet6.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet6.Columns.Get(4).Label = "유형"
    spr_Sheet6.Columns.Get(4).Tag = "유형"
    spr_Sheet6.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet6.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet6.Columns.Get(5).Label = "성"
    spr_Sheet6.Columns.Get(5).Tag = "성"
    spr_Sheet6.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet6.Columns.Get(5).Width = 25.0F
    spr_Sheet6.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet6.Columns.Get(6).Label = "나이"
    spr_Sheet6.Columns.Get(6).Tag = "나이"
    spr_Sheet6.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet6.Columns.Get(6).Width = 50.0F
    spr_Sheet6.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet6.Columns.Get(7).Label = "진찰"
    spr_Sheet6.Columns.Get(7).Tag = "진찰"
    spr_Sheet6.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet6.DefaultStyle.BackColor = Color.Empty
    spr_Sheet6.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet6.DefaultStyle.Locked = False
    spr_Sheet6.DefaultStyle.Parent = "DataAreaDefault"
    spr_Sheet6.FilterBar.DefaultStyle.BackColor = Color.Empty
    spr_Sheet6.FilterBar.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet6.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet6.FilterBar.DefaultStyle.Locked = False
    spr_Sheet6.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
    spr_Sheet6.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet6.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.FilterBarHeaderStyle.BackColor = Color.Empty
    spr_Sheet6.FilterBarHeaderStyle.ForeColor = Color.Empty
    spr_Sheet6.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet6.FilterBarHeaderStyle.Locked = False
    spr_Sheet6.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
    spr_Sheet6.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet6.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.Protect = True
    spr_Sheet6.RowHeader.Columns.Default.Resizable = False
    spr_Sheet6.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.RowHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet6.RowHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet6.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet6.RowHeader.DefaultStyle.Locked = False
    spr_Sheet6.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
    spr_Sheet6.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet6.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.SheetCornerStyle.BackColor = Color.Empty
    spr_Sheet6.SheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet6.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet6.SheetCornerStyle.Locked = False
    spr_Sheet6.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
    spr_Sheet6.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet6.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet6.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    ' 
    ' spr_Sheet7
    ' 
    spr_Sheet7.Reset()
    spr_Sheet7.SheetName = "위탁진료관리"
    ' Formulas and custom names must be loaded with R1C1 reference style
    spr_Sheet7.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    spr_Sheet7.ColumnCount = 7
    spr_Sheet7.RowCount = 1
    spr_Sheet7.NamedStyles = New FarPoint.Win.Spread.NamedStyleCollection()
    spr_Sheet7.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
    spr_Sheet7.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.ColumnFooter.DefaultStyle.BackColor = Color.Empty
    spr_Sheet7.ColumnFooter.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet7.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet7.ColumnFooter.DefaultStyle.Locked = False
    spr_Sheet7.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
    spr_Sheet7.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet7.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.ColumnFooterSheetCornerStyle.BackColor = Color.Empty
    spr_Sheet7.ColumnFooterSheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet7.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet7.ColumnFooterSheetCornerStyle.Locked = False
    spr_Sheet7.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
    spr_Sheet7.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet7.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.ColumnHeader.Cells.Get(0, 0).Value = "진료일자"
    spr_Sheet7.ColumnHeader.Cells.Get(0, 1).Value = "차트"
    spr_Sheet7.ColumnHeader.Cells.Get(0, 2).Value = "수진자"
    spr_Sheet7.ColumnHeader.Cells.Get(0, 3).Value = "유형"
    spr_Sheet7.ColumnHeader.Cells.Get(0, 4).Value = "성"
    spr_Sheet7.ColumnHeader.Cells.Get(0, 5).Value = "나이"
    spr_Sheet7.ColumnHeader.Cells.Get(0, 6).Value = "진찰"
    spr_Sheet7.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.ColumnHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet7.ColumnHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet7.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet7.ColumnHeader.DefaultStyle.Locked = False
    spr_Sheet7.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
    spr_Sheet7.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet7.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.ColumnHeader.Rows.Get(0).Height = 31.0F
    spr_Sheet7.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet7.Columns.Get(0).Label = "진료일자"
    spr_Sheet7.Columns.Get(0).Locked = True
    spr_Sheet7.Columns.Get(0).Tag = "진료일자"
    spr_Sheet7.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet7.Columns.Get(0).Width = 80.0F
    spr_Sheet7.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet7.Columns.Get(1).Label = "차트"
    spr_Sheet7.Columns.Get(1).Locked = True
    spr_Sheet7.Columns.Get(1).Tag = "차트"
    spr_Sheet7.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet7.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet7.Columns.Get(2).Label = "수진자"
    spr_Sheet7.Columns.Get(2).Locked = True
    spr_Sheet7.Columns.Get(2).Tag = "수진자"
    spr_Sheet7.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet7.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet7.Columns.Get(3).Label = "유형"
    spr_Sheet7.Columns.Get(3).Locked = True
    spr_Sheet7.Columns.Get(3).Tag = "유형"
    spr_Sheet7.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet7.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet7.Columns.Get(4).Label = "성"
    spr_Sheet7.Columns.Get(4).Locked = True
    spr_Sheet7.Columns.Get(4).Tag = "성"
    spr_Sheet7.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet7.Columns.Get(4).Width = 25.0F
    spr_Sheet7.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    spr_Sheet7.Columns.Get(5).Label = "나이"
    spr_Sheet7.Columns.Get(5).Locked = True
    spr_Sheet7.Columns.Get(5).Tag = "나이"
    spr_Sheet7.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet7.Columns.Get(5).Width = 50.0F
    spr_Sheet7.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
    spr_Sheet7.Columns.Get(6).Label = "진찰"
    spr_Sheet7.Columns.Get(6).Locked = True
    spr_Sheet7.Columns.Get(6).Tag = "진찰"
    spr_Sheet7.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet7.DefaultStyle.BackColor = Color.Empty
    spr_Sheet7.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet7.DefaultStyle.Locked = False
    spr_Sheet7.DefaultStyle.Parent = "DataAreaDefault"
    spr_Sheet7.FilterBar.DefaultStyle.BackColor = Color.Empty
    spr_Sheet7.FilterBar.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet7.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet7.FilterBar.DefaultStyle.Locked = False
    spr_Sheet7.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
    spr_Sheet7.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet7.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.FilterBarHeaderStyle.BackColor = Color.Empty
    spr_Sheet7.FilterBarHeaderStyle.ForeColor = Color.Empty
    spr_Sheet7.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet7.FilterBarHeaderStyle.Locked = False
    spr_Sheet7.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
    spr_Sheet7.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet7.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    ColumnHeaderStyle9.BackColor = Color.White
    ColumnHeaderStyle9.ForeColor = SystemColors.ControlText
    ColumnHeaderStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FlatColumnHeaderRenderer10.ActiveFontStyle = FontStyle.Regular
    FlatColumnHeaderRenderer10.BackColor = Color.Empty
    FlatColumnHeaderRenderer10.BackColor2 = Color.Empty
    FlatColumnHeaderRenderer10.DarkColor = Color.Empty
    FlatColumnHeaderRenderer10.Font = Nothing
    FlatColumnHeaderRenderer10.ForeColor = Color.Empty
    FlatColumnHeaderRenderer10.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
    FlatColumnHeaderRenderer10.LightColor = Color.Empty
    FlatColumnHeaderRenderer10.Name = Nothing
    FlatColumnHeaderRenderer10.TextRotationAngle = 0R
    FlatColumnHeaderRenderer10.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
    ColumnHeaderStyle9.Renderer = FlatColumnHeaderRenderer10
    ColumnHeaderStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    FilterBarStyle9.BackColor = Color.White
    FilterBarCellType10.FormatString = ""
    FilterBarStyle9.CellType = FilterBarCellType10
    FilterBarStyle9.ForeColor = SystemColors.ControlText
    FilterBarStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FilterBarStyle9.Renderer = FilterBarCellType10
    FilterBarStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    FilterBarHeaderStyle9.BackColor = Color.White
    FilterBarHeaderStyle9.ForeColor = SystemColors.ControlText
    FilterBarHeaderStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FlatFilterBarHeaderRenderer10.BackColor = Color.Empty
    FlatFilterBarHeaderRenderer10.BackColor2 = Color.Empty
    FlatFilterBarHeaderRenderer10.DarkColor = Color.Empty
    FlatFilterBarHeaderRenderer10.Font = Nothing
    FlatFilterBarHeaderRenderer10.ForeColor = Color.Empty
    FlatFilterBarHeaderRenderer10.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
    FlatFilterBarHeaderRenderer10.LightColor = Color.Empty
    FlatFilterBarHeaderRenderer10.Name = Nothing
    FlatFilterBarHeaderRenderer10.TextRotationAngle = 0R
    FlatFilterBarHeaderRenderer10.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
    FilterBarHeaderStyle9.Renderer = FlatFilterBarHeaderRenderer10
    FilterBarHeaderStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    ColumnFooterStyle9.BackColor = Color.White
    ColumnFooterStyle9.ForeColor = SystemColors.ControlText
    ColumnFooterStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FlatColumnFooterRenderer10.ActiveFontStyle = FontStyle.Regular
    FlatColumnFooterRenderer10.BackColor = Color.Empty
    FlatColumnFooterRenderer10.BackColor2 = Color.Empty
    FlatColumnFooterRenderer10.DarkColor = Color.Empty
    FlatColumnFooterRenderer10.Font = Nothing
    FlatColumnFooterRenderer10.ForeColor = Color.Empty
    FlatColumnFooterRenderer10.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
    FlatColumnFooterRenderer10.LightColor = Color.Empty
    FlatColumnFooterRenderer10.Name = Nothing
    FlatColumnFooterRenderer10.TextRotationAngle = 0R
    FlatColumnFooterRenderer10.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
    ColumnFooterStyle9.Renderer = FlatColumnFooterRenderer10
    ColumnFooterStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    RowHeaderStyle9.BackColor = Color.White
    RowHeaderStyle9.ForeColor = SystemColors.ControlText
    RowHeaderStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    FlatRowHeaderRenderer9.ActiveFontStyle = FontStyle.Regular
    FlatRowHeaderRenderer9.BackColor = Color.Empty
    FlatRowHeaderRenderer9.BackColor2 = Color.Empty
    FlatRowHeaderRenderer9.DarkColor = Color.Empty
    FlatRowHeaderRenderer9.Font = Nothing
    FlatRowHeaderRenderer9.ForeColor = Color.Empty
    FlatRowHeaderRenderer9.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
    FlatRowHeaderRenderer9.LightColor = Color.Empty
    FlatRowHeaderRenderer9.Name = Nothing
    FlatRowHeaderRenderer9.TextRotationAngle = 0R
    FlatRowHeaderRenderer9.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
    RowHeaderStyle9.Renderer = FlatRowHeaderRenderer9
    RowHeaderStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    CornerHeaderStyle9.BackColor = Color.White
    CornerHeaderStyle9.ForeColor = SystemColors.ControlText
    CornerHeaderStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    CornerHeaderStyle9.Renderer = FlatCornerHeaderRenderer9
    CornerHeaderStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    CornerFooterStyle9.BackColor = Color.White
    CornerFooterStyle9.ForeColor = SystemColors.ControlText
    CornerFooterStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
    CornerFooterStyle9.Renderer = CornerFooterRenderer9
    CornerFooterStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    DataAreaStyle9.BackColor = Color.Empty
    DataAreaStyle9.CellType = GeneralCellType13
    DataAreaStyle9.ForeColor = SystemColors.WindowText
    DataAreaStyle9.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    DataAreaStyle9.Renderer = GeneralCellType13
    DataAreaStyle9.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet7.NamedStyles.AddRange(New FarPoint.Win.Spread.NamedStyle() {ColumnHeaderStyle9, FilterBarStyle9, FilterBarHeaderStyle9, ColumnFooterStyle9, RowHeaderStyle9, CornerHeaderStyle9, CornerFooterStyle9, DataAreaStyle9})
    spr_Sheet7.Protect = True
    spr_Sheet7.RowHeader.Columns.Default.Resizable = False
    spr_Sheet7.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.RowHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet7.RowHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet7.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet7.RowHeader.DefaultStyle.Locked = False
    spr_Sheet7.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
    spr_Sheet7.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet7.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.SheetCornerStyle.BackColor = Color.Empty
    spr_Sheet7.SheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet7.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
    spr_Sheet7.SheetCornerStyle.Locked = False
    spr_Sheet7.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
    spr_Sheet7.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
    spr_Sheet7.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet7.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    ' 
    ' spr_Sheet8
    ' 
    spr_Sheet8.Reset()
    spr_Sheet8.SheetName = "Sheet1"
    ' Formulas and custom names must be loaded with R1C1 reference style
    spr_Sheet8.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
    spr_Sheet8.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
    spr_Sheet8.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.ColumnFooter.DefaultStyle.BackColor = Color.Empty
    spr_Sheet8.ColumnFooter.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet8.ColumnFooter.DefaultStyle.Locked = False
    spr_Sheet8.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
    spr_Sheet8.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.ColumnFooterSheetCornerStyle.BackColor = Color.Empty
    spr_Sheet8.ColumnFooterSheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet8.ColumnFooterSheetCornerStyle.Locked = False
    spr_Sheet8.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
    spr_Sheet8.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.ColumnHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet8.ColumnHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet8.ColumnHeader.DefaultStyle.Locked = False
    spr_Sheet8.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
    spr_Sheet8.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.DefaultStyle.BackColor = Color.Empty
    spr_Sheet8.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet8.DefaultStyle.Locked = False
    spr_Sheet8.DefaultStyle.Parent = "DataAreaDefault"
    spr_Sheet8.FilterBar.DefaultStyle.BackColor = Color.Empty
    spr_Sheet8.FilterBar.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet8.FilterBar.DefaultStyle.Locked = False
    spr_Sheet8.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
    spr_Sheet8.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.FilterBarHeaderStyle.BackColor = Color.Empty
    spr_Sheet8.FilterBarHeaderStyle.ForeColor = Color.Empty
    spr_Sheet8.FilterBarHeaderStyle.Locked = False
    spr_Sheet8.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
    spr_Sheet8.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.Protect = True
    spr_Sheet8.RowHeader.Columns.Default.Resizable = False
    spr_Sheet8.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.RowHeader.DefaultStyle.BackColor = Color.Empty
    spr_Sheet8.RowHeader.DefaultStyle.ForeColor = Color.Empty
    spr_Sheet8.RowHeader.DefaultStyle.Locked = False
    spr_Sheet8.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
    spr_Sheet8.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.SheetCornerStyle.BackColor = Color.Empty
    spr_Sheet8.SheetCornerStyle.ForeColor = Color.Empty
    spr_Sheet8.SheetCornerStyle.Locked = False
    spr_Sheet8.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
    spr_Sheet8.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
    spr_Sheet8.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
    spr_Sheet8.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
    ' 
    ' txtDpCodeSearch
    ' 
    txtDpCodeSearch.Border.Class = "TextBoxBorder"
    txtDpCodeSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
    txtDpCodeSearch.Location = New Point(509, 4)
    txtDpCodeSearch.Name = "txtDpCodeSearch"
    txtDpCodeSearch.PreventEnterBeep = True
    txtDpCodeSearch.Size = New Size(100, 21)
    txtDpCodeSearch.TabIndex = 68
    ' 
    ' frmJrBatch
    ' 
    AutoScaleDimensions = New SizeF(7.0F, 12.0F)
    AutoScaleMode = AutoScaleMode.Font
    BackColor = Color.White
    ClientSize = New Size(826, 609)
    Controls.Add(spr)
    Controls.Add(pnlDp)
    Controls.Add(Panel1)
    Controls.Add(PanelEx1)
    DoubleBuffered = True
    EnableGlass = False
    Icon = CType(resources.GetObject("$this.Icon"), Icon)
    Name = "frmJrBatch"
    StartPosition = FormStartPosition.CenterScreen
    Text = "진료명단일괄변경"
    PanelEx1.ResumeLayout(False)
    Panel1.ResumeLayout(False)
    Panel1.PerformLayout()
    CType(dtiSymd, System.ComponentModel.ISupportInitialize).EndInit()
    CType(dtiEymd, System.ComponentModel.ISupportInitialize).EndInit()
    pnlDp.ResumeLayout(False)
    CType(spr, System.ComponentModel.ISupportInitialize).EndInit()
    CType(spr_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(spr_Sheet2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(spr_Sheet3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(spr_Sheet4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(spr_Sheet5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(spr_Sheet6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(spr_Sheet7, System.ComponentModel.ISupportInitialize).EndInit()
    CType(spr_Sheet8, System.ComponentModel.ISupportInitialize).EndInit()
    ResumeLayout(False)
  End Sub

End Class
