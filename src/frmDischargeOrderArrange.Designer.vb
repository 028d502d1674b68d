<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDischargeOrderArrange
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDischargeOrderArrange))
        Dim CellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CellType3 As FarPoint.Win.Spread.CellType.CheckBoxCellType = New FarPoint.Win.Spread.CellType.CheckBoxCellType()
        Me.pnlTop = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.btnExit = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.pnlSelect = New DevExpress.XtraEditors.PanelControl()
        Me.btnSeek = New DevExpress.XtraEditors.SimpleButton()
        Me.dtpEymd = New System.Windows.Forms.DateTimePicker()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.dtpSymd = New System.Windows.Forms.DateTimePicker()
        Me.시작일자 = New DevExpress.XtraEditors.LabelControl()
        Me.pnlBottom = New DevExpress.XtraEditors.PanelControl()
        Me.pbarStatus = New DevExpress.XtraEditors.ProgressBarControl()
        Me.pnlCenter = New DevExpress.XtraEditors.PanelControl()
        Me.sprList = New FarPoint.Win.Spread.FpSpread()
        Me.sprList_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTop.SuspendLayout()
        CType(Me.pnlSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSelect.SuspendLayout()
        CType(Me.pnlBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBottom.SuspendLayout()
        CType(Me.pbarStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCenter.SuspendLayout()
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlTop
        '
        Me.pnlTop.Controls.Add(Me.LabelControl2)
        Me.pnlTop.Controls.Add(Me.btnExit)
        Me.pnlTop.Controls.Add(Me.btnOk)
        Me.pnlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlTop.Location = New System.Drawing.Point(0, 0)
        Me.pnlTop.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.pnlTop.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlTop.Name = "pnlTop"
        Me.pnlTop.Size = New System.Drawing.Size(721, 45)
        Me.pnlTop.TabIndex = 0
        '
        'LabelControl2
        '
        Me.LabelControl2.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelControl2.ImageOptions.Image = CType(resources.GetObject("LabelControl2.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl2.Location = New System.Drawing.Point(32, 14)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(188, 16)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "      정리할 데이터를 선택하세요.!!"
        '
        'btnExit
        '
        Me.btnExit.ImageOptions.Image = CType(resources.GetObject("btnExit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExit.Location = New System.Drawing.Point(659, 9)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(57, 25)
        Me.btnExit.TabIndex = 8
        Me.btnExit.Text = "종료"
        '
        'btnOk
        '
        Me.btnOk.ImageOptions.Image = CType(resources.GetObject("btnOk.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOk.Location = New System.Drawing.Point(588, 9)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(68, 25)
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "정리"
        '
        'pnlSelect
        '
        Me.pnlSelect.Controls.Add(Me.btnSeek)
        Me.pnlSelect.Controls.Add(Me.dtpEymd)
        Me.pnlSelect.Controls.Add(Me.LabelControl1)
        Me.pnlSelect.Controls.Add(Me.dtpSymd)
        Me.pnlSelect.Controls.Add(Me.시작일자)
        Me.pnlSelect.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSelect.Location = New System.Drawing.Point(0, 45)
        Me.pnlSelect.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.pnlSelect.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlSelect.Name = "pnlSelect"
        Me.pnlSelect.Size = New System.Drawing.Size(721, 45)
        Me.pnlSelect.TabIndex = 1
        Me.pnlSelect.Visible = False
        '
        'btnSeek
        '
        Me.btnSeek.ImageOptions.Image = CType(resources.GetObject("btnSeek.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSeek.Location = New System.Drawing.Point(497, 12)
        Me.btnSeek.Name = "btnSeek"
        Me.btnSeek.Size = New System.Drawing.Size(61, 20)
        Me.btnSeek.TabIndex = 9
        Me.btnSeek.Text = "조회"
        '
        'dtpEymd
        '
        Me.dtpEymd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpEymd.Location = New System.Drawing.Point(392, 12)
        Me.dtpEymd.Name = "dtpEymd"
        Me.dtpEymd.Size = New System.Drawing.Size(99, 22)
        Me.dtpEymd.TabIndex = 8
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(337, 16)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(48, 14)
        Me.LabelControl1.TabIndex = 7
        Me.LabelControl1.Text = "종료일자"
        '
        'dtpSymd
        '
        Me.dtpSymd.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSymd.Location = New System.Drawing.Point(218, 11)
        Me.dtpSymd.Name = "dtpSymd"
        Me.dtpSymd.Size = New System.Drawing.Size(99, 22)
        Me.dtpSymd.TabIndex = 6
        '
        '시작일자
        '
        Me.시작일자.Location = New System.Drawing.Point(163, 15)
        Me.시작일자.Name = "시작일자"
        Me.시작일자.Size = New System.Drawing.Size(48, 14)
        Me.시작일자.TabIndex = 5
        Me.시작일자.Text = "시작일자"
        '
        'pnlBottom
        '
        Me.pnlBottom.Controls.Add(Me.pbarStatus)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlBottom.Location = New System.Drawing.Point(0, 505)
        Me.pnlBottom.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.pnlBottom.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Size = New System.Drawing.Size(721, 22)
        Me.pnlBottom.TabIndex = 2
        '
        'pbarStatus
        '
        Me.pbarStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pbarStatus.Location = New System.Drawing.Point(2, 2)
        Me.pbarStatus.Name = "pbarStatus"
        Me.pbarStatus.Size = New System.Drawing.Size(717, 18)
        Me.pbarStatus.TabIndex = 0
        '
        'pnlCenter
        '
        Me.pnlCenter.Controls.Add(Me.sprList)
        Me.pnlCenter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCenter.Location = New System.Drawing.Point(0, 90)
        Me.pnlCenter.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.pnlCenter.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlCenter.Name = "pnlCenter"
        Me.pnlCenter.Size = New System.Drawing.Size(721, 415)
        Me.pnlCenter.TabIndex = 3
        '
        'sprList
        '
        Me.sprList.AccessibleDescription = "sprList, Sheet1, Row 0, Column 0"
        Me.sprList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sprList.Font = New System.Drawing.Font("굴림", 9.75!)
        Me.sprList.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprList.Location = New System.Drawing.Point(2, 2)
        Me.sprList.Name = "sprList"
        Me.sprList.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprList_Sheet1})
        Me.sprList.Size = New System.Drawing.Size(717, 411)
        Me.sprList.TabIndex = 0
        '
        'sprList_Sheet1
        '
        Me.sprList_Sheet1.Reset()
        Me.sprList_Sheet1.SheetName = "Sheet1"
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprList_Sheet1.ColumnCount = 5
        Me.sprList_Sheet1.RowCount = 10
        Me.sprList_Sheet1.Cells.Get(0, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(0, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(0, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(0, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(0, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(0, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(0, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(0, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(0, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(1, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(1, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(1, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(1, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(1, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(1, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(1, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(1, 2).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(1, 2).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(1, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(1, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(1, 2).Locked = False
        Me.sprList_Sheet1.Cells.Get(1, 2).Value = ""
        Me.sprList_Sheet1.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(1, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(1, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(1, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(1, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(1, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(1, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(1, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(2, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(2, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(2, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(2, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(2, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(2, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(2, 2).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(2, 2).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(2, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(2, 2).Locked = False
        Me.sprList_Sheet1.Cells.Get(2, 2).Value = ""
        Me.sprList_Sheet1.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(2, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(2, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(2, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(2, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(2, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(2, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(2, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(2, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(3, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(3, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(3, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(3, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(3, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(3, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(3, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(3, 2).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(3, 2).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(3, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(3, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(3, 2).Locked = False
        Me.sprList_Sheet1.Cells.Get(3, 2).Value = ""
        Me.sprList_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(3, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(3, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(3, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(3, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(3, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(3, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(3, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(4, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(4, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(4, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(4, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(4, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(4, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(4, 2).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(4, 2).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(4, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(4, 2).Locked = False
        Me.sprList_Sheet1.Cells.Get(4, 2).Value = ""
        Me.sprList_Sheet1.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(4, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(4, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(4, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(4, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(4, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(4, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(4, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(5, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(5, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(5, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(5, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(5, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(5, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(5, 2).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(5, 2).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(5, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(5, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(5, 2).Locked = False
        Me.sprList_Sheet1.Cells.Get(5, 2).Value = ""
        Me.sprList_Sheet1.Cells.Get(5, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(5, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(5, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(5, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(5, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(5, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(5, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(5, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(5, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(6, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(6, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(6, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(6, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(6, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(6, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(6, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(6, 2).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(6, 2).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(6, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(6, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(6, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(6, 2).Locked = False
        Me.sprList_Sheet1.Cells.Get(6, 2).Value = ""
        Me.sprList_Sheet1.Cells.Get(6, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(6, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(6, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(6, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(6, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(6, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(6, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(6, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(6, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(7, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(7, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(7, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(7, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(7, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(7, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(7, 2).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(7, 2).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(7, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(7, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(7, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(7, 2).Locked = False
        Me.sprList_Sheet1.Cells.Get(7, 2).Value = ""
        Me.sprList_Sheet1.Cells.Get(7, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(7, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(7, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(7, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(7, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(7, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(7, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(7, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(7, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(8, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(8, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(8, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(8, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(8, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(8, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(8, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(8, 2).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(8, 2).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(8, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(8, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(8, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(8, 2).Locked = False
        Me.sprList_Sheet1.Cells.Get(8, 2).Value = ""
        Me.sprList_Sheet1.Cells.Get(8, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(8, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(8, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(8, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(8, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(8, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(8, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(8, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(8, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(9, 1).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(9, 1).CellType = CellType1
        Me.sprList_Sheet1.Cells.Get(9, 1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(9, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(9, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Cells.Get(9, 1).Locked = False
        Me.sprList_Sheet1.Cells.Get(9, 1).Value = ""
        Me.sprList_Sheet1.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(9, 2).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(9, 2).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(9, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(9, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(9, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(9, 2).Locked = False
        Me.sprList_Sheet1.Cells.Get(9, 2).Value = ""
        Me.sprList_Sheet1.Cells.Get(9, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(9, 3).Border = Nothing
        Me.sprList_Sheet1.Cells.Get(9, 3).CellType = CellType2
        Me.sprList_Sheet1.Cells.Get(9, 3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Cells.Get(9, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Cells.Get(9, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Cells.Get(9, 3).Locked = False
        Me.sprList_Sheet1.Cells.Get(9, 3).Value = ""
        Me.sprList_Sheet1.Cells.Get(9, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnFooter.Columns.Default.Width = 72.0!
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooter.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).Font = New System.Drawing.Font("굴림", 9.75!)
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).Locked = False
        Me.sprList_Sheet1.ColumnFooter.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnFooterSheetCornerStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Border = Nothing
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "선택"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Border = Nothing
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("굴림", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "데이터종류"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Border = Nothing
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "시작일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Border = Nothing
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("굴림", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "종료일자"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Border = Nothing
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("굴림", 9.0!)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "비고"
        Me.sprList_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.ColumnHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).Font = New System.Drawing.Font("굴림", 9.75!)
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).Locked = False
        Me.sprList_Sheet1.ColumnHeader.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Default.Width = 72.0!
        Me.sprList_Sheet1.Columns.Get(0).CellType = CellType3
        Me.sprList_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Columns.Get(0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Label = "선택"
        Me.sprList_Sheet1.Columns.Get(0).Locked = False
        Me.sprList_Sheet1.Columns.Get(0).Tag = "선택"
        Me.sprList_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(0).Width = 33.0!
        Me.sprList_Sheet1.Columns.Get(1).CellType = CellType1
        Me.sprList_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Columns.Get(1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Left
        Me.sprList_Sheet1.Columns.Get(1).Label = "데이터종류"
        Me.sprList_Sheet1.Columns.Get(1).Locked = False
        Me.sprList_Sheet1.Columns.Get(1).Tag = "데이터종류"
        Me.sprList_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(1).Width = 173.0!
        Me.sprList_Sheet1.Columns.Get(2).CellType = CellType2
        Me.sprList_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Columns.Get(2).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Label = "시작일자"
        Me.sprList_Sheet1.Columns.Get(2).Locked = False
        Me.sprList_Sheet1.Columns.Get(2).Tag = "시작일자"
        Me.sprList_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(2).Width = 91.0!
        Me.sprList_Sheet1.Columns.Get(3).CellType = CellType2
        Me.sprList_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Columns.Get(3).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Label = "종료일자"
        Me.sprList_Sheet1.Columns.Get(3).Locked = False
        Me.sprList_Sheet1.Columns.Get(3).Tag = "종료일자"
        Me.sprList_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(3).Width = 91.0!
        Me.sprList_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.sprList_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.General
        Me.sprList_Sheet1.Columns.Get(4).Label = "비고"
        Me.sprList_Sheet1.Columns.Get(4).Locked = False
        Me.sprList_Sheet1.Columns.Get(4).Tag = "비고"
        Me.sprList_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.Columns.Get(4).Width = 336.0!
        Me.sprList_Sheet1.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBar.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBar.DefaultStyle.Locked = False
        Me.sprList_Sheet1.FilterBarHeaderStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.FilterBarHeaderStyle.Locked = False
        Me.sprList_Sheet1.GrayAreaBackColor = System.Drawing.Color.White
        Me.sprList_Sheet1.LockFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.NullFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.RowHeader.Columns.Default.Resizable = False
        Me.sprList_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.RowHeader.DefaultStyle.Locked = False
        Me.sprList_Sheet1.Rows.Default.Height = 19.0!
        Me.sprList_Sheet1.SelectionFont = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.sprList_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.ForeColor = System.Drawing.Color.Empty
        Me.sprList_Sheet1.SheetCornerStyle.Locked = False
        Me.sprList_Sheet1.SheetCornerStyle.VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprList_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'frmDischargeOrderArrange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(721, 527)
        Me.Controls.Add(Me.pnlCenter)
        Me.Controls.Add(Me.pnlBottom)
        Me.Controls.Add(Me.pnlSelect)
        Me.Controls.Add(Me.pnlTop)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDischargeOrderArrange"
        Me.Text = "퇴원환자 데이터 정리"
        CType(Me.pnlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTop.ResumeLayout(False)
        Me.pnlTop.PerformLayout()
        CType(Me.pnlSelect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSelect.ResumeLayout(False)
        Me.pnlSelect.PerformLayout()
        CType(Me.pnlBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBottom.ResumeLayout(False)
        CType(Me.pbarStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCenter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCenter.ResumeLayout(False)
        CType(Me.sprList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprList_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlSelect As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlBottom As DevExpress.XtraEditors.PanelControl
    Friend WithEvents pnlCenter As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnExit As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnSeek As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dtpEymd As DateTimePicker
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents dtpSymd As DateTimePicker
    Friend WithEvents 시작일자 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pbarStatus As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents sprList As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprList_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
