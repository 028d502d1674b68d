<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchBase_New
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
        components = New System.ComponentModel.Container()
        Dim EnhancedFocusIndicatorRenderer1 As FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer = New FarPoint.Win.Spread.EnhancedFocusIndicatorRenderer()
        Dim EnhancedScrollBarRenderer1 As FarPoint.Win.Spread.EnhancedScrollBarRenderer = New FarPoint.Win.Spread.EnhancedScrollBarRenderer()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBatchBase_New))
        Me.PanelEx4 = New DevComponents.DotNetBar.PanelEx()
        Me.com_saup = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lab_saup = New DevComponents.DotNetBar.LabelX()
        Me.btn_mSave = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mSearch = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mExit = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mDelete = New DevComponents.DotNetBar.ButtonX()
        Me.btn_mCancel = New DevComponents.DotNetBar.ButtonX()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.sTabSeek = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel2 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.sprSeek = New FarPoint.Win.Spread.FpSpread()
        Me.sprSeek_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SuperTabItem2 = New DevComponents.DotNetBar.SuperTabItem()
        Me.stabPnl = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.SuperTabItem1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.PanelEx2 = New DevComponents.DotNetBar.PanelEx()
        Me.cmbIndex = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtYakMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.lblGubun = New DevComponents.DotNetBar.LabelX()
        Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.txtCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.PanelEx4.SuspendLayout()
        Me.PanelEx1.SuspendLayout()
        CType(Me.sTabSeek, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sTabSeek.SuspendLayout()
        Me.SuperTabControlPanel2.SuspendLayout()
        CType(Me.sprSeek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSeek_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEx2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelEx4
        '
        Me.PanelEx4.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx4.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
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
        Me.com_saup.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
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
        Me.btn_mSave.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btn_mSave.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSave.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mSave.Location = New System.Drawing.Point(639, 5)
        Me.btn_mSave.Name = "btn_mSave"
        Me.btn_mSave.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mSave.Size = New System.Drawing.Size(75, 45)
        Me.btn_mSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btn_mSave.Symbol = ChrW(&HF0C7)
        Me.btn_mSave.SymbolSize = 15.0!
        Me.btn_mSave.TabIndex = 48
        Me.btn_mSave.Text = "저장"
        '
        'btn_mSearch
        '
        Me.btn_mSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btn_mSearch.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mSearch.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mSearch.Location = New System.Drawing.Point(563, 5)
        Me.btn_mSearch.Name = "btn_mSearch"
        Me.btn_mSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mSearch.Size = New System.Drawing.Size(75, 45)
        Me.btn_mSearch.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btn_mSearch.Symbol = ChrW(&HF002)
        Me.btn_mSearch.SymbolSize = 15.0!
        Me.btn_mSearch.TabIndex = 48
        Me.btn_mSearch.Text = "조회"
        '
        'btn_mExit
        '
        Me.btn_mExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mExit.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btn_mExit.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mExit.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mExit.Location = New System.Drawing.Point(867, 5)
        Me.btn_mExit.Name = "btn_mExit"
        Me.btn_mExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mExit.Size = New System.Drawing.Size(75, 45)
        Me.btn_mExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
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
        Me.btn_mDelete.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btn_mDelete.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mDelete.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mDelete.Location = New System.Drawing.Point(791, 6)
        Me.btn_mDelete.Name = "btn_mDelete"
        Me.btn_mDelete.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mDelete.Size = New System.Drawing.Size(75, 45)
        Me.btn_mDelete.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btn_mDelete.Symbol = ChrW(&HF014)
        Me.btn_mDelete.SymbolSize = 15.0!
        Me.btn_mDelete.TabIndex = 49
        Me.btn_mDelete.Text = "삭제"
        '
        'btn_mCancel
        '
        Me.btn_mCancel.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btn_mCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_mCancel.ColorTable = DevComponents.DotNetBar.eButtonColor.Flat
        Me.btn_mCancel.Font = New System.Drawing.Font("돋움", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btn_mCancel.ImagePosition = DevComponents.DotNetBar.eImagePosition.Top
        Me.btn_mCancel.Location = New System.Drawing.Point(715, 6)
        Me.btn_mCancel.Name = "btn_mCancel"
        Me.btn_mCancel.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor(8)
        Me.btn_mCancel.Size = New System.Drawing.Size(75, 45)
        Me.btn_mCancel.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btn_mCancel.Symbol = ChrW(&HF01E)
        Me.btn_mCancel.SymbolSize = 15.0!
        Me.btn_mCancel.TabIndex = 49
        Me.btn_mCancel.Text = "취소"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx1.Controls.Add(Me.sTabSeek)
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
        'sTabSeek
        '
        '
        '
        '
        Me.sTabSeek.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.sTabSeek.ControlBox.MenuBox.Name = ""
        Me.sTabSeek.ControlBox.Name = ""
        Me.sTabSeek.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.sTabSeek.ControlBox.MenuBox, Me.sTabSeek.ControlBox.CloseBox})
        Me.sTabSeek.Controls.Add(Me.SuperTabControlPanel2)
        Me.sTabSeek.Controls.Add(Me.stabPnl)
        Me.sTabSeek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sTabSeek.Location = New System.Drawing.Point(0, 0)
        Me.sTabSeek.Name = "sTabSeek"
        Me.sTabSeek.ReorderTabsEnabled = True
        Me.sTabSeek.SelectedTabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sTabSeek.SelectedTabIndex = 0
        Me.sTabSeek.Size = New System.Drawing.Size(370, 576)
        Me.sTabSeek.TabFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sTabSeek.TabIndex = 0
        Me.sTabSeek.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabItem1, Me.SuperTabItem2})
        Me.sTabSeek.Text = "SuperTabControl1"
        '
        'SuperTabControlPanel2
        '
        Me.SuperTabControlPanel2.Controls.Add(Me.sprSeek)
        Me.SuperTabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.SuperTabControlPanel2.Name = "SuperTabControlPanel2"
        Me.SuperTabControlPanel2.Size = New System.Drawing.Size(370, 548)
        Me.SuperTabControlPanel2.TabIndex = 0
        Me.SuperTabControlPanel2.TabItem = Me.SuperTabItem2
        '
        'sprSeek
        '
        Me.sprSeek.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprSeek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprSeek.FocusRenderer = EnhancedFocusIndicatorRenderer1
        Me.sprSeek.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSeek.HorizontalScrollBar.Name = ""
        Me.sprSeek.HorizontalScrollBar.Renderer = EnhancedScrollBarRenderer1
        Me.sprSeek.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSeek.Location = New System.Drawing.Point(0, 0)
        Me.sprSeek.Name = "sprSeek"
        Me.sprSeek.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSeek_Sheet1})
        Me.sprSeek.Size = New System.Drawing.Size(370, 548)
        Me.sprSeek.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2007
        Me.sprSeek.TabIndex = 18
        '
        'sprSeek_Sheet1
        '
        Me.sprSeek_Sheet1.Reset()
        Me.sprSeek_Sheet1.SheetName = "Sheet1"
        Me.sprSeek_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        '
        '
        Me.sprSeek_Sheet1.ColumnCount = 6
        Me.sprSeek_Sheet1.RowCount = 50
        Me.sprSeek_Sheet1.ActiveSkin = FarPoint.Win.Spread.DefaultSkins.Default
        Me.sprSeek_Sheet1.ColumnFooter.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterEnhanced"
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.ColumnFooter.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.ColumnFooter.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.ColumnFooterSheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "C"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "코드"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "약수가명칭"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "구분"
        Me.sprSeek_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "구분1"
        Me.sprSeek_Sheet1.ColumnHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderEnhanced"
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.ColumnHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek_Sheet1.Columns.Get(0).Label = "C"
        Me.sprSeek_Sheet1.Columns.Get(0).Locked = False
        Me.sprSeek_Sheet1.Columns.Get(0).Tag = "c"
        Me.sprSeek_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek_Sheet1.Columns.Get(0).Width = 34.0!
        Me.sprSeek_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek_Sheet1.Columns.Get(1).Label = "코드"
        Me.sprSeek_Sheet1.Columns.Get(1).Locked = True
        Me.sprSeek_Sheet1.Columns.Get(1).Tag = "코드"
        Me.sprSeek_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek_Sheet1.Columns.Get(1).Width = 75.0!
        Me.sprSeek_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek_Sheet1.Columns.Get(2).Label = "명칭"
        Me.sprSeek_Sheet1.Columns.Get(2).Locked = True
        Me.sprSeek_Sheet1.Columns.Get(2).Tag = "명칭"
        Me.sprSeek_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek_Sheet1.Columns.Get(2).Width = 168.0!
        Me.sprSeek_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek_Sheet1.Columns.Get(3).Label = "약수가명칭"
        Me.sprSeek_Sheet1.Columns.Get(3).Locked = True
        Me.sprSeek_Sheet1.Columns.Get(3).Tag = "약수가명칭"
        Me.sprSeek_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek_Sheet1.Columns.Get(3).Width = 160.0!
        Me.sprSeek_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek_Sheet1.Columns.Get(4).Label = "구분"
        Me.sprSeek_Sheet1.Columns.Get(4).Locked = True
        Me.sprSeek_Sheet1.Columns.Get(4).Tag = "구분"
        Me.sprSeek_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek_Sheet1.Columns.Get(4).Width = 33.0!
        Me.sprSeek_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSeek_Sheet1.Columns.Get(5).Label = "구분1"
        Me.sprSeek_Sheet1.Columns.Get(5).Locked = True
        Me.sprSeek_Sheet1.Columns.Get(5).Tag = "구분1"
        Me.sprSeek_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.DefaultStyle.Locked = False
        Me.sprSeek_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarEnhanced"
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.FilterBar.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(247, Byte), Integer))
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSeek_Sheet1.FilterBarHeaderStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprSeek_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.RowMode
        Me.sprSeek_Sheet1.Protect = True
        Me.sprSeek_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSeek_Sheet1.RowHeader.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderEnhanced"
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.RowHeader.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.RowHeader.Visible = False
        Me.sprSeek_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprSeek_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprSeek_Sheet1.SheetCornerStyle.Locked = False
        Me.sprSeek_Sheet1.SheetCornerStyle.Parent = "CornerEnhanced"
        Me.sprSeek_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprSeek_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprSeek_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'SuperTabItem2
        '
        Me.SuperTabItem2.AttachedControl = Me.SuperTabControlPanel2
        Me.SuperTabItem2.GlobalItem = False
        Me.SuperTabItem2.Name = "SuperTabItem2"
        Me.SuperTabItem2.Text = "일괄묶음"
        '
        'stabPnl
        '
        Me.stabPnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stabPnl.Location = New System.Drawing.Point(0, 28)
        Me.stabPnl.Name = "stabPnl"
        Me.stabPnl.Size = New System.Drawing.Size(370, 548)
        Me.stabPnl.TabIndex = 1
        Me.stabPnl.TabItem = Me.SuperTabItem1
        '
        'SuperTabItem1
        '
        Me.SuperTabItem1.AttachedControl = Me.stabPnl
        Me.SuperTabItem1.GlobalItem = False
        Me.SuperTabItem1.Name = "SuperTabItem1"
        Me.SuperTabItem1.Text = "약수가"
        '
        'PanelEx2
        '
        Me.PanelEx2.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx2.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.PanelEx2.Controls.Add(Me.cmbIndex)
        Me.PanelEx2.Controls.Add(Me.txtYakMyung)
        Me.PanelEx2.Controls.Add(Me.lblGubun)
        Me.PanelEx2.Controls.Add(Me.txtMyung)
        Me.PanelEx2.Controls.Add(Me.LabelX2)
        Me.PanelEx2.Controls.Add(Me.txtCode)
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
        'cmbIndex
        '
        Me.cmbIndex.DisplayMember = "Text"
        Me.cmbIndex.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbIndex.FormattingEnabled = True
        Me.cmbIndex.ItemHeight = 15
        Me.cmbIndex.Location = New System.Drawing.Point(129, 96)
        Me.cmbIndex.Name = "cmbIndex"
        Me.cmbIndex.Size = New System.Drawing.Size(121, 21)
        Me.cmbIndex.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmbIndex.TabIndex = 65
        '
        'txtYakMyung
        '
        '
        '
        '
        Me.txtYakMyung.Border.Class = "TextBoxBorder"
        Me.txtYakMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYakMyung.Location = New System.Drawing.Point(129, 69)
        Me.txtYakMyung.Name = "txtYakMyung"
        Me.txtYakMyung.PreventEnterBeep = True
        Me.txtYakMyung.Size = New System.Drawing.Size(357, 21)
        Me.txtYakMyung.TabIndex = 64
        '
        'lblGubun
        '
        Me.lblGubun.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.lblGubun.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.lblGubun.FontBold = True
        Me.lblGubun.ForeColor = System.Drawing.Color.Black
        Me.lblGubun.Location = New System.Drawing.Point(46, 96)
        Me.lblGubun.Name = "lblGubun"
        Me.lblGubun.Size = New System.Drawing.Size(77, 18)
        Me.lblGubun.Symbol = ChrW(&HF0DA)
        Me.lblGubun.SymbolSize = 10.0!
        Me.lblGubun.TabIndex = 62
        Me.lblGubun.Text = "구분"
        '
        'txtMyung
        '
        '
        '
        '
        Me.txtMyung.Border.Class = "TextBoxBorder"
        Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMyung.Location = New System.Drawing.Point(129, 42)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.PreventEnterBeep = True
        Me.txtMyung.Size = New System.Drawing.Size(357, 21)
        Me.txtMyung.TabIndex = 64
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
        'txtCode
        '
        '
        '
        '
        Me.txtCode.Border.Class = "TextBoxBorder"
        Me.txtCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtCode.Location = New System.Drawing.Point(129, 15)
        Me.txtCode.Name = "txtCode"
        Me.txtCode.PreventEnterBeep = True
        Me.txtCode.Size = New System.Drawing.Size(121, 21)
        Me.txtCode.TabIndex = 64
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
        'frmBatchBase_New
        '
        Me.ClientSize = New System.Drawing.Size(947, 631)
        Me.Controls.Add(Me.PanelEx2)
        Me.Controls.Add(Me.PanelEx1)
        Me.Controls.Add(Me.PanelEx4)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(947, 631)
        Me.Name = "frmBatchBase_New"
        Me.Text = "처방일괄코드등록"
        Me.PanelEx4.ResumeLayout(False)
        Me.PanelEx4.PerformLayout()
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.sTabSeek, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sTabSeek.ResumeLayout(False)
        Me.SuperTabControlPanel2.ResumeLayout(False)
        CType(Me.sprSeek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSeek_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEx2.ResumeLayout(False)
        Me.PanelEx2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelEx4 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents sTabSeek As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents stabPnl As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem1 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents SuperTabControlPanel2 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents SuperTabItem2 As DevComponents.DotNetBar.SuperTabItem
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmbIndex As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtYakMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents lblGubun As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mDelete As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btn_mCancel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents com_saup As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lab_saup As DevComponents.DotNetBar.LabelX
    Friend WithEvents btn_mSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sprSeek As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSeek_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
