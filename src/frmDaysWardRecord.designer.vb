Partial Class frmDaysWardRecord
    Inherits DevComponents.DotNetBar.OfficeForm

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDaysWardRecord))
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.dteEndOrder = New DevExpress.XtraEditors.DateEdit()
        Me.btnSearch = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.TxtChartH1 = New pelnodexControls.txtChartH()
        Me.btnExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.FlowLayoutPanel3 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblHCode = New DevComponents.DotNetBar.LabelX()
        Me.drtxthCode = New DevComponents.DotNetBar.Controls.TextBoxDropDown()
        Me.chklistHCode = New System.Windows.Forms.CheckedListBox()
        Me.chkSelf = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkNotJisi = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkOverlap = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_DC = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chk_NsImportant = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkPulv = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkBST = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkUsePrn = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.btnPrint = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.rb_sort1 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_sort2 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.rb_sort3 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.chkEndOrder = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblSaup = New DevComponents.DotNetBar.LabelX()
        Me.com_saup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.com_bydong = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ComboItem1 = New DevComponents.Editors.ComboItem()
        Me.ComboItem2 = New DevComponents.Editors.ComboItem()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.com_jinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.SearchDateInput = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.dt_Eymd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.lblDp = New DevComponents.DotNetBar.LabelX()
        Me.drtxtDp = New DevComponents.DotNetBar.Controls.TextBoxDropDown()
        Me.chklistDp = New System.Windows.Forms.CheckedListBox()
        Me.lblShift = New DevComponents.DotNetBar.LabelX()
        Me.cmbShift = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.Tab_DaysWard = New DevComponents.DotNetBar.TabControl()
        Me.TabControlPanel6 = New DevComponents.DotNetBar.TabControlPanel()
        Me.spr_vsRead = New FarPoint.Win.Spread.FpSpread()
        Me.spr_vsRead_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem6 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel()
        Me.spr_jyRead = New FarPoint.Win.Spread.FpSpread()
        Me.spr_jyRead_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel()
        Me.spr_nsRead = New FarPoint.Win.Spread.FpSpread()
        Me.spr_nsRead_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem5 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel()
        Me.spr_pgNoteReadA = New FarPoint.Win.Spread.FpSpread()
        Me.spr_pgNoteReadA_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel()
        Me.spr_prnRead = New FarPoint.Win.Spread.FpSpread()
        Me.spr_prnRead_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel7 = New DevComponents.DotNetBar.TabControlPanel()
        Me.spr_ptProgressRead = New FarPoint.Win.Spread.FpSpread()
        Me.spr_ptProgressRead_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem7 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel()
        Me.spr_pgNoteReadB = New FarPoint.Win.Spread.FpSpread()
        Me.spr_pgNoteReadB_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TabItem4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.ctms = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.중요간호기록취소 = New System.Windows.Forms.ToolStripMenuItem()
        Me.열위치변경 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelEx2.SuspendLayout()
        CType(Me.dteEndOrder.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dteEndOrder.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FlowLayoutPanel3.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        CType(Me.SearchDateInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dt_Eymd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Tab_DaysWard, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab_DaysWard.SuspendLayout()
        Me.TabControlPanel6.SuspendLayout()
        CType(Me.spr_vsRead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_vsRead_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel1.SuspendLayout()
        CType(Me.spr_jyRead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_jyRead_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel5.SuspendLayout()
        CType(Me.spr_nsRead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_nsRead_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        CType(Me.spr_pgNoteReadA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_pgNoteReadA_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel2.SuspendLayout()
        CType(Me.spr_prnRead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_prnRead_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel7.SuspendLayout()
        CType(Me.spr_ptProgressRead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_ptProgressRead_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        CType(Me.spr_pgNoteReadB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spr_pgNoteReadB_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctms.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.PanelEx2.Controls.Add(Me.dteEndOrder)
        Me.PanelEx2.Controls.Add(Me.btnSearch)
        Me.PanelEx2.Controls.Add(Me.LabelX2)
        Me.PanelEx2.Controls.Add(Me.btnCancel)
        Me.PanelEx2.Controls.Add(Me.TxtChartH1)
        Me.PanelEx2.Controls.Add(Me.btnExcel)
        Me.PanelEx2.Controls.Add(Me.FlowLayoutPanel3)
        Me.PanelEx2.Controls.Add(Me.btnPrint)
        Me.PanelEx2.Controls.Add(Me.btnExit)
        Me.PanelEx2.Controls.Add(Me.FlowLayoutPanel2)
        Me.PanelEx2.Controls.Add(Me.chkEndOrder)
        Me.PanelEx2.Controls.Add(Me.FlowLayoutPanel1)
        Me.PanelEx2.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx2.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx2.Name = "PanelEx2"
        Me.PanelEx2.Size = New System.Drawing.Size(1274, 77)
        Me.PanelEx2.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx2.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx2.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx2.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx2.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx2.Style.GradientAngle = 90
        Me.PanelEx2.TabIndex = 93
        '
        'dteEndOrder
        '
        Me.dteEndOrder.EditValue = Nothing
        Me.dteEndOrder.Location = New System.Drawing.Point(563, 29)
        Me.dteEndOrder.Name = "dteEndOrder"
        Me.dteEndOrder.Properties.ActionButtonIndex = 1
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(15, 15)
        Me.dteEndOrder.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Clear", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.dteEndOrder.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.DropDown)})
        Me.dteEndOrder.Properties.LookAndFeel.SkinName = "Office 2019 Colorful"
        Me.dteEndOrder.Properties.LookAndFeel.UseDefaultLookAndFeel = False
        Me.dteEndOrder.Properties.MaskSettings.Set("useAdvancingCaret", True)
        Me.dteEndOrder.Size = New System.Drawing.Size(115, 23)
        Me.dteEndOrder.TabIndex = 110
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnSearch.Appearance.Options.UseFont = True
        Me.btnSearch.ImageOptions.Image = CType(resources.GetObject("btnSearch.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSearch.Location = New System.Drawing.Point(986, 4)
        Me.btnSearch.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnSearch.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(56, 43)
        Me.btnSearch.TabIndex = 8
        Me.btnSearch.Text = "조회"
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.FontBold = True
        Me.LabelX2.ForeColor = System.Drawing.Color.Black
        Me.LabelX2.Location = New System.Drawing.Point(275, 33)
        Me.LabelX2.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(31, 18)
        Me.LabelX2.TabIndex = 109
        Me.LabelX2.Text = "차트"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnCancel.Appearance.Options.UseFont = True
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(1043, 4)
        Me.btnCancel.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnCancel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(56, 43)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "취소"
        '
        'TxtChartH1
        '
        Me.TxtChartH1.Border.Class = "TextBoxBorder"
        Me.TxtChartH1.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.TxtChartH1.ButtonCustom.Symbol = ChrW(&HF00D)
        Me.TxtChartH1.ButtonCustom.Visible = True
        Me.TxtChartH1.ButtonCustom2.Symbol = ChrW(&HF002)
        Me.TxtChartH1.ButtonCustom2.Visible = True
        Me.TxtChartH1.Location = New System.Drawing.Point(312, 30)
        Me.TxtChartH1.Name = "TxtChartH1"
        Me.TxtChartH1.PreventEnterBeep = True
        Me.TxtChartH1.ShowSuname = False
        Me.TxtChartH1.Size = New System.Drawing.Size(160, 21)
        Me.TxtChartH1.TabIndex = 108
        '
        'btnExcel
        '
        Me.btnExcel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcel.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnExcel.Appearance.Options.UseFont = True
        Me.btnExcel.ImageOptions.Image = CType(resources.GetObject("btnExcel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExcel.Location = New System.Drawing.Point(1157, 4)
        Me.btnExcel.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnExcel.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(56, 43)
        Me.btnExcel.TabIndex = 6
        Me.btnExcel.Text = "엑셀"
        '
        'FlowLayoutPanel3
        '
        Me.FlowLayoutPanel3.Controls.Add(Me.lblHCode)
        Me.FlowLayoutPanel3.Controls.Add(Me.drtxthCode)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkSelf)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkNotJisi)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkOverlap)
        Me.FlowLayoutPanel3.Controls.Add(Me.chk_DC)
        Me.FlowLayoutPanel3.Controls.Add(Me.chk_NsImportant)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkPulv)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkBST)
        Me.FlowLayoutPanel3.Controls.Add(Me.chkUsePrn)
        Me.FlowLayoutPanel3.Location = New System.Drawing.Point(3, 53)
        Me.FlowLayoutPanel3.Name = "FlowLayoutPanel3"
        Me.FlowLayoutPanel3.Size = New System.Drawing.Size(1026, 25)
        Me.FlowLayoutPanel3.TabIndex = 107
        Me.FlowLayoutPanel3.WrapContents = False
        '
        'lblHCode
        '
        Me.lblHCode.AutoSize = True
        Me.lblHCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblHCode.FontBold = True
        Me.lblHCode.ForeColor = System.Drawing.Color.Black
        Me.lblHCode.Location = New System.Drawing.Point(3, 5)
        Me.lblHCode.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblHCode.Name = "lblHCode"
        Me.lblHCode.Size = New System.Drawing.Size(44, 18)
        Me.lblHCode.TabIndex = 103
        Me.lblHCode.Text = "항코드"
        '
        'drtxthCode
        '
        Me.drtxthCode.BackgroundStyle.Class = "TextBoxBorder"
        Me.drtxthCode.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.drtxthCode.ButtonCustom.Text = "clear"
        Me.drtxthCode.ButtonCustom.Visible = True
        Me.drtxthCode.ButtonDropDown.Visible = True
        Me.drtxthCode.DropDownControl = Me.chklistHCode
        Me.drtxthCode.Location = New System.Drawing.Point(53, 3)
        Me.drtxthCode.Name = "drtxthCode"
        Me.drtxthCode.Size = New System.Drawing.Size(168, 20)
        Me.drtxthCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.drtxthCode.TabIndex = 104
        Me.drtxthCode.Text = ""
        '
        'chklistHCode
        '
        Me.chklistHCode.CheckOnClick = True
        Me.chklistHCode.FormattingEnabled = True
        Me.chklistHCode.Location = New System.Drawing.Point(787, 17)
        Me.chklistHCode.Name = "chklistHCode"
        Me.chklistHCode.Size = New System.Drawing.Size(146, 84)
        Me.chklistHCode.TabIndex = 3
        '
        'chkSelf
        '
        Me.chkSelf.AutoSize = True
        Me.chkSelf.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkSelf.Location = New System.Drawing.Point(224, 3)
        Me.chkSelf.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chkSelf.Name = "chkSelf"
        Me.chkSelf.Size = New System.Drawing.Size(88, 18)
        Me.chkSelf.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chkSelf.TabIndex = 105
        Me.chkSelf.Text = "지참약제외"
        Me.chkSelf.TextColor = System.Drawing.Color.Maroon
        '
        'chkNotJisi
        '
        Me.chkNotJisi.AutoSize = True
        Me.chkNotJisi.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkNotJisi.Location = New System.Drawing.Point(312, 3)
        Me.chkNotJisi.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chkNotJisi.Name = "chkNotJisi"
        Me.chkNotJisi.Size = New System.Drawing.Size(101, 18)
        Me.chkNotJisi.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chkNotJisi.TabIndex = 109
        Me.chkNotJisi.Text = "지시오더제외"
        Me.chkNotJisi.TextColor = System.Drawing.Color.Maroon
        '
        'chkOverlap
        '
        Me.chkOverlap.AutoSize = True
        Me.chkOverlap.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkOverlap.Location = New System.Drawing.Point(413, 3)
        Me.chkOverlap.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chkOverlap.Name = "chkOverlap"
        Me.chkOverlap.Size = New System.Drawing.Size(76, 18)
        Me.chkOverlap.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chkOverlap.TabIndex = 101
        Me.chkOverlap.Text = "중복표시"
        '
        'chk_DC
        '
        Me.chk_DC.AutoSize = True
        Me.chk_DC.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_DC.Location = New System.Drawing.Point(489, 3)
        Me.chk_DC.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_DC.Name = "chk_DC"
        Me.chk_DC.Size = New System.Drawing.Size(49, 16)
        Me.chk_DC.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_DC.TabIndex = 71
        Me.chk_DC.Text = "D/C"
        Me.chk_DC.TextColor = System.Drawing.Color.Red
        '
        'chk_NsImportant
        '
        Me.chk_NsImportant.AutoSize = True
        Me.chk_NsImportant.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chk_NsImportant.Location = New System.Drawing.Point(538, 3)
        Me.chk_NsImportant.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chk_NsImportant.Name = "chk_NsImportant"
        Me.chk_NsImportant.Size = New System.Drawing.Size(101, 18)
        Me.chk_NsImportant.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chk_NsImportant.TabIndex = 71
        Me.chk_NsImportant.Text = "중요간호기록"
        Me.chk_NsImportant.TextColor = System.Drawing.Color.Red
        '
        'chkPulv
        '
        Me.chkPulv.AutoSize = True
        Me.chkPulv.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkPulv.Location = New System.Drawing.Point(639, 3)
        Me.chkPulv.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chkPulv.Name = "chkPulv"
        Me.chkPulv.Size = New System.Drawing.Size(88, 18)
        Me.chkPulv.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chkPulv.TabIndex = 106
        Me.chkPulv.Text = "가루약처방"
        '
        'chkBST
        '
        Me.chkBST.AutoSize = True
        Me.chkBST.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkBST.Location = New System.Drawing.Point(727, 3)
        Me.chkBST.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chkBST.Name = "chkBST"
        Me.chkBST.Size = New System.Drawing.Size(50, 16)
        Me.chkBST.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chkBST.TabIndex = 107
        Me.chkBST.Text = "BST"
        '
        'chkUsePrn
        '
        Me.chkUsePrn.AutoSize = True
        Me.chkUsePrn.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkUsePrn.Location = New System.Drawing.Point(777, 3)
        Me.chkUsePrn.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chkUsePrn.Name = "chkUsePrn"
        Me.chkUsePrn.Size = New System.Drawing.Size(175, 18)
        Me.chkUsePrn.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chkUsePrn.TabIndex = 108
        Me.chkUsePrn.Text = "현재 사용중인 데이터 조회"
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnPrint.Appearance.Options.UseFont = True
        Me.btnPrint.ImageOptions.Image = CType(resources.GetObject("btnPrint.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrint.Location = New System.Drawing.Point(1100, 4)
        Me.btnPrint.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnPrint.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(56, 43)
        Me.btnPrint.TabIndex = 5
        Me.btnPrint.Text = "출력"
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnExit.Appearance.Options.UseFont = True
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(1214, 4)
        Me.btnExit.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.btnExit.LookAndFeel.UseDefaultLookAndFeel = False
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(56, 43)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "종료"
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel2.Controls.Add(Me.LabelX6)
        Me.FlowLayoutPanel2.Controls.Add(Me.rb_sort1)
        Me.FlowLayoutPanel2.Controls.Add(Me.rb_sort2)
        Me.FlowLayoutPanel2.Controls.Add(Me.rb_sort3)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(3, 29)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(252, 24)
        Me.FlowLayoutPanel2.TabIndex = 100
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.FontBold = True
        Me.LabelX6.ForeColor = System.Drawing.Color.Black
        Me.LabelX6.Location = New System.Drawing.Point(3, 3)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(31, 18)
        Me.LabelX6.TabIndex = 98
        Me.LabelX6.Text = "정렬"
        '
        'rb_sort1
        '
        Me.rb_sort1.AutoSize = True
        Me.rb_sort1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rb_sort1.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rb_sort1.Checked = True
        Me.rb_sort1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rb_sort1.CheckValue = "Y"
        Me.rb_sort1.Location = New System.Drawing.Point(37, 2)
        Me.rb_sort1.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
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
        Me.rb_sort2.Location = New System.Drawing.Point(88, 2)
        Me.rb_sort2.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.rb_sort2.Name = "rb_sort2"
        Me.rb_sort2.Size = New System.Drawing.Size(76, 18)
        Me.rb_sort2.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.rb_sort2.TabIndex = 65
        Me.rb_sort2.Text = "차트번호"
        '
        'rb_sort3
        '
        Me.rb_sort3.AutoSize = True
        Me.rb_sort3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.rb_sort3.CheckBoxStyle = DevComponents.DotNetBar.eCheckBoxStyle.RadioButton
        Me.rb_sort3.Location = New System.Drawing.Point(164, 2)
        Me.rb_sort3.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.rb_sort3.Name = "rb_sort3"
        Me.rb_sort3.Size = New System.Drawing.Size(76, 18)
        Me.rb_sort3.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.rb_sort3.TabIndex = 65
        Me.rb_sort3.Text = "수진자명"
        '
        'chkEndOrder
        '
        Me.chkEndOrder.AutoSize = True
        Me.chkEndOrder.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkEndOrder.Location = New System.Drawing.Point(478, 31)
        Me.chkEndOrder.Margin = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.chkEndOrder.Name = "chkEndOrder"
        Me.chkEndOrder.Size = New System.Drawing.Size(88, 18)
        Me.chkEndOrder.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.chkEndOrder.TabIndex = 109
        Me.chkEndOrder.Text = "처방종료일"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblSaup)
        Me.FlowLayoutPanel1.Controls.Add(Me.com_saup)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelX1)
        Me.FlowLayoutPanel1.Controls.Add(Me.com_bydong)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelX3)
        Me.FlowLayoutPanel1.Controls.Add(Me.com_jinchal)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelX4)
        Me.FlowLayoutPanel1.Controls.Add(Me.SearchDateInput)
        Me.FlowLayoutPanel1.Controls.Add(Me.dt_Eymd)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblDp)
        Me.FlowLayoutPanel1.Controls.Add(Me.drtxtDp)
        Me.FlowLayoutPanel1.Controls.Add(Me.lblShift)
        Me.FlowLayoutPanel1.Controls.Add(Me.cmbShift)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(3, 1)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(972, 27)
        Me.FlowLayoutPanel1.TabIndex = 97
        Me.FlowLayoutPanel1.WrapContents = False
        '
        'lblSaup
        '
        Me.lblSaup.AutoSize = True
        Me.lblSaup.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblSaup.FontBold = True
        Me.lblSaup.ForeColor = System.Drawing.Color.Black
        Me.lblSaup.Location = New System.Drawing.Point(3, 5)
        Me.lblSaup.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblSaup.Name = "lblSaup"
        Me.lblSaup.Size = New System.Drawing.Size(31, 18)
        Me.lblSaup.TabIndex = 98
        Me.lblSaup.Text = "사업"
        '
        'com_saup
        '
        Me.com_saup.DisplayMember = "text"
        Me.com_saup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_saup.DropDownHeight = 150
        Me.com_saup.DropDownWidth = 150
        Me.com_saup.FormattingEnabled = True
        Me.com_saup.IntegralHeight = False
        Me.com_saup.ItemHeight = 17
        Me.com_saup.Location = New System.Drawing.Point(40, 3)
        Me.com_saup.Name = "com_saup"
        Me.com_saup.Size = New System.Drawing.Size(85, 23)
        Me.com_saup.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.com_saup.TabIndex = 93
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.FontBold = True
        Me.LabelX1.ForeColor = System.Drawing.Color.Black
        Me.LabelX1.Location = New System.Drawing.Point(131, 5)
        Me.LabelX1.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(31, 18)
        Me.LabelX1.TabIndex = 60
        Me.LabelX1.Text = "병동"
        '
        'com_bydong
        '
        Me.com_bydong.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.com_bydong.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.com_bydong.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.com_bydong.DropDownHeight = 150
        Me.com_bydong.DropDownWidth = 150
        Me.com_bydong.FormattingEnabled = True
        Me.com_bydong.IntegralHeight = False
        Me.com_bydong.ItemHeight = 17
        Me.com_bydong.Items.AddRange(New Object() {Me.ComboItem1, Me.ComboItem2})
        Me.com_bydong.Location = New System.Drawing.Point(168, 3)
        Me.com_bydong.Name = "com_bydong"
        Me.com_bydong.Size = New System.Drawing.Size(85, 23)
        Me.com_bydong.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.com_bydong.TabIndex = 61
        '
        'ComboItem1
        '
        Me.ComboItem1.Text = "ComboItem1"
        '
        'ComboItem2
        '
        Me.ComboItem2.Text = "ComboItem2"
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.FontBold = True
        Me.LabelX3.ForeColor = System.Drawing.Color.Black
        Me.LabelX3.Location = New System.Drawing.Point(259, 5)
        Me.LabelX3.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(44, 18)
        Me.LabelX3.TabIndex = 62
        Me.LabelX3.Text = "진료실"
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
        Me.com_jinchal.ItemHeight = 17
        Me.com_jinchal.Location = New System.Drawing.Point(309, 3)
        Me.com_jinchal.Name = "com_jinchal"
        Me.com_jinchal.Size = New System.Drawing.Size(85, 23)
        Me.com_jinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.com_jinchal.TabIndex = 61
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.FontBold = True
        Me.LabelX4.ForeColor = System.Drawing.Color.Black
        Me.LabelX4.Location = New System.Drawing.Point(400, 5)
        Me.LabelX4.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(31, 18)
        Me.LabelX4.TabIndex = 63
        Me.LabelX4.Text = "일자"
        '
        'SearchDateInput
        '
        '
        '
        '
        Me.SearchDateInput.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.SearchDateInput.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SearchDateInput.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.SearchDateInput.ButtonDropDown.Visible = True
        Me.SearchDateInput.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Far
        '
        '
        '
        Me.SearchDateInput.IsPopupCalendarOpen = False
        Me.SearchDateInput.Location = New System.Drawing.Point(437, 3)
        '
        '
        '
        Me.SearchDateInput.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SearchDateInput.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.SearchDateInput.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.SearchDateInput.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.SearchDateInput.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.SearchDateInput.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.SearchDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.SearchDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.SearchDateInput.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.SearchDateInput.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.SearchDateInput.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.SearchDateInput.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.SearchDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.SearchDateInput.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.SearchDateInput.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.SearchDateInput.MonthCalendar.TodayButtonVisible = True
        Me.SearchDateInput.Name = "dt_sYmd"
        Me.SearchDateInput.Size = New System.Drawing.Size(116, 21)
        Me.SearchDateInput.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.SearchDateInput.TabIndex = 62
        '
        'dt_Eymd
        '
        '
        '
        '
        Me.dt_Eymd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dt_Eymd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Eymd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dt_Eymd.ButtonDropDown.Visible = True
        Me.dt_Eymd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Far
        '
        '
        '
        Me.dt_Eymd.IsPopupCalendarOpen = False
        Me.dt_Eymd.Location = New System.Drawing.Point(559, 3)
        '
        '
        '
        Me.dt_Eymd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Eymd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dt_Eymd.MonthCalendar.ClearButtonVisible = True
        '
        '
        '
        Me.dt_Eymd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dt_Eymd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Eymd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dt_Eymd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dt_Eymd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dt_Eymd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dt_Eymd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.dt_Eymd.MonthCalendar.DisplayMonth = New Date(2017, 8, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dt_Eymd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dt_Eymd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dt_Eymd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dt_Eymd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dt_Eymd.MonthCalendar.TodayButtonVisible = True
        Me.dt_Eymd.Name = "dt_Eymd"
        Me.dt_Eymd.Size = New System.Drawing.Size(116, 21)
        Me.dt_Eymd.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.dt_Eymd.TabIndex = 96
        '
        'lblDp
        '
        Me.lblDp.AutoSize = True
        Me.lblDp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblDp.FontBold = True
        Me.lblDp.ForeColor = System.Drawing.Color.Black
        Me.lblDp.Location = New System.Drawing.Point(681, 5)
        Me.lblDp.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblDp.Name = "lblDp"
        Me.lblDp.Size = New System.Drawing.Size(56, 18)
        Me.lblDp.TabIndex = 102
        Me.lblDp.Text = "위탁진료"
        '
        'drtxtDp
        '
        Me.drtxtDp.BackgroundStyle.Class = "TextBoxBorder"
        Me.drtxtDp.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.drtxtDp.ButtonCustom.Text = "clear"
        Me.drtxtDp.ButtonCustom.Visible = True
        Me.drtxtDp.ButtonDropDown.Visible = True
        Me.drtxtDp.DropDownControl = Me.chklistDp
        Me.drtxtDp.Location = New System.Drawing.Point(743, 3)
        Me.drtxtDp.Name = "drtxtDp"
        Me.drtxtDp.Size = New System.Drawing.Size(212, 20)
        Me.drtxtDp.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.drtxtDp.TabIndex = 3
        Me.drtxtDp.Text = ""
        '
        'chklistDp
        '
        Me.chklistDp.CheckOnClick = True
        Me.chklistDp.FormattingEnabled = True
        Me.chklistDp.Location = New System.Drawing.Point(635, 17)
        Me.chklistDp.Name = "chklistDp"
        Me.chklistDp.Size = New System.Drawing.Size(146, 84)
        Me.chklistDp.TabIndex = 2
        '
        'lblShift
        '
        Me.lblShift.AutoSize = True
        Me.lblShift.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblShift.FontBold = True
        Me.lblShift.ForeColor = System.Drawing.Color.Black
        Me.lblShift.Location = New System.Drawing.Point(961, 5)
        Me.lblShift.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.lblShift.Name = "lblShift"
        Me.lblShift.Size = New System.Drawing.Size(56, 18)
        Me.lblShift.TabIndex = 97
        Me.lblShift.Text = "근무시간"
        '
        'cmbShift
        '
        Me.cmbShift.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbShift.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbShift.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbShift.DropDownHeight = 200
        Me.cmbShift.DropDownWidth = 150
        Me.cmbShift.FormattingEnabled = True
        Me.cmbShift.IntegralHeight = False
        Me.cmbShift.ItemHeight = 17
        Me.cmbShift.Location = New System.Drawing.Point(1023, 3)
        Me.cmbShift.Name = "cmbShift"
        Me.cmbShift.Size = New System.Drawing.Size(85, 23)
        Me.cmbShift.Style = DevComponents.DotNetBar.eDotNetBarStyle.VS2005
        Me.cmbShift.TabIndex = 95
        Me.cmbShift.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Bar
        '
        Me.Bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar.Location = New System.Drawing.Point(0, 835)
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(1274, 20)
        Me.Bar.TabIndex = 106
        InitializeComponentPart2()
        InitializeComponentPart3()

    End Sub
End Class
