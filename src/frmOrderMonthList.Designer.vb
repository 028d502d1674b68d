<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderMonthList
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
        Me.components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer2 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim EnhancedRowHeaderRenderer1 As FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer = New FarPoint.Win.Spread.CellType.EnhancedRowHeaderRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrderMonthList))
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.StackPanel2 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.cmbYuhyung = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.cmbSaup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.cmbCodeGubun = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.StackPanel1 = New DevExpress.Utils.Layout.StackPanel()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.com_bydong = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.com_jinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.dt_sYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.txtChart = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtYsCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rb_sort3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_sort1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_sort2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.chk_Type0 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type4 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type5 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type6 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type7 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type8 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type9 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_Type10 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnExcel = New DevComponents.DotNetBar.ButtonX()
        Me.btnSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnPrint = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.Bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.spr_list = New FarPoint.Win.Spread.FpSpread()
        Me.spr_list_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PanelEx2.SuspendLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel2.SuspendLayout()
        CType(Me.cmbCodeGubun.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StackPanel1.SuspendLayout()
        CType(Me.dt_sYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.spr_list, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_list_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx2.Controls.Add(Me.StackPanel2)
        Me.PanelEx2.Controls.Add(Me.StackPanel1)
        Me.PanelEx2.Controls.Add(Me.Panel1)
        Me.PanelEx2.Controls.Add(Me.LabelX5)
        Me.PanelEx2.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelEx2.Controls.Add(Me.btnExcel)
        Me.PanelEx2.Controls.Add(Me.btnSearch)
        Me.PanelEx2.Controls.Add(Me.btnExit)
        Me.PanelEx2.Controls.Add(Me.btnPrint)
        Me.PanelEx2.Controls.Add(Me.btnCancel)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1407, 67)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 93
        '
        'StackPanel2
        '
        Me.StackPanel2.Controls.Add(Me.LabelX7)
        Me.StackPanel2.Controls.Add(Me.cmbYuhyung)
        Me.StackPanel2.Controls.Add(Me.LabelX8)
        Me.StackPanel2.Controls.Add(Me.cmbSaup)
        Me.StackPanel2.Controls.Add(Me.LabelX9)
        Me.StackPanel2.Controls.Add(Me.cmbCodeGubun)
        Me.StackPanel2.Location = New System.Drawing.Point(678, 34)
        Me.StackPanel2.Name = "StackPanel2"
        Me.StackPanel2.Size = New System.Drawing.Size(451, 26)
        Me.StackPanel2.TabIndex = 4
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX7.Location = New System.Drawing.Point(1, 3)
        Me.LabelX7.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(34, 19)
        Me.LabelX7.TabIndex = 241
        Me.LabelX7.Text = "유형"
        '
        'cmbYuhyung
        '
        Me.cmbYuhyung.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbYuhyung.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbYuhyung.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbYuhyung.DropDownHeight = 200
        Me.cmbYuhyung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYuhyung.DropDownWidth = 150
        Me.cmbYuhyung.FormattingEnabled = True
        Me.cmbYuhyung.IntegralHeight = False
        Me.cmbYuhyung.ItemHeight = 16
        Me.cmbYuhyung.Location = New System.Drawing.Point(37, 2)
        Me.cmbYuhyung.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.cmbYuhyung.Name = "cmbYuhyung"
        Me.cmbYuhyung.Size = New System.Drawing.Size(139, 22)
        Me.cmbYuhyung.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cmbYuhyung.TabIndex = 242
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX8.Location = New System.Drawing.Point(178, 3)
        Me.LabelX8.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(34, 19)
        Me.LabelX8.TabIndex = 106
        Me.LabelX8.Text = "사업"
        '
        'cmbSaup
        '
        Me.cmbSaup.DisplayMember = "Text"
        Me.cmbSaup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSaup.FormattingEnabled = True
        Me.cmbSaup.ItemHeight = 16
        Me.cmbSaup.Location = New System.Drawing.Point(214, 2)
        Me.cmbSaup.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.cmbSaup.Name = "cmbSaup"
        Me.cmbSaup.Size = New System.Drawing.Size(81, 22)
        Me.cmbSaup.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cmbSaup.TabIndex = 243
        '
        'LabelX9
        '
        Me.LabelX9.AutoSize = True
        Me.LabelX9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX9.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX9.Location = New System.Drawing.Point(297, 3)
        Me.LabelX9.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(61, 19)
        Me.LabelX9.TabIndex = 244
        Me.LabelX9.Text = "코드구분"
        '
        'cmbCodeGubun
        '
        Me.cmbCodeGubun.Location = New System.Drawing.Point(362, 4)
        Me.cmbCodeGubun.Name = "cmbCodeGubun"
        Me.cmbCodeGubun.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbCodeGubun.Properties.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.cmbCodeGubun.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.cmbCodeGubun.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbCodeGubun.Size = New System.Drawing.Size(87, 18)
        Me.cmbCodeGubun.TabIndex = 2
        '
        'StackPanel1
        '
        Me.StackPanel1.Controls.Add(Me.LabelX1)
        Me.StackPanel1.Controls.Add(Me.com_bydong)
        Me.StackPanel1.Controls.Add(Me.LabelX6)
        Me.StackPanel1.Controls.Add(Me.com_jinchal)
        Me.StackPanel1.Controls.Add(Me.LabelX4)
        Me.StackPanel1.Controls.Add(Me.dt_sYmd)
        Me.StackPanel1.Controls.Add(Me.LabelX3)
        Me.StackPanel1.Controls.Add(Me.txtChart)
        Me.StackPanel1.Controls.Add(Me.LabelX2)
        Me.StackPanel1.Controls.Add(Me.txtYsCode)
        Me.StackPanel1.Location = New System.Drawing.Point(10, 3)
        Me.StackPanel1.Name = "StackPanel1"
        Me.StackPanel1.Size = New System.Drawing.Size(935, 29)
        Me.StackPanel1.TabIndex = 3
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX1.Location = New System.Drawing.Point(1, 5)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(34, 19)
        Me.LabelX1.TabIndex = 105
        Me.LabelX1.Text = "병동"
        '
        'com_bydong
        '
        Me.com_bydong.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.com_bydong.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_bydong.DisplayMember = "bsb_stationname"
        Me.com_bydong.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_bydong.DropDownColumns = "bsb_station, bsb_stationname"
        Me.com_bydong.DropDownColumnsHeaders = "코드" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "명칭"
        Me.com_bydong.DropDownHeight = 150
        Me.com_bydong.DropDownWidth = 150
        Me.com_bydong.FormattingEnabled = True
        Me.com_bydong.IntegralHeight = False
        Me.com_bydong.ItemHeight = 16
        Me.com_bydong.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2})
        Me.com_bydong.Location = New System.Drawing.Point(37, 3)
        Me.com_bydong.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.com_bydong.Name = "com_bydong"
        Me.com_bydong.Size = New System.Drawing.Size(85, 22)
        Me.com_bydong.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.com_bydong.TabIndex = 61
        Me.com_bydong.ValueMember = "bsb_station"
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "ComboItem1"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "ComboItem2"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX6.Location = New System.Drawing.Point(124, 5)
        Me.LabelX6.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(47, 19)
        Me.LabelX6.TabIndex = 106
        Me.LabelX6.Text = "진료실"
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
        Me.com_jinchal.Location = New System.Drawing.Point(173, 3)
        Me.com_jinchal.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.com_jinchal.Name = "com_jinchal"
        Me.com_jinchal.Size = New System.Drawing.Size(85, 22)
        Me.com_jinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.com_jinchal.TabIndex = 61
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX4.Location = New System.Drawing.Point(260, 5)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(34, 19)
        Me.LabelX4.TabIndex = 107
        Me.LabelX4.Text = "월별"
        '
        'dt_sYmd
        '
        '
        '
        '
        Me.dt_sYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_sYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_sYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_sYmd.ButtonDropDown.Visible = True
        Me.dt_sYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dt_sYmd.IsPopupCalendarOpen = False
        Me.dt_sYmd.Location = New System.Drawing.Point(296, 4)
        Me.dt_sYmd.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        '
        '
        '
        Me.dt_sYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_sYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_sYmd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.CustomItemBackground2
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.CustomItemBackground
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.ItemSeparator
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_sYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_sYmd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        Me.dt_sYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_sYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_sYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_sYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_sYmd.MonthCalendar.TodayButtonVisible = True
        Me.dt_sYmd.Name = "dt_sYmd"
        Me.dt_sYmd.Size = New System.Drawing.Size(116, 21)
        Me.dt_sYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.dt_sYmd.TabIndex = 62
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX3.Location = New System.Drawing.Point(414, 5)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(34, 19)
        Me.LabelX3.TabIndex = 238
        Me.LabelX3.Text = "차트"
        '
        'txtChart
        '
        '
        '
        '
        Me.txtChart.Border.Class = "TextBoxBorder"
        Me.txtChart.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtChart.ButtonCustom.Text = "ALL"
        Me.txtChart.ButtonCustom.Visible = True
        Me.txtChart.ButtonCustom2.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF002)
        Me.txtChart.ButtonCustom2.Visible = True
        Me.txtChart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtChart.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtChart.Location = New System.Drawing.Point(450, 4)
        Me.txtChart.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.txtChart.Name = "txtChart"
        Me.txtChart.PreventEnterBeep = True
        Me.txtChart.Size = New System.Drawing.Size(180, 21)
        Me.txtChart.TabIndex = 237
        Me.txtChart.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideOnKeyPress
        Me.txtChart.WatermarkText = "전체 조회"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX2.Location = New System.Drawing.Point(632, 5)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(34, 19)
        Me.LabelX2.TabIndex = 239
        Me.LabelX2.Text = "코드"
        '
        'txtYsCode
        '
        '
        '
        '
        Me.txtYsCode.Border.Class = "TextBoxBorder"
        Me.txtYsCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYsCode.ButtonCustom.Text = "ALL"
        Me.txtYsCode.ButtonCustom.Visible = True
        Me.txtYsCode.ButtonCustom2.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF002)
        Me.txtYsCode.ButtonCustom2.Visible = True
        Me.txtYsCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtYsCode.ImeMode = System.Windows.Forms.ImeMode.Hangul
        Me.txtYsCode.Location = New System.Drawing.Point(668, 4)
        Me.txtYsCode.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.txtYsCode.Name = "txtYsCode"
        Me.txtYsCode.PreventEnterBeep = True
        Me.txtYsCode.Size = New System.Drawing.Size(139, 21)
        Me.txtYsCode.TabIndex = 240
        Me.txtYsCode.WatermarkBehavior = DevComponents.DotNetBar.eWatermarkBehavior.HideOnKeyPress
        Me.txtYsCode.WatermarkText = "전체 조회"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rb_sort3)
        Me.Panel1.Controls.Add(Me.rb_sort1)
        Me.Panel1.Controls.Add(Me.rb_sort2)
        Me.Panel1.Location = New System.Drawing.Point(1188, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(216, 27)
        Me.Panel1.TabIndex = 109
        '
        'rb_sort3
        '
        Me.rb_sort3.AutoSize = True
        Me.rb_sort3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rb_sort3.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rb_sort3.Location = New System.Drawing.Point(140, 3)
        Me.rb_sort3.Name = "rb_sort3"
        Me.rb_sort3.Size = New System.Drawing.Size(76, 18)
        Me.rb_sort3.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.rb_sort3.TabIndex = 65
        Me.rb_sort3.Text = "수진자명"
        '
        'rb_sort1
        '
        Me.rb_sort1.AutoSize = True
        Me.rb_sort1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rb_sort1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rb_sort1.Checked = True
        Me.rb_sort1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rb_sort1.CheckValue = "Y"
        Me.rb_sort1.Location = New System.Drawing.Point(2, 3)
        Me.rb_sort1.Name = "rb_sort1"
        Me.rb_sort1.Size = New System.Drawing.Size(51, 18)
        Me.rb_sort1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.rb_sort1.TabIndex = 65
        Me.rb_sort1.Text = "병동"
        '
        'rb_sort2
        '
        Me.rb_sort2.AutoSize = True
        Me.rb_sort2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rb_sort2.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rb_sort2.Location = New System.Drawing.Point(59, 3)
        Me.rb_sort2.Name = "rb_sort2"
        Me.rb_sort2.Size = New System.Drawing.Size(76, 18)
        Me.rb_sort2.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.rb_sort2.TabIndex = 65
        Me.rb_sort2.Text = "차트번호"
        '
        'LabelX5
        '
        Me.LabelX5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelX5.AutoSize = True
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.LabelX5.Location = New System.Drawing.Point(1148, 40)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(34, 19)
        Me.LabelX5.TabIndex = 108
        Me.LabelX5.Text = "정렬"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type0)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type1)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type2)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type3)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type4)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type5)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type6)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type7)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type8)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type9)
        Me.FlowLayoutPanel1.Controls.Add(Me.chk_Type10)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(10, 34)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(663, 26)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'chk_Type0
        '
        Me.chk_Type0.AutoSize = True
        Me.chk_Type0.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type0.Checked = True
        Me.chk_Type0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_Type0.CheckValue = "Y"
        Me.chk_Type0.Location = New System.Drawing.Point(0, 3)
        Me.chk_Type0.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type0.Name = "chk_Type0"
        Me.chk_Type0.Size = New System.Drawing.Size(51, 18)
        Me.chk_Type0.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type0.TabIndex = 65
        Me.chk_Type0.Text = "전체"
        '
        'chk_Type1
        '
        Me.chk_Type1.AutoSize = True
        Me.chk_Type1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type1.Enabled = False
        Me.chk_Type1.Location = New System.Drawing.Point(51, 3)
        Me.chk_Type1.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type1.Name = "chk_Type1"
        Me.chk_Type1.Size = New System.Drawing.Size(51, 18)
        Me.chk_Type1.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type1.TabIndex = 65
        Me.chk_Type1.Text = "투약"
        '
        'chk_Type2
        '
        Me.chk_Type2.AutoSize = True
        Me.chk_Type2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type2.Enabled = False
        Me.chk_Type2.Location = New System.Drawing.Point(102, 3)
        Me.chk_Type2.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type2.Name = "chk_Type2"
        Me.chk_Type2.Size = New System.Drawing.Size(51, 18)
        Me.chk_Type2.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type2.TabIndex = 65
        Me.chk_Type2.Text = "주사"
        '
        'chk_Type3
        '
        Me.chk_Type3.AutoSize = True
        Me.chk_Type3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type3.Enabled = False
        Me.chk_Type3.Location = New System.Drawing.Point(153, 3)
        Me.chk_Type3.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type3.Name = "chk_Type3"
        Me.chk_Type3.Size = New System.Drawing.Size(51, 18)
        Me.chk_Type3.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type3.TabIndex = 65
        Me.chk_Type3.Text = "마취"
        '
        'chk_Type4
        '
        Me.chk_Type4.AutoSize = True
        Me.chk_Type4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type4.Enabled = False
        Me.chk_Type4.Location = New System.Drawing.Point(204, 3)
        Me.chk_Type4.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type4.Name = "chk_Type4"
        Me.chk_Type4.Size = New System.Drawing.Size(76, 18)
        Me.chk_Type4.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type4.TabIndex = 65
        Me.chk_Type4.Text = "이학요법"
        '
        'chk_Type5
        '
        Me.chk_Type5.AutoSize = True
        Me.chk_Type5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type5.Enabled = False
        Me.chk_Type5.Location = New System.Drawing.Point(280, 3)
        Me.chk_Type5.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type5.Name = "chk_Type5"
        Me.chk_Type5.Size = New System.Drawing.Size(76, 18)
        Me.chk_Type5.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type5.TabIndex = 65
        Me.chk_Type5.Text = "정신요법"
        '
        'chk_Type6
        '
        Me.chk_Type6.AutoSize = True
        Me.chk_Type6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type6.Enabled = False
        Me.chk_Type6.Location = New System.Drawing.Point(356, 3)
        Me.chk_Type6.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type6.Name = "chk_Type6"
        Me.chk_Type6.Size = New System.Drawing.Size(76, 18)
        Me.chk_Type6.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type6.TabIndex = 65
        Me.chk_Type6.Text = "처치수술"
        '
        'chk_Type7
        '
        Me.chk_Type7.AutoSize = True
        Me.chk_Type7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type7.Enabled = False
        Me.chk_Type7.Location = New System.Drawing.Point(432, 3)
        Me.chk_Type7.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type7.Name = "chk_Type7"
        Me.chk_Type7.Size = New System.Drawing.Size(51, 18)
        Me.chk_Type7.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type7.TabIndex = 65
        Me.chk_Type7.Text = "검사"
        '
        'chk_Type8
        '
        Me.chk_Type8.AutoSize = True
        Me.chk_Type8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type8.Enabled = False
        Me.chk_Type8.Location = New System.Drawing.Point(483, 3)
        Me.chk_Type8.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type8.Name = "chk_Type8"
        Me.chk_Type8.Size = New System.Drawing.Size(64, 18)
        Me.chk_Type8.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type8.TabIndex = 65
        Me.chk_Type8.Text = "방사선"
        '
        'chk_Type9
        '
        Me.chk_Type9.AutoSize = True
        Me.chk_Type9.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type9.Enabled = False
        Me.chk_Type9.Location = New System.Drawing.Point(547, 3)
        Me.chk_Type9.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type9.Name = "chk_Type9"
        Me.chk_Type9.Size = New System.Drawing.Size(43, 16)
        Me.chk_Type9.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type9.TabIndex = 65
        Me.chk_Type9.Text = "CT"
        '
        'chk_Type10
        '
        Me.chk_Type10.AutoSize = True
        Me.chk_Type10.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_Type10.Enabled = False
        Me.chk_Type10.Location = New System.Drawing.Point(590, 3)
        Me.chk_Type10.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_Type10.Name = "chk_Type10"
        Me.chk_Type10.Size = New System.Drawing.Size(48, 16)
        Me.chk_Type10.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_Type10.TabIndex = 65
        Me.chk_Type10.Text = "MRI"
        '
        'btnExcel
        '
        Me.btnExcel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnExcel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExcel.Location = New System.Drawing.Point(1252, 3)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExcel.Size = New System.Drawing.Size(75, 27)
        Me.btnExcel.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnExcel.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF1C3)
        Me.btnExcel.SymbolSize = 13.0!
        Me.btnExcel.TabIndex = 104
        Me.btnExcel.Text = "엑셀"
        '
        'btnSearch
        '
        Me.btnSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnSearch.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnSearch.Location = New System.Drawing.Point(1021, 3)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnSearch.Size = New System.Drawing.Size(75, 27)
        Me.btnSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnSearch.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF002)
        Me.btnSearch.SymbolSize = 13.0!
        Me.btnSearch.TabIndex = 100
        Me.btnSearch.Text = "조회"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1329, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(75, 27)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnExit.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnExit.SymbolSize = 13.0!
        Me.btnExit.TabIndex = 103
        Me.btnExit.Text = "종료"
        '
        'btnPrint
        '
        Me.btnPrint.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnPrint.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnPrint.Location = New System.Drawing.Point(1175, 3)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnPrint.Size = New System.Drawing.Size(75, 27)
        Me.btnPrint.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnPrint.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF02F)
        Me.btnPrint.SymbolSize = 13.0!
        Me.btnPrint.TabIndex = 101
        Me.btnPrint.Text = "출력"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Orange
        Me.btnCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(1098, 3)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel.Size = New System.Drawing.Size(75, 27)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.btnCancel.Symbol = Global.Microsoft.VisualBasic.ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 13.0!
        Me.btnCancel.TabIndex = 102
        Me.btnCancel.Text = "취소"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx1.Controls.Add(Me.Bar)
        Me.PanelEx1.Controls.Add(Me.spr_list)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEx1.Location = New System.Drawing.Point(0, 67)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(1407, 794)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 95
        Me.PanelEx1.Text = "PanelEx1"
        '
        'Bar
        '
        Me.Bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar.Location = New System.Drawing.Point(0, 776)
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(1407, 18)
        Me.Bar.TabIndex = 1
        Me.Bar.Visible = False
        '
        'spr_list
        '
        Me.spr_list.AccessibleDescription = "spr_list, Sheet1, Row 0, Column 0"
        Me.spr_list.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spr_list.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spr_list.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.spr_list.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.spr_list.HorizontalScrollBar.Name = ""
        Me.spr_list.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer2
        Me.spr_list.Location = New System.Drawing.Point(0, 0)
        Me.spr_list.Name = "spr_list"
        Me.spr_list.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.spr_list_Sheet1})
        Me.spr_list.Size = New System.Drawing.Size(1407, 794)
        Me.spr_list.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.spr_list.TabIndex = 0
        Me.spr_list.SetViewportLeftColumn(0, 0, 5)
        Me.spr_list.SetActiveViewport(0, 0, -1)
        '
        'spr_list_Sheet1
        '
        Me.spr_list_Sheet1.Reset()
        Me.spr_list_Sheet1.SheetName = "Sheet1"
        Me.spr_list_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.spr_list_Sheet1.ColumnCount = 6
        Me.spr_list_Sheet1.ColumnHeader.RowCount = 2
        Me.spr_list_Sheet1.RowCount = 50
        Me.spr_list_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.spr_list_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_list_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.spr_list_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.spr_list_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_list_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_list_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.spr_list_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_list_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_list_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 0).RowSpan = 2
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "병실"
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 1).RowSpan = 2
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 2).RowSpan = 2
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자명"
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 3).RowSpan = 2
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성/나이"
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 4).RowSpan = 2
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "코드"
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 5).RowSpan = 2
        Me.spr_list_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "명칭"
        Me.spr_list_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_list_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.spr_list_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.spr_list_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_list_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(0).Tag = "병실"
        Me.spr_list_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(0).Width = 77.0!
        Me.spr_list_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.spr_list_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(1).Width = 55.0!
        Me.spr_list_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(2).Tag = "수진자명"
        Me.spr_list_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(2).Width = 75.0!
        Me.spr_list_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(3).Tag = "성/나이"
        Me.spr_list_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(3).Width = 66.0!
        Me.spr_list_Sheet1.Columns.Get(4).Tag = "코드"
        Me.spr_list_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(4).Width = 85.0!
        Me.spr_list_Sheet1.Columns.Get(5).Tag = "명칭"
        Me.spr_list_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_list_Sheet1.Columns.Get(5).Width = 253.0!
        Me.spr_list_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.DefaultStyle.Locked = False
        Me.spr_list_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.spr_list_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_list_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.spr_list_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.spr_list_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_list_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.spr_list_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.spr_list_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.spr_list_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.spr_list_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        EnhancedRowHeaderRenderer1.BackColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.BackColor2 = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.DarkColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Font = Nothing
        EnhancedRowHeaderRenderer1.ForeColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.HorizontalAlignment = FarPoint.Win.HorizontalAlignment.Left
        EnhancedRowHeaderRenderer1.LightColor = System.Drawing.Color.Empty
        EnhancedRowHeaderRenderer1.Name = Nothing
        EnhancedRowHeaderRenderer1.TextRotationAngle = 0.0R
        EnhancedRowHeaderRenderer1.VerticalAlignment = FarPoint.Win.VerticalAlignment.Top
        Me.spr_list_Sheet1.FilterBarHeaderStyle.Renderer = EnhancedRowHeaderRenderer1
        Me.spr_list_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.spr_list_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.FrozenColumnCount = 5
        Me.spr_list_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.spr_list_Sheet1.Protect = True
        Me.spr_list_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.spr_list_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_list_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.spr_list_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.spr_list_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_list_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.spr_list_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.spr_list_Sheet1.SheetCornerStyle.Locked = False
        Me.spr_list_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.spr_list_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.spr_list_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.spr_list_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmOrderMonthList
        '
        Me.ClientSize = New System.Drawing.Size(1407, 861)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.PanelEx2)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOrderMonthList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "월별 환자 처방리스트"
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        CType(Me.StackPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel2.ResumeLayout(False)
        Me.StackPanel2.PerformLayout()
        CType(Me.cmbCodeGubun.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StackPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StackPanel1.ResumeLayout(False)
        Me.StackPanel1.PerformLayout()
        CType(Me.dt_sYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.FlowLayoutPanel1.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.spr_list, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spr_list_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents chk_Type10 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type9 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type8 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type7 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type6 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type5 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type4 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type0 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents chk_Type1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rb_sort3 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rb_sort1 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents rb_sort2 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents dt_sYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents com_jinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents com_bydong As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ComboItem1 As DevComponents.Editors.ComboItem
    Friend WithEvents ComboItem2 As DevComponents.Editors.ComboItem
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents spr_list As FarPoint.Win.Spread.FpSpread
    Friend WithEvents spr_list_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents btnSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnPrint As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel1 As Panel
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents FlowLayoutPanel1 As FlowLayoutPanel
    Friend WithEvents txtChart As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents txtYsCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbYuhyung As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbSaup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents StackPanel2 As DevExpress.Utils.Layout.StackPanel
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbCodeGubun As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents StackPanel1 As DevExpress.Utils.Layout.StackPanel
End Class
