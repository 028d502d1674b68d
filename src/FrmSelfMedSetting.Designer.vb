<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelfMedSetting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelfMedSetting))
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.btnExit = New DevComponents.DotNetBar.ButtonX()
        Me.btnAdd = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtycode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.txtMyung = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.diIlto = New DevComponents.Editors.DoubleInput()
        Me.iiHaesu = New DevComponents.Editors.IntegerInput()
        Me.iiChongto = New DevComponents.Editors.IntegerInput()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.txtYongbup = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.btnYongbupSearch = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.dtiYmd = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.txtysCode = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.cmbYakgubun = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.chkInsulin = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.PanelEx1.SuspendLayout()
        CType(Me.diIlto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iiHaesu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.iiChongto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Controls.Add(Me.btnExit)
        Me.PanelEx1.Controls.Add(Me.btnAdd)
        Me.PanelEx1.DisabledBackColor = System.Drawing.Color.Empty
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(508, 37)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 0
        '
        'btnExit
        '
        Me.btnExit.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnExit.Location = New System.Drawing.Point(448, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnExit.Size = New System.Drawing.Size(57, 31)
        Me.btnExit.TabIndex = 5
        Me.btnExit.Text = "종료"
        '
        'btnAdd
        '
        Me.btnAdd.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnAdd.Location = New System.Drawing.Point(389, 3)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnAdd.Size = New System.Drawing.Size(57, 31)
        Me.btnAdd.TabIndex = 4
        Me.btnAdd.Text = "등록"
        '
        'LabelX1
        '
        Me.LabelX1.AutoSize = True
        '
        '
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(45, 45)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(56, 18)
        Me.LabelX1.TabIndex = 6
        Me.LabelX1.Text = "전산코드"
        '
        'txtycode
        '
        '
        '
        '
        Me.txtycode.Border.Class = "TextBoxBorder"
        Me.txtycode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtycode.Location = New System.Drawing.Point(107, 43)
        Me.txtycode.Name = "txtycode"
        Me.txtycode.PreventEnterBeep = True
        Me.txtycode.ReadOnly = True
        Me.txtycode.Size = New System.Drawing.Size(89, 21)
        Me.txtycode.TabIndex = 7
        Me.txtycode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMyung
        '
        '
        '
        '
        Me.txtMyung.Border.Class = "TextBoxBorder"
        Me.txtMyung.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtMyung.Location = New System.Drawing.Point(202, 43)
        Me.txtMyung.Name = "txtMyung"
        Me.txtMyung.PreventEnterBeep = True
        Me.txtMyung.Size = New System.Drawing.Size(297, 21)
        Me.txtMyung.TabIndex = 9
        '
        'LabelX3
        '
        Me.LabelX3.AutoSize = True
        '
        '
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(70, 126)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(31, 18)
        Me.LabelX3.TabIndex = 7
        Me.LabelX3.Text = "일투"
        '
        'LabelX4
        '
        Me.LabelX4.AutoSize = True
        '
        '
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(70, 153)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(31, 18)
        Me.LabelX4.TabIndex = 9
        Me.LabelX4.Text = "횟수"
        '
        'diIlto
        '
        '
        '
        '
        Me.diIlto.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.diIlto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.diIlto.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.diIlto.Increment = 1.0R
        Me.diIlto.Location = New System.Drawing.Point(107, 124)
        Me.diIlto.MaxValue = 9.0R
        Me.diIlto.MinValue = 0.0R
        Me.diIlto.Name = "diIlto"
        Me.diIlto.ShowUpDown = True
        Me.diIlto.Size = New System.Drawing.Size(77, 21)
        Me.diIlto.TabIndex = 10
        Me.diIlto.Value = 1.0R
        '
        'iiHaesu
        '
        '
        '
        '
        Me.iiHaesu.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iiHaesu.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.iiHaesu.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iiHaesu.Location = New System.Drawing.Point(107, 151)
        Me.iiHaesu.MaxValue = 30
        Me.iiHaesu.MinValue = 0
        Me.iiHaesu.Name = "iiHaesu"
        Me.iiHaesu.ShowUpDown = True
        Me.iiHaesu.Size = New System.Drawing.Size(52, 21)
        Me.iiHaesu.TabIndex = 11
        Me.iiHaesu.Value = 1
        '
        'iiChongto
        '
        '
        '
        '
        Me.iiChongto.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.iiChongto.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        '
        '
        '
        Me.iiChongto.ButtonFreeText.Shortcut = DevComponents.DotNetBar.eShortcut.F2
        Me.iiChongto.Location = New System.Drawing.Point(107, 178)
        Me.iiChongto.MaxValue = 300
        Me.iiChongto.MinValue = 0
        Me.iiChongto.Name = "iiChongto"
        Me.iiChongto.ShowUpDown = True
        Me.iiChongto.Size = New System.Drawing.Size(52, 21)
        Me.iiChongto.TabIndex = 13
        Me.iiChongto.Value = 1
        '
        'LabelX5
        '
        Me.LabelX5.AutoSize = True
        '
        '
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(70, 180)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(31, 18)
        Me.LabelX5.TabIndex = 12
        Me.LabelX5.Text = "총투"
        '
        'txtYongbup
        '
        '
        '
        '
        Me.txtYongbup.Border.Class = "TextBoxBorder"
        Me.txtYongbup.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtYongbup.Location = New System.Drawing.Point(107, 205)
        Me.txtYongbup.Name = "txtYongbup"
        Me.txtYongbup.PreventEnterBeep = True
        Me.txtYongbup.Size = New System.Drawing.Size(77, 21)
        Me.txtYongbup.TabIndex = 14
        '
        'btnYongbupSearch
        '
        Me.btnYongbupSearch.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnYongbupSearch.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.btnYongbupSearch.Location = New System.Drawing.Point(190, 205)
        Me.btnYongbupSearch.Name = "btnYongbupSearch"
        Me.btnYongbupSearch.Shape = New DevComponents.DotNetBar.RoundRectangleShapeDescriptor()
        Me.btnYongbupSearch.Size = New System.Drawing.Size(54, 21)
        Me.btnYongbupSearch.TabIndex = 15
        Me.btnYongbupSearch.Text = "조회"
        '
        'LabelX6
        '
        Me.LabelX6.AutoSize = True
        '
        '
        '
        Me.LabelX6.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX6.Location = New System.Drawing.Point(70, 207)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(31, 18)
        Me.LabelX6.TabIndex = 16
        Me.LabelX6.Text = "용법"
        '
        'LabelX7
        '
        Me.LabelX7.AutoSize = True
        '
        '
        '
        Me.LabelX7.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX7.Location = New System.Drawing.Point(57, 99)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(44, 18)
        Me.LabelX7.TabIndex = 17
        Me.LabelX7.Text = "적용일"
        '
        'dtiYmd
        '
        '
        '
        '
        Me.dtiYmd.AllowEmptyState = False
        Me.dtiYmd.BackgroundStyle.Class = "DateTimeInputBackground"
        Me.dtiYmd.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.ButtonDropDown.Shortcut = DevComponents.DotNetBar.eShortcut.AltDown
        Me.dtiYmd.ButtonDropDown.Visible = True
        Me.dtiYmd.InputHorizontalAlignment = DevComponents.Editors.eHorizontalAlignment.Left
        Me.dtiYmd.IsPopupCalendarOpen = False
        Me.dtiYmd.Location = New System.Drawing.Point(107, 97)
        '
        '
        '
        Me.dtiYmd.MonthCalendar.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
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
        Me.dtiYmd.MonthCalendar.CommandsBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.DisplayMonth = New Date(2019, 5, 1, 0, 0, 0, 0)
        '
        '
        '
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorGradientAngle = 90
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.dtiYmd.MonthCalendar.NavigationBackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.dtiYmd.MonthCalendar.TodayButtonVisible = True
        Me.dtiYmd.Name = "dtiYmd"
        Me.dtiYmd.Size = New System.Drawing.Size(137, 21)
        Me.dtiYmd.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.dtiYmd.TabIndex = 18
        '
        'LabelX8
        '
        Me.LabelX8.AutoSize = True
        '
        '
        '
        Me.LabelX8.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX8.Location = New System.Drawing.Point(33, 72)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(68, 18)
        Me.LabelX8.TabIndex = 19
        Me.LabelX8.Text = "약수가코드"
        '
        'txtysCode
        '
        '
        '
        '
        Me.txtysCode.Border.Class = "TextBoxBorder"
        Me.txtysCode.Border.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.txtysCode.Location = New System.Drawing.Point(107, 70)
        Me.txtysCode.Name = "txtysCode"
        Me.txtysCode.PreventEnterBeep = True
        Me.txtysCode.ReadOnly = True
        Me.txtysCode.Size = New System.Drawing.Size(89, 21)
        Me.txtysCode.TabIndex = 20
        Me.txtysCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LabelX2
        '
        Me.LabelX2.AutoSize = True
        '
        '
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(45, 234)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(56, 18)
        Me.LabelX2.TabIndex = 21
        Me.LabelX2.Text = "약품구분"
        '
        'cmbYakgubun
        '
        Me.cmbYakgubun.DisplayMember = "Text"
        Me.cmbYakgubun.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbYakgubun.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYakgubun.FormattingEnabled = True
        Me.cmbYakgubun.ItemHeight = 16
        Me.cmbYakgubun.Location = New System.Drawing.Point(107, 232)
        Me.cmbYakgubun.Name = "cmbYakgubun"
        Me.cmbYakgubun.Size = New System.Drawing.Size(137, 22)
        Me.cmbYakgubun.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.cmbYakgubun.TabIndex = 22
        '
        'chkInsulin
        '
        Me.chkInsulin.AutoSize = True
        '
        '
        '
        Me.chkInsulin.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.chkInsulin.Location = New System.Drawing.Point(202, 72)
        Me.chkInsulin.Name = "chkInsulin"
        Me.chkInsulin.Size = New System.Drawing.Size(64, 18)
        Me.chkInsulin.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.chkInsulin.TabIndex = 26
        Me.chkInsulin.Text = "인슐린"
        Me.chkInsulin.TextColor = System.Drawing.Color.Blue
        '
        'frmSelfMedSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(508, 263)
        Me.Controls.Add(Me.chkInsulin)
        Me.Controls.Add(Me.cmbYakgubun)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.txtysCode)
        Me.Controls.Add(Me.txtMyung)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.dtiYmd)
        Me.Controls.Add(Me.txtycode)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.btnYongbupSearch)
        Me.Controls.Add(Me.txtYongbup)
        Me.Controls.Add(Me.iiChongto)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.iiHaesu)
        Me.Controls.Add(Me.diIlto)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.PanelEx1)
        Me.DoubleBuffered = True
        Me.EnableGlass = False
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSelfMedSetting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "지참약 약수가코드 생성"
        Me.PanelEx1.ResumeLayout(False)
        CType(Me.diIlto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iiHaesu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.iiChongto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtiYmd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents btnExit As DevComponents.DotNetBar.ButtonX
    Friend WithEvents btnAdd As DevComponents.DotNetBar.ButtonX
    Friend WithEvents txtMyung As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtycode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents txtYongbup As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents diIlto As DevComponents.Editors.DoubleInput
    Friend WithEvents iiHaesu As DevComponents.Editors.IntegerInput
    Friend WithEvents iiChongto As DevComponents.Editors.IntegerInput
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents btnYongbupSearch As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents dtiYmd As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtysCode As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbYakgubun As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents chkInsulin As DevComponents.DotNetBar.Controls.CheckBoxX
End Class
