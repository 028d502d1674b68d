<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpecificUsersetting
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
        Dim FlatFocusIndicatorRenderer1 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer1 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer2 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatFocusIndicatorRenderer2 As FarPoint.Win.Spread.FlatFocusIndicatorRenderer = New FarPoint.Win.Spread.FlatFocusIndicatorRenderer()
        Dim FlatScrollBarRenderer3 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer4 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim FlatScrollBarRenderer5 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim FlatScrollBarRenderer6 As FarPoint.Win.Spread.FlatScrollBarRenderer = New FarPoint.Win.Spread.FlatScrollBarRenderer()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpecificUsersetting))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnSave = New DevComponents.DotNetBar.ButtonX()
        Me.optH = New System.Windows.Forms.RadioButton()
        Me.optY = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnAdd = New DevComponents.DotNetBar.ButtonX()
        Me.sprSetting = New FarPoint.Win.Spread.FpSpread()
        Me.sprSetting_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnUp = New DevComponents.DotNetBar.ButtonX()
        Me.btnDown = New DevComponents.DotNetBar.ButtonX()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSaveSebu = New DevComponents.DotNetBar.ButtonX()
        Me.sprSebu = New FarPoint.Win.Spread.FpSpread()
        Me.sprSebu_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnUpSebu = New DevComponents.DotNetBar.ButtonX()
        Me.btnDownSebu = New DevComponents.DotNetBar.ButtonX()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.chkWe = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.cmbGasan = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.txtSearch = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.cmbSearchGubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbMCode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.cmbHCode = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.lblSebu = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.sprSetting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSetting_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.sprSebu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSebu_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1037, 38)
        Me.Panel1.TabIndex = 5
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(957, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(75, 28)
        Me.btnExit.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnExit.Symbol = ChrW(&HF011)
        Me.btnExit.SymbolColor = System.Drawing.Color.Red
        Me.btnExit.SymbolSize = 15.0!
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "종료"
        '
        'btnSave
        '
        Me.btnSave.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSave.Location = New System.Drawing.Point(295, 3)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 21)
        Me.btnSave.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnSave.Symbol = ChrW(&HF0C7)
        Me.btnSave.SymbolSize = 10.0!
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "저장"
        '
        'optH
        '
        Me.optH.AutoSize = True
        Me.optH.Location = New System.Drawing.Point(59, 5)
        Me.optH.Name = "optH"
        Me.optH.Size = New System.Drawing.Size(47, 16)
        Me.optH.TabIndex = 5
        Me.optH.Text = "한방"
        Me.optH.UseVisualStyleBackColor = True
        '
        'optY
        '
        Me.optY.AutoSize = True
        Me.optY.Checked = True
        Me.optY.Location = New System.Drawing.Point(6, 5)
        Me.optY.Name = "optY"
        Me.optY.Size = New System.Drawing.Size(47, 16)
        Me.optY.TabIndex = 4
        Me.optY.TabStop = True
        Me.optY.Text = "양방"
        Me.optY.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.Controls.Add(Me.btnSave)
        Me.Panel4.Controls.Add(Me.btnAdd)
        Me.Panel4.Controls.Add(Me.optH)
        Me.Panel4.Controls.Add(Me.sprSetting)
        Me.Panel4.Controls.Add(Me.optY)
        Me.Panel4.Controls.Add(Me.btnUp)
        Me.Panel4.Controls.Add(Me.btnDown)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel4.Location = New System.Drawing.Point(0, 38)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(373, 508)
        Me.Panel4.TabIndex = 10
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAdd.Location = New System.Drawing.Point(145, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 21)
        Me.btnAdd.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnAdd.TabIndex = 13
        Me.btnAdd.Text = "라인추가"
        '
        'sprSetting
        '
        Me.sprSetting.AccessibleDescription = "sprSetting, Sheet1, Row 0, Column 0, "
        Me.sprSetting.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprSetting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSetting.EditModeReplace = True
        Me.sprSetting.FocusRenderer = FlatFocusIndicatorRenderer1
        FlatScrollBarRenderer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSetting.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSetting.HorizontalScrollBar.Name = ""
        Me.sprSetting.HorizontalScrollBar.Renderer = FlatScrollBarRenderer1
        Me.sprSetting.HorizontalScrollBar.TabIndex = 113
        Me.sprSetting.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSetting.Location = New System.Drawing.Point(0, 27)
        Me.sprSetting.Name = "sprSetting"
        Me.sprSetting.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSetting_Sheet1})
        Me.sprSetting.Size = New System.Drawing.Size(373, 481)
        Me.sprSetting.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprSetting.TabIndex = 12
        FlatScrollBarRenderer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSetting.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSetting.VerticalScrollBar.Name = ""
        Me.sprSetting.VerticalScrollBar.Renderer = FlatScrollBarRenderer2
        Me.sprSetting.VerticalScrollBar.TabIndex = 114
        '
        'sprSetting_Sheet1
        '
        Me.sprSetting_Sheet1.Reset()
        Me.sprSetting_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSetting_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSetting_Sheet1.ColumnCount = 3
        Me.sprSetting_Sheet1.RowCount = 1
        Me.sprSetting_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSetting_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSetting_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprSetting_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSetting_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSetting_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSetting_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprSetting_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSetting_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "명칭"
        Me.sprSetting_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "양한방"
        Me.sprSetting_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "usAuto"
        Me.sprSetting_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSetting_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSetting_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprSetting_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSetting_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprSetting_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSetting_Sheet1.Columns.Get(0).Label = "명칭"
        Me.sprSetting_Sheet1.Columns.Get(0).Locked = False
        Me.sprSetting_Sheet1.Columns.Get(0).Tag = "명칭"
        Me.sprSetting_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSetting_Sheet1.Columns.Get(0).Width = 259.0!
        Me.sprSetting_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprSetting_Sheet1.Columns.Get(1).Label = "양한방"
        Me.sprSetting_Sheet1.Columns.Get(1).Locked = True
        Me.sprSetting_Sheet1.Columns.Get(1).Tag = "양한방"
        Me.sprSetting_Sheet1.Columns.Get(2).Label = "usAuto"
        Me.sprSetting_Sheet1.Columns.Get(2).Locked = True
        Me.sprSetting_Sheet1.Columns.Get(2).Tag = "usAuto"
        Me.sprSetting_Sheet1.Columns.Get(2).Width = 52.0!
        Me.sprSetting_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSetting_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSetting_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprSetting_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSetting_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSetting_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSetting_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprSetting_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSetting_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprSetting_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSetting_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSetting_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSetting_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprSetting_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSetting_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSetting_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSetting_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprSetting_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSetting_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnUp
        '
        Me.btnUp.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnUp.Location = New System.Drawing.Point(222, 3)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(35, 21)
        Me.btnUp.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnUp.TabIndex = 1
        Me.btnUp.Text = "▲"
        '
        'btnDown
        '
        Me.btnDown.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDown.Location = New System.Drawing.Point(258, 3)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(35, 21)
        Me.btnDown.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnDown.TabIndex = 0
        Me.btnDown.Text = "▼"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.btnSaveSebu)
        Me.Panel5.Controls.Add(Me.btnUpSebu)
        Me.Panel5.Controls.Add(Me.btnDownSebu)
        Me.Panel5.Controls.Add(Me.lblSebu)
        Me.Panel5.Controls.Add(Me.Label1)
        Me.Panel5.Controls.Add(Me.sprSebu)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel5.Location = New System.Drawing.Point(373, 38)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(314, 508)
        Me.Panel5.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 12)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "세부코드"
        '
        'btnSaveSebu
        '
        Me.btnSaveSebu.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnSaveSebu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSebu.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnSaveSebu.Enabled = False
        Me.btnSaveSebu.Location = New System.Drawing.Point(236, 3)
        Me.btnSaveSebu.Name = "btnSaveSebu"
        Me.btnSaveSebu.Size = New System.Drawing.Size(75, 21)
        Me.btnSaveSebu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnSaveSebu.Symbol = ChrW(&HF0C7)
        Me.btnSaveSebu.SymbolSize = 10.0!
        Me.btnSaveSebu.TabIndex = 3
        Me.btnSaveSebu.Text = "저장"
        '
        'sprSebu
        '
        Me.sprSebu.AccessibleDescription = "FpSpread1, Sheet1, Row 0, Column 0, "
        Me.sprSebu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprSebu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSebu.EditModeReplace = True
        Me.sprSebu.FocusRenderer = FlatFocusIndicatorRenderer2
        FlatScrollBarRenderer3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSebu.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSebu.HorizontalScrollBar.Name = ""
        Me.sprSebu.HorizontalScrollBar.Renderer = FlatScrollBarRenderer3
        Me.sprSebu.HorizontalScrollBar.TabIndex = 113
        Me.sprSebu.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprSebu.Location = New System.Drawing.Point(0, 27)
        Me.sprSebu.Name = "sprSebu"
        Me.sprSebu.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSebu_Sheet1})
        Me.sprSebu.Size = New System.Drawing.Size(314, 481)
        Me.sprSebu.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprSebu.TabIndex = 12
        FlatScrollBarRenderer4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSebu.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprSebu.VerticalScrollBar.Name = ""
        Me.sprSebu.VerticalScrollBar.Renderer = FlatScrollBarRenderer4
        Me.sprSebu.VerticalScrollBar.TabIndex = 114
        '
        'sprSebu_Sheet1
        '
        Me.sprSebu_Sheet1.Reset()
        Me.sprSebu_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSebu_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSebu_Sheet1.ColumnCount = 3
        Me.sprSebu_Sheet1.RowCount = 1
        Me.sprSebu_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSebu_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSebu_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprSebu_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSebu_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSebu_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSebu_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprSebu_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSebu_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprSebu_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "명칭"
        Me.sprSebu_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "usAuto"
        Me.sprSebu_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSebu_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSebu_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprSebu_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSebu_Sheet1.Columns.Get(0).CellType = TextCellType3
        Me.sprSebu_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSebu_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprSebu_Sheet1.Columns.Get(0).Locked = True
        Me.sprSebu_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprSebu_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSebu_Sheet1.Columns.Get(1).CellType = TextCellType4
        Me.sprSebu_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprSebu_Sheet1.Columns.Get(1).Label = "명칭"
        Me.sprSebu_Sheet1.Columns.Get(1).Locked = True
        Me.sprSebu_Sheet1.Columns.Get(1).Tag = "명칭"
        Me.sprSebu_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprSebu_Sheet1.Columns.Get(1).Width = 200.0!
        Me.sprSebu_Sheet1.Columns.Get(2).Label = "usAuto"
        Me.sprSebu_Sheet1.Columns.Get(2).Locked = True
        Me.sprSebu_Sheet1.Columns.Get(2).Tag = "usAuto"
        Me.sprSebu_Sheet1.Columns.Get(2).Width = 52.0!
        Me.sprSebu_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSebu_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSebu_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprSebu_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSebu_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSebu_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSebu_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprSebu_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSebu_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprSebu_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprSebu_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSebu_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSebu_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprSebu_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSebu_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprSebu_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprSebu_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprSebu_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprSebu_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnUpSebu
        '
        Me.btnUpSebu.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnUpSebu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpSebu.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnUpSebu.Location = New System.Drawing.Point(163, 3)
        Me.btnUpSebu.Name = "btnUpSebu"
        Me.btnUpSebu.Size = New System.Drawing.Size(35, 21)
        Me.btnUpSebu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnUpSebu.TabIndex = 1
        Me.btnUpSebu.Text = "▲"
        Me.btnUpSebu.Visible = False
        '
        'btnDownSebu
        '
        Me.btnDownSebu.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnDownSebu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownSebu.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnDownSebu.Location = New System.Drawing.Point(199, 3)
        Me.btnDownSebu.Name = "btnDownSebu"
        Me.btnDownSebu.Size = New System.Drawing.Size(35, 21)
        Me.btnDownSebu.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.btnDownSebu.TabIndex = 0
        Me.btnDownSebu.Text = "▼"
        Me.btnDownSebu.Visible = False
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.sprList)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(687, 38)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(350, 508)
        Me.Panel2.TabIndex = 14
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "sprList, Sheet1, Row 0, Column 0, "
        Me.sprList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.FocusRenderer = FlatFocusIndicatorRenderer1
        FlatScrollBarRenderer5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.HorizontalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.HorizontalScrollBar.Name = ""
        Me.sprList.HorizontalScrollBar.Renderer = FlatScrollBarRenderer5
        Me.sprList.HorizontalScrollBar.TabIndex = 59
        Me.sprList.Location = New System.Drawing.Point(0, 50)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(350, 458)
        Me.sprList.Skin = FarPoint.Win.Spread.DefaultSpreadSkins.Office2016White
        Me.sprList.TabIndex = 1
        FlatScrollBarRenderer6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprList.VerticalScrollBar.Buttons = New FarPoint.Win.Spread.FpScrollBarButtonCollection("BackwardLineButton,ThumbTrack,ForwardLineButton")
        Me.sprList.VerticalScrollBar.Name = ""
        Me.sprList.VerticalScrollBar.Renderer = FlatScrollBarRenderer6
        Me.sprList.VerticalScrollBar.TabIndex = 60
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 21
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Parent = "ColumnFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Parent = "CornerFooterFlatOffice2016White"
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "코드"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "전산코드"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "명칭"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "항"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "목"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "단가"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "퇴장"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "예"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "급"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "가"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 10).Value = "적용일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 11).Value = "중지일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 12).Value = "분류"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 13).Value = "약구"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 14).Value = "원내"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 15).Value = "향"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 16).Value = "진료실"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 17).Value = "Etc1"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 18).Value = "Etc2"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 19).Value = "Etc3"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 20).Value = "Etc4"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Parent = "ColumnHeaderFlatOffice2016White"
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.Columns.Get(0).CellType = TextCellType5
        Me.sprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Label = "코드"
        Me.sprList_Sheet1.Columns.Get(0).Locked = True
        Me.sprList_Sheet1.Columns.Get(0).Tag = "코드"
        Me.sprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Width = 65.0!
        Me.sprList_Sheet1.Columns.Get(1).CellType = TextCellType6
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Label = "전산코드"
        Me.sprList_Sheet1.Columns.Get(1).Locked = True
        Me.sprList_Sheet1.Columns.Get(1).Tag = "전산코드"
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Width = 75.0!
        Me.sprList_Sheet1.Columns.Get(2).CellType = TextCellType7
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Label = "명칭"
        Me.sprList_Sheet1.Columns.Get(2).Locked = True
        Me.sprList_Sheet1.Columns.Get(2).Tag = "명칭"
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Width = 246.0!
        Me.sprList_Sheet1.Columns.Get(3).CellType = TextCellType8
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(3).Label = "항"
        Me.sprList_Sheet1.Columns.Get(3).Locked = True
        Me.sprList_Sheet1.Columns.Get(3).Tag = "항"
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(4).CellType = TextCellType9
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(4).Label = "목"
        Me.sprList_Sheet1.Columns.Get(4).Locked = True
        Me.sprList_Sheet1.Columns.Get(4).Tag = "목"
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(5).CellType = TextCellType10
        Me.sprList_Sheet1.Columns.Get(5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.Columns.Get(5).Label = "단가"
        Me.sprList_Sheet1.Columns.Get(5).Locked = True
        Me.sprList_Sheet1.Columns.Get(5).Tag = "단가"
        Me.sprList_Sheet1.Columns.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(6).CellType = TextCellType11
        Me.sprList_Sheet1.Columns.Get(6).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.Columns.Get(6).Label = "퇴장"
        Me.sprList_Sheet1.Columns.Get(6).Locked = True
        Me.sprList_Sheet1.Columns.Get(6).Tag = "퇴장"
        Me.sprList_Sheet1.Columns.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).CellType = TextCellType12
        Me.sprList_Sheet1.Columns.Get(7).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(7).Label = "예"
        Me.sprList_Sheet1.Columns.Get(7).Locked = True
        Me.sprList_Sheet1.Columns.Get(7).Tag = "예"
        Me.sprList_Sheet1.Columns.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(7).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(8).CellType = TextCellType13
        Me.sprList_Sheet1.Columns.Get(8).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(8).Label = "급"
        Me.sprList_Sheet1.Columns.Get(8).Locked = True
        Me.sprList_Sheet1.Columns.Get(8).Tag = "급"
        Me.sprList_Sheet1.Columns.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(8).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(9).CellType = TextCellType14
        Me.sprList_Sheet1.Columns.Get(9).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(9).Label = "가"
        Me.sprList_Sheet1.Columns.Get(9).Locked = True
        Me.sprList_Sheet1.Columns.Get(9).Tag = "가"
        Me.sprList_Sheet1.Columns.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(9).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(10).CellType = TextCellType15
        Me.sprList_Sheet1.Columns.Get(10).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(10).Label = "적용일자"
        Me.sprList_Sheet1.Columns.Get(10).Locked = True
        Me.sprList_Sheet1.Columns.Get(10).Tag = "적용일자"
        Me.sprList_Sheet1.Columns.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(11).CellType = TextCellType16
        Me.sprList_Sheet1.Columns.Get(11).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(11).Label = "중지일자"
        Me.sprList_Sheet1.Columns.Get(11).Locked = True
        Me.sprList_Sheet1.Columns.Get(11).Tag = "중지일자"
        Me.sprList_Sheet1.Columns.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(12).CellType = TextCellType17
        Me.sprList_Sheet1.Columns.Get(12).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(12).Label = "분류"
        Me.sprList_Sheet1.Columns.Get(12).Locked = True
        Me.sprList_Sheet1.Columns.Get(12).Tag = "분류"
        Me.sprList_Sheet1.Columns.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(12).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(13).CellType = TextCellType18
        Me.sprList_Sheet1.Columns.Get(13).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(13).Label = "약구"
        Me.sprList_Sheet1.Columns.Get(13).Locked = True
        Me.sprList_Sheet1.Columns.Get(13).Tag = "약구"
        Me.sprList_Sheet1.Columns.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(13).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(14).CellType = TextCellType19
        Me.sprList_Sheet1.Columns.Get(14).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(14).Label = "원내"
        Me.sprList_Sheet1.Columns.Get(14).Locked = True
        Me.sprList_Sheet1.Columns.Get(14).Tag = "원내"
        Me.sprList_Sheet1.Columns.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(14).Width = 40.0!
        Me.sprList_Sheet1.Columns.Get(15).CellType = TextCellType20
        Me.sprList_Sheet1.Columns.Get(15).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(15).Label = "향"
        Me.sprList_Sheet1.Columns.Get(15).Locked = True
        Me.sprList_Sheet1.Columns.Get(15).Tag = "향"
        Me.sprList_Sheet1.Columns.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(15).Width = 25.0!
        Me.sprList_Sheet1.Columns.Get(16).CellType = TextCellType21
        Me.sprList_Sheet1.Columns.Get(16).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprList_Sheet1.Columns.Get(16).Label = "진료실"
        Me.sprList_Sheet1.Columns.Get(16).Locked = True
        Me.sprList_Sheet1.Columns.Get(16).Tag = "진료실"
        Me.sprList_Sheet1.Columns.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(17).CellType = TextCellType22
        Me.sprList_Sheet1.Columns.Get(17).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(17).Label = "Etc1"
        Me.sprList_Sheet1.Columns.Get(17).Tag = "Etc1"
        Me.sprList_Sheet1.Columns.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(18).CellType = TextCellType23
        Me.sprList_Sheet1.Columns.Get(18).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(18).Label = "Etc2"
        Me.sprList_Sheet1.Columns.Get(18).Tag = "Etc2"
        Me.sprList_Sheet1.Columns.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(19).CellType = TextCellType24
        Me.sprList_Sheet1.Columns.Get(19).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(19).Label = "Etc3"
        Me.sprList_Sheet1.Columns.Get(19).Tag = "Etc3"
        Me.sprList_Sheet1.Columns.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(20).CellType = TextCellType25
        Me.sprList_Sheet1.Columns.Get(20).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(20).Label = "Etc4"
        Me.sprList_Sheet1.Columns.Get(20).Tag = "Etc4"
        Me.sprList_Sheet1.Columns.Get(20).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.FilterBar.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.FilterBar.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Parent = "FilterBarFlatOffice2016White"
        Me.sprList_Sheet1.FilterBar.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.FilterBarHeaderStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.FilterBarHeaderStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.FilterBarHeaderStyle.Parent = "FilterBarHeaderFlatOffice2016White"
        Me.sprList_Sheet1.FilterBarHeaderStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.RowHeader.DefaultStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderFlatOffice2016White"
        Me.sprList_Sheet1.RowHeader.DefaultStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.SheetCornerStyle.HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.SheetCornerStyle.NoteIndicatorColor = System.Drawing.Color.Red
        Me.sprList_Sheet1.SheetCornerStyle.Parent = "CornerHeaderFlatOffice2016White"
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.chkWe)
        Me.Panel3.Controls.Add(Me.cmbGasan)
        Me.Panel3.Controls.Add(Me.txtSearch)
        Me.Panel3.Controls.Add(Me.cmbSearchGubun)
        Me.Panel3.Controls.Add(Me.cmbMCode)
        Me.Panel3.Controls.Add(Me.cmbHCode)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(350, 50)
        Me.Panel3.TabIndex = 0
        '
        'chkWe
        '
        Me.chkWe.AutoSize = True
        '
        '
        '
        Me.chkWe.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkWe.Location = New System.Drawing.Point(293, 3)
        Me.chkWe.Name = "chkWe"
        Me.chkWe.Size = New System.Drawing.Size(51, 18)
        Me.chkWe.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.chkWe.TabIndex = 6
        Me.chkWe.Text = "원내"
        '
        'cmbGasan
        '
        Me.cmbGasan.DisplayMember = "Text"
        Me.cmbGasan.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGasan.FormattingEnabled = True
        Me.cmbGasan.ItemHeight = 15
        Me.cmbGasan.Location = New System.Drawing.Point(201, 3)
        Me.cmbGasan.Name = "cmbGasan"
        Me.cmbGasan.Size = New System.Drawing.Size(90, 21)
        Me.cmbGasan.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmbGasan.TabIndex = 5
        '
        'txtSearch
        '
        '
        '
        '
        Me.txtSearch.Border.Class = "TextBoxBorder"
        Me.txtSearch.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtSearch.Location = New System.Drawing.Point(102, 26)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.PreventEnterBeep = True
        Me.txtSearch.Size = New System.Drawing.Size(242, 21)
        Me.txtSearch.TabIndex = 4
        '
        'cmbSearchGubun
        '
        Me.cmbSearchGubun.DisplayMember = "Text"
        Me.cmbSearchGubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbSearchGubun.FormattingEnabled = True
        Me.cmbSearchGubun.ItemHeight = 15
        Me.cmbSearchGubun.Location = New System.Drawing.Point(5, 26)
        Me.cmbSearchGubun.Name = "cmbSearchGubun"
        Me.cmbSearchGubun.Size = New System.Drawing.Size(95, 21)
        Me.cmbSearchGubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmbSearchGubun.TabIndex = 3
        '
        'cmbMCode
        '
        Me.cmbMCode.DisplayMember = "Text"
        Me.cmbMCode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbMCode.FormattingEnabled = True
        Me.cmbMCode.ItemHeight = 15
        Me.cmbMCode.Location = New System.Drawing.Point(102, 3)
        Me.cmbMCode.Name = "cmbMCode"
        Me.cmbMCode.Size = New System.Drawing.Size(95, 21)
        Me.cmbMCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmbMCode.TabIndex = 1
        '
        'cmbHCode
        '
        Me.cmbHCode.DisplayMember = "Text"
        Me.cmbHCode.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbHCode.FormattingEnabled = True
        Me.cmbHCode.ItemHeight = 15
        Me.cmbHCode.Location = New System.Drawing.Point(5, 3)
        Me.cmbHCode.Name = "cmbHCode"
        Me.cmbHCode.Size = New System.Drawing.Size(95, 21)
        Me.cmbHCode.Style = DevComponents.DotNetBar.eDotNetBarStyle.Windows7
        Me.cmbHCode.TabIndex = 0
        '
        'lblSebu
        '
        Me.lblSebu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSebu.Font = New System.Drawing.Font("굴림", 9.0!)
        Me.lblSebu.ForeColor = System.Drawing.Color.Black
        Me.lblSebu.Location = New System.Drawing.Point(71, 8)
        Me.lblSebu.Name = "lblSebu"
        Me.lblSebu.Size = New System.Drawing.Size(163, 12)
        Me.lblSebu.TabIndex = 15
        Me.lblSebu.Text = "     "
        '
        'frmSpecificUsersetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1037, 546)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSpecificUsersetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "특정처방 사용자별 약수가코드 설정"
        Me.Panel1.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.sprSetting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSetting_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.sprSebu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSebu_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Panel
    Friend WithEvents optH As RadioButton
    Friend WithEvents optY As RadioButton
    Friend WithEvents btnSave As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel4 As Panel
    Friend WithEvents btnUp As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDown As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sprSetting As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSetting_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel5 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents btnSaveSebu As DevComponents.DotNetBar.ButtonX
    Friend WithEvents sprSebu As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSebu_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnUpSebu As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnDownSebu As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Panel2 As Panel
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Panel3 As Panel
    Friend WithEvents chkWe As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents cmbGasan As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents txtSearch As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents cmbSearchGubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbMCode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents cmbHCode As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents lblSebu As Label
End Class
