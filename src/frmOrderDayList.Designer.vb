<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmOrderDayList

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

#Region "Windows Form 디자이너에 필요합니다."
    ''' <summary>
    ''' Windows Forms 디자이너를 사용하려면 필요합니다.  
    ''' 수정하려면 Windows Forms 디자이너를 사용하십시오.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOrderDayList))
        Me.pnlTop = New DevComponents.DotNetBar.PanelEx()
        Me.pnlHcode = New System.Windows.Forms.Panel()
        Me.chkType9 = New System.Windows.Forms.CheckBox()
        Me.chkType4 = New System.Windows.Forms.CheckBox()
        Me.chkType8 = New System.Windows.Forms.CheckBox()
        Me.chkType3 = New System.Windows.Forms.CheckBox()
        Me.chkType7 = New System.Windows.Forms.CheckBox()
        Me.chkType2 = New System.Windows.Forms.CheckBox()
        Me.chkType6 = New System.Windows.Forms.CheckBox()
        Me.chkType1 = New System.Windows.Forms.CheckBox()
        Me.chkType5 = New System.Windows.Forms.CheckBox()
        Me.chkType0 = New System.Windows.Forms.CheckBox()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.ButtonX1 = New DevComponents.DotNetBar.ButtonX()
        Me.bBtn세로출력 = New DevComponents.DotNetBar.ButtonItem()
        Me.btnReSave = New DevComponents.DotNetBar.ButtonX()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnCancel = New DevComponents.DotNetBar.ButtonX()
        Me.pnlTop2 = New System.Windows.Forms.Panel()
        Me.chkBigup = New System.Windows.Forms.CheckBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optSort2 = New System.Windows.Forms.RadioButton()
        Me.optSort1 = New System.Windows.Forms.RadioButton()
        Me.optSort0 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbOrderDay = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtiYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbJinchal = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbDong = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbSaup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Bar = New DevComponents.DotNetBar.Controls.ProgressBarX()
        Me.bBtn화면저장 = New DevComponents.DotNetBar.ButtonItem()
        Me.bBtn화면초기화 = New DevComponents.DotNetBar.ButtonItem()
        Me.pnlTop.SuspendLayout()
        Me.pnlHcode.SuspendLayout()
        Me.pnlTop2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.CanvasColor = System.Drawing.SystemColors.Control
        Me.pnlTop.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.pnlTop.Controls.Add(Me.pnlHcode)
        Me.pnlTop.Controls.Add(Me.chkAll)
        Me.pnlTop.Controls.Add(Me.ButtonX1)
        Me.pnlTop.Controls.Add(Me.btnReSave)
        Me.pnlTop.Controls.Add(Me.btnExit)
        Me.pnlTop.Controls.Add(Me.btnCancel)
        Me.pnlTop.DisabledBackColor = System.Drawing.Color.Empty
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(1264, 46)
        Me.pnlTop.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.pnlTop.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.pnlTop.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.pnlTop.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.pnlTop.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.pnlTop.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.pnlTop.Style.GradientAngle = 90
        Me.pnlTop.TabIndex = 8
        '
        'pnlHcode
        '
        Me.pnlHcode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHcode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHcode.Controls.Add(Me.chkType9)
        Me.pnlHcode.Controls.Add(Me.chkType4)
        Me.pnlHcode.Controls.Add(Me.chkType8)
        Me.pnlHcode.Controls.Add(Me.chkType3)
        Me.pnlHcode.Controls.Add(Me.chkType7)
        Me.pnlHcode.Controls.Add(Me.chkType2)
        Me.pnlHcode.Controls.Add(Me.chkType6)
        Me.pnlHcode.Controls.Add(Me.chkType1)
        Me.pnlHcode.Controls.Add(Me.chkType5)
        Me.pnlHcode.Controls.Add(Me.chkType0)
        Me.pnlHcode.Location = New System.Drawing.Point(588, 4)
        Me.pnlHcode.Name = "pnlHcode"
        Me.pnlHcode.Size = New System.Drawing.Size(357, 38)
        Me.pnlHcode.TabIndex = 103
        '
        'chkType9
        '
        Me.chkType9.AutoSize = True
        Me.chkType9.Location = New System.Drawing.Point(279, 20)
        Me.chkType9.Name = "chkType9"
        Me.chkType9.Size = New System.Drawing.Size(46, 16)
        Me.chkType9.TabIndex = 112
        Me.chkType9.Text = "MRI"
        Me.chkType9.UseVisualStyleBackColor = True
        '
        'chkType4
        '
        Me.chkType4.AutoSize = True
        Me.chkType4.Location = New System.Drawing.Point(279, 2)
        Me.chkType4.Name = "chkType4"
        Me.chkType4.Size = New System.Drawing.Size(72, 16)
        Me.chkType4.TabIndex = 111
        Me.chkType4.Text = "정신요법"
        Me.chkType4.UseVisualStyleBackColor = True
        '
        'chkType8
        '
        Me.chkType8.AutoSize = True
        Me.chkType8.Location = New System.Drawing.Point(201, 20)
        Me.chkType8.Name = "chkType8"
        Me.chkType8.Size = New System.Drawing.Size(40, 16)
        Me.chkType8.TabIndex = 110
        Me.chkType8.Text = "CT"
        Me.chkType8.UseVisualStyleBackColor = True
        '
        'chkType3
        '
        Me.chkType3.AutoSize = True
        Me.chkType3.Location = New System.Drawing.Point(201, 2)
        Me.chkType3.Name = "chkType3"
        Me.chkType3.Size = New System.Drawing.Size(72, 16)
        Me.chkType3.TabIndex = 109
        Me.chkType3.Text = "이학요법"
        Me.chkType3.UseVisualStyleBackColor = True
        '
        'chkType7
        '
        Me.chkType7.AutoSize = True
        Me.chkType7.Location = New System.Drawing.Point(135, 20)
        Me.chkType7.Name = "chkType7"
        Me.chkType7.Size = New System.Drawing.Size(60, 16)
        Me.chkType7.TabIndex = 108
        Me.chkType7.Text = "방사선"
        Me.chkType7.UseVisualStyleBackColor = True
        '
        'chkType2
        '
        Me.chkType2.AutoSize = True
        Me.chkType2.Location = New System.Drawing.Point(135, 2)
        Me.chkType2.Name = "chkType2"
        Me.chkType2.Size = New System.Drawing.Size(48, 16)
        Me.chkType2.TabIndex = 107
        Me.chkType2.Text = "마취"
        Me.chkType2.UseVisualStyleBackColor = True
        '
        'chkType6
        '
        Me.chkType6.AutoSize = True
        Me.chkType6.Location = New System.Drawing.Point(81, 20)
        Me.chkType6.Name = "chkType6"
        Me.chkType6.Size = New System.Drawing.Size(48, 16)
        Me.chkType6.TabIndex = 106
        Me.chkType6.Text = "검사"
        Me.chkType6.UseVisualStyleBackColor = True
        '
        'chkType1
        '
        Me.chkType1.AutoSize = True
        Me.chkType1.Location = New System.Drawing.Point(81, 2)
        Me.chkType1.Name = "chkType1"
        Me.chkType1.Size = New System.Drawing.Size(48, 16)
        Me.chkType1.TabIndex = 105
        Me.chkType1.Text = "주사"
        Me.chkType1.UseVisualStyleBackColor = True
        '
        'chkType5
        '
        Me.chkType5.AutoSize = True
        Me.chkType5.Location = New System.Drawing.Point(3, 20)
        Me.chkType5.Name = "chkType5"
        Me.chkType5.Size = New System.Drawing.Size(72, 16)
        Me.chkType5.TabIndex = 104
        Me.chkType5.Text = "처치수술"
        Me.chkType5.UseVisualStyleBackColor = True
        '
        'chkType0
        '
        Me.chkType0.AutoSize = True
        Me.chkType0.Location = New System.Drawing.Point(3, 2)
        Me.chkType0.Name = "chkType0"
        Me.chkType0.Size = New System.Drawing.Size(48, 16)
        Me.chkType0.TabIndex = 103
        Me.chkType0.Text = "투약"
        Me.chkType0.UseVisualStyleBackColor = True
        '
        'chkAll
        '
        Me.chkAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAll.AutoSize = True
        Me.chkAll.Location = New System.Drawing.Point(537, 7)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(48, 16)
        Me.chkAll.TabIndex = 102
        Me.chkAll.Text = "전체"
        Me.chkAll.UseVisualStyleBackColor = True
        '
        'ButtonX1
        '
        Me.ButtonX1.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonX1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonX1.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonX1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.ButtonX1.Location = New System.Drawing.Point(1107, 6)
        Me.ButtonX1.Name = "ButtonX1"
        Me.ButtonX1.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.ButtonX1.Size = New System.Drawing.Size(75, 33)
        Me.ButtonX1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonX1.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bBtn세로출력})
        Me.ButtonX1.Symbol = ChrW(&HF016)
        Me.ButtonX1.SymbolSize = 15.0!
        Me.ButtonX1.TabIndex = 101
        Me.ButtonX1.Text = "출력"
        '
        'bBtn세로출력
        '
        Me.bBtn세로출력.GlobalItem = False
        Me.bBtn세로출력.Name = "bBtn세로출력"
        Me.bBtn세로출력.Text = "세로 출력"
        '
        'btnReSave
        '
        Me.btnReSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnReSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnReSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnReSave.Location = New System.Drawing.Point(951, 6)
        Me.btnReSave.Name = "btnReSave"
        Me.btnReSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnReSave.Size = New System.Drawing.Size(75, 33)
        Me.btnReSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnReSave.Symbol = ChrW(&HF01D)
        Me.btnReSave.SymbolSize = 15.0!
        Me.btnReSave.TabIndex = 100
        Me.btnReSave.Text = "조회"
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnExit.Location = New System.Drawing.Point(1185, 6)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(75, 33)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnExit.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.bBtn화면저장, Me.bBtn화면초기화})
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.FromArgb(192, 0, 0)
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 97
        Me.btnExit.Text = "종료"
        '
        'btnCancel
        '
        Me.btnCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(1029, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnCancel.Size = New System.Drawing.Size(75, 33)
        Me.btnCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.btnCancel.Symbol = ChrW(&HF01E)
        Me.btnCancel.SymbolSize = 15.0!
        Me.btnCancel.TabIndex = 94
        Me.btnCancel.Text = "취소"
        '
        'pnlTop2
        '
        Me.pnlTop2.Controls.Add(Me.chkBigup)
        Me.pnlTop2.Controls.Add(Me.Panel2)
        Me.pnlTop2.Controls.Add(Me.Label6)
        Me.pnlTop2.Controls.Add(Me.cmbOrderDay)
        Me.pnlTop2.Controls.Add(Me.Label5)
        Me.pnlTop2.Controls.Add(Me.dtiYmd)
        Me.pnlTop2.Controls.Add(Me.Label4)
        Me.pnlTop2.Controls.Add(Me.cmbJinchal)
        Me.pnlTop2.Controls.Add(Me.Label3)
        Me.pnlTop2.Controls.Add(Me.cmbDong)
        Me.pnlTop2.Controls.Add(Me.Label2)
        Me.pnlTop2.Controls.Add(Me.cmbSaup)
        Me.pnlTop2.Controls.Add(Me.Label1)
        Me.pnlTop2.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop2.Location = New System.Drawing.Point(0, 46)
        Me.pnlTop2.Name = "pnlTop2"
        Me.pnlTop2.Size = New System.Drawing.Size(1264, 33)
        Me.pnlTop2.TabIndex = 9
        '
        'chkBigup
        '
        Me.chkBigup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkBigup.AutoSize = True
        Me.chkBigup.Location = New System.Drawing.Point(871, 8)
        Me.chkBigup.Name = "chkBigup"
        Me.chkBigup.Size = New System.Drawing.Size(100, 16)
        Me.chkBigup.TabIndex = 104
        Me.chkBigup.Text = "비급여만 조회"
        Me.chkBigup.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.optSort2)
        Me.Panel2.Controls.Add(Me.optSort1)
        Me.Panel2.Controls.Add(Me.optSort0)
        Me.Panel2.Location = New System.Drawing.Point(1049, 5)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(212, 22)
        Me.Panel2.TabIndex = 102
        '
        'optSort2
        '
        Me.optSort2.AutoSize = True
        Me.optSort2.Location = New System.Drawing.Point(133, 2)
        Me.optSort2.Name = "optSort2"
        Me.optSort2.Size = New System.Drawing.Size(71, 16)
        Me.optSort2.TabIndex = 2
        Me.optSort2.Text = "수진자명"
        Me.optSort2.UseVisualStyleBackColor = True
        '
        'optSort1
        '
        Me.optSort1.AutoSize = True
        Me.optSort1.Location = New System.Drawing.Point(56, 2)
        Me.optSort1.Name = "optSort1"
        Me.optSort1.Size = New System.Drawing.Size(71, 16)
        Me.optSort1.TabIndex = 1
        Me.optSort1.Text = "차트번호"
        Me.optSort1.UseVisualStyleBackColor = True
        '
        'optSort0
        '
        Me.optSort0.AutoSize = True
        Me.optSort0.Checked = True
        Me.optSort0.Location = New System.Drawing.Point(3, 2)
        Me.optSort0.Name = "optSort0"
        Me.optSort0.Size = New System.Drawing.Size(47, 16)
        Me.optSort0.TabIndex = 0
        Me.optSort0.TabStop = True
        Me.optSort0.Text = "병동"
        Me.optSort0.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label6.Location = New System.Drawing.Point(1012, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "정렬"
        '
        'cmbOrderDay
        '
        Me.cmbOrderDay.DisplayMember = "Text"
        Me.cmbOrderDay.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbOrderDay.FormattingEnabled = True
        Me.cmbOrderDay.ItemHeight = 16
        Me.cmbOrderDay.Location = New System.Drawing.Point(755, 5)
        Me.cmbOrderDay.Name = "cmbOrderDay"
        Me.cmbOrderDay.Size = New System.Drawing.Size(110, 22)
        Me.cmbOrderDay.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbOrderDay.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(696, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 12)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "조회구분"
        '
        'dtiYmd
        '
        Me.dtiYmd.AllowEmptyState = False
        Me.dtiYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiYmd.ButtonDropDown.Visible = True
        Me.dtiYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Center
        Me.dtiYmd.IsPopupCalendarOpen = False
        Me.dtiYmd.Location = New System.Drawing.Point(563, 5)
        Me.dtiYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.CalendarDimensions = New System.Drawing.Size(1, 1)
        Me.dtiYmd.MonthCalendar.ClearButtonVisible = True
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground2
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarBackground
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.BarDockedBorder
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.BorderTopWidth = 1
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.DisplayMonth = New Date(2018, 11, 1, 0, 0, 0, 0)
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtiYmd.Name = "dtiYmd"
        Me.dtiYmd.Size = New System.Drawing.Size(123, 21)
        Me.dtiYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiYmd.TabIndex = 7
        Me.dtiYmd.Value = New Date(2018, 11, 22, 17, 53, 23, 234)
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(526, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(31, 12)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "일자"
        '
        'cmbJinchal
        '
        Me.cmbJinchal.DisplayMember = "Text"
        Me.cmbJinchal.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbJinchal.FormattingEnabled = True
        Me.cmbJinchal.ItemHeight = 16
        Me.cmbJinchal.Location = New System.Drawing.Point(400, 5)
        Me.cmbJinchal.Name = "cmbJinchal"
        Me.cmbJinchal.Size = New System.Drawing.Size(110, 22)
        Me.cmbJinchal.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbJinchal.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.Location = New System.Drawing.Point(350, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 12)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "진료실"
        '
        'cmbDong
        '
        Me.cmbDong.DisplayMember = "Text"
        Me.cmbDong.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbDong.FormattingEnabled = True
        Me.cmbDong.ItemHeight = 16
        Me.cmbDong.Location = New System.Drawing.Point(223, 5)
        Me.cmbDong.Name = "cmbDong"
        Me.cmbDong.Size = New System.Drawing.Size(110, 22)
        Me.cmbDong.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbDong.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label2.Location = New System.Drawing.Point(186, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 12)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "병동"
        '
        'cmbSaup
        '
        Me.cmbSaup.DisplayMember = "Text"
        Me.cmbSaup.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSaup.FormattingEnabled = True
        Me.cmbSaup.ItemHeight = 16
        Me.cmbSaup.Location = New System.Drawing.Point(60, 5)
        Me.cmbSaup.Name = "cmbSaup"
        Me.cmbSaup.Size = New System.Drawing.Size(110, 22)
        Me.cmbSaup.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbSaup.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "사업자"
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = ""
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.HorizontalScrollBar.Name = ""
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.sprList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprList.Location = New System.Drawing.Point(0, 79)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(1264, 782)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprList.TabIndex = 10
        Me.sprList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.VerticalScrollBar.Name = ""
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(255, 255, 255)
        Me.sprList.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 12
        Me.sprList_Sheet1.RowCount = 1
        Me.sprList_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprList_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "병실"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "차트번호"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "수진자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "성/나이"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "코드"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "명칭"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "일투"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "D"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "총"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "용법"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "참고사항"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "오더일자"
        Me.sprList_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Label = "병실"
        Me.sprList_Sheet1.Columns.Get(0).Locked = True
        Me.sprList_Sheet1.Columns.Get(0).Tag = "병실"
        Me.sprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Label = "차트번호"
        Me.sprList_Sheet1.Columns.Get(1).Locked = True
        Me.sprList_Sheet1.Columns.Get(1).Tag = "차트번호"
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(2).Label = "수진자"
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).Tag = "수진자"
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Label = "성/나이"
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).Tag = "성/나이"
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(4).Label = "코드"
        Me.sprList_Sheet1.Columns.Get(4).Locked = True
        Me.sprList_Sheet1.Columns.Get(4).Tag = "코드"
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Width = 70.0!
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(5).Label = "명칭"
        Me.sprList_Sheet1.Columns.Get(5).Locked = True
        Me.sprList_Sheet1.Columns.Get(5).Tag = "명칭"
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(5).Width = 350.0!
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(6).Label = "일투"
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).Tag = "일투"
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).Width = 45.0!
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(7).Label = "D"
        Me.sprList_Sheet1.Columns.Get(7).Locked = True
        Me.sprList_Sheet1.Columns.Get(7).Tag = "D"
        Me.sprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(8).Label = "총"
        Me.sprList_Sheet1.Columns.Get(8).Locked = True
        Me.sprList_Sheet1.Columns.Get(8).Tag = "총"
        Me.sprList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(9).Label = "용법"
        Me.sprList_Sheet1.Columns.Get(9).Locked = True
        Me.sprList_Sheet1.Columns.Get(9).Tag = "용법"
        Me.sprList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).Width = 100.0!
        Me.sprList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(10).Label = "참고사항"
        Me.sprList_Sheet1.Columns.Get(10).Locked = True
        Me.sprList_Sheet1.Columns.Get(10).Tag = "참고사항"
        Me.sprList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(10).Width = 180.0!
        Me.sprList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(11).Label = "오더일자"
        Me.sprList_Sheet1.Columns.Get(11).Locked = True
        Me.sprList_Sheet1.Columns.Get(11).Tag = "오더일자"
        Me.sprList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(11).Width = 80.0!
        Me.sprList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.Locked = False
        Me.sprList_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprList_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Auto
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Bar
        '
        Me.Bar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.Bar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar.Location = New System.Drawing.Point(0, 842)
        Me.Bar.Name = "Bar"
        Me.Bar.Size = New System.Drawing.Size(1264, 19)
        Me.Bar.TabIndex = 11
        Me.Bar.TextVisible = True
        '
        'bBtn화면저장
        '
        Me.bBtn화면저장.GlobalItem = False
        Me.bBtn화면저장.Name = "bBtn화면저장"
        Me.bBtn화면저장.Text = "화면저장"
        '
        'bBtn화면초기화
        '
        Me.bBtn화면초기화.GlobalItem = False
        Me.bBtn화면초기화.Name = "bBtn화면초기화"
        Me.bBtn화면초기화.Text = "화면초기화"
        '
        'frmOrderDayList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(225, 235, 245)
        Me.ClientSize = New System.Drawing.Size(1264, 861)
        Me.Controls.Add(Me.Bar)
        Me.Controls.Add(Me.sprList)
        Me.Controls.Add(Me.pnlTop2)
        Me.Controls.Add(Me.pnlTop)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmOrderDayList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "일자별 환자 처방리스트"
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        Me.pnlHcode.ResumeLayout(False)
        Me.pnlHcode.PerformLayout()
        Me.pnlTop2.ResumeLayout(False)
        Me.pnlTop2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ButtonX1 As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnReSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents pnlTop2 As System.Windows.Forms.Panel
    Friend WithEvents dtiYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbJinchal As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbDong As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbSaup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents optSort2 As System.Windows.Forms.RadioButton
    Friend WithEvents optSort1 As System.Windows.Forms.RadioButton
    Friend WithEvents optSort0 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbOrderDay As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Bar As DevComponents.DotNetBar.Controls.ProgressBarX
    Friend WithEvents pnlHcode As Panel
    Friend WithEvents chkType9 As CheckBox
    Friend WithEvents chkType4 As CheckBox
    Friend WithEvents chkType8 As CheckBox
    Friend WithEvents chkType3 As CheckBox
    Friend WithEvents chkType7 As CheckBox
    Friend WithEvents chkType2 As CheckBox
    Friend WithEvents chkType6 As CheckBox
    Friend WithEvents chkType1 As CheckBox
    Friend WithEvents chkType5 As CheckBox
    Friend WithEvents chkType0 As CheckBox
    Friend WithEvents chkAll As CheckBox
    Friend WithEvents chkBigup As CheckBox
    Friend WithEvents bBtn세로출력 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bBtn화면저장 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents bBtn화면초기화 As DevComponents.DotNetBar.ButtonItem
#End Region

End Class
