' Sets up a batch-apply form: the constructor fills its date pickers, combos and grid before the
' user acts, and the search button hands off to ListLoad. The Gubun property reads the value of
' the chosen batch type from cmbGubun, and ComboSet_SubItems uses it to decide whether cmbSub gets
' sub-items. ComboSet_DpCode rebuilds the department combo from the dp table, optionally filtered
' by a name fragment. Hanbang is passed through to the business and doctor combo loaders.
Imports pelnodexCalculateStructure.Calculate
Imports pelnodexCalculateStructure.Charge
Imports pelnodexControls
Imports pelnodexModCommon.CsText
Imports pelnodexModCommon.modCommon
Imports pelnodexModComRecord.modRecord
Imports pelnodexModComSpread.modSpread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports GrapeCity.Spreadsheet.Data
Imports System.ComponentModel

Partial Public Class frmJrBatch
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Returns the value half of the selected item, for example "진료구분" rather than its display
    ''' text.
    ''' </summary>
    Private ReadOnly Property Gubun As String
        Get
            Return pelnodexModCommon.csCombo.SelectedValue(Me.cmbGubun)
        End Get
    End Property

    Public Sub New(Hanbang As Boolean, Chart As String, defaultWeibgu As String)
        InitializeComponent()
        Me.Hanbang = Hanbang

        '오늘을 기본값으로 
        Me.dtiSymd.Value = DateTime.Now
        Me.dtiEymd.Value = DateTime.Now
        ' Any value other than "2" leaves the designer's default option selected.
        If defaultWeibgu = "2" Then Me.optWe.Checked = True

        ' The yyyyMMdd string of today is used as the reference date for the business and doctor
        ' lists.
        Dim pDate = Format(DateTime.Now, "yyyyMMdd")
        Call pelnodexModCommon.modCommon.ComboSet_Saup(cmbSaup, pDate, False, False, Hanbang)
        If Me.cmbSaup.Items.Count > 0 Then Me.cmbSaup.SelectedIndex = 0


        Call pelnodexModCommon.csCombo.ItemsAdd(Me.cmbGubun, "위탁진료 의뢰기관 일괄적용", "의뢰기관")
        ' Selected right after the first item is added, so the first batch type is the default.
        Me.cmbGubun.SelectedIndex = 0
        Call pelnodexModCommon.csCombo.ItemsAdd(Me.cmbGubun, "조제료 미산정", "조제료미산정")
        Call pelnodexModCommon.csCombo.ItemsAdd(Me.cmbGubun, "가루약처방", "가루약처방")
        Call pelnodexModCommon.csCombo.ItemsAdd(Me.cmbGubun, "급여제한", "급여제한")
        Call pelnodexModCommon.csCombo.ItemsAdd(Me.cmbGubun, "진료구분", "진료구분")
        Call pelnodexModCommon.csCombo.ItemsAdd(Me.cmbGubun, "감염예방관리료 산정안함", "감염X")
        Call pelnodexModCommon.csCombo.ItemsAdd(Me.cmbGubun, "위탁진료관리등록", "위탁진료관리")

        ComboSet_DpCode()
        ' Index 0 is the "미지정" entry with an empty value that ComboSet_DpCode always adds first.
        Me.cmbDpCode.SelectedIndex = 0

        Call pelnodexModCommon.modCommon.ComboSet_Doctor(Me.cmbJinchal, pDate, True, False, Hanbang)


        ' Starts with an empty grid so nothing shows until a search fills it.
        Me.spr.Sheets(0).RowCount = 0

        ' Column 0 shows as a checkbox whose pressed and disabled pictures match the normal ones,
        ' so a cell looks the same in every state.
        Dim myType As New CheckBoxCellType
        myType.Picture.True = My.Resources.chkBlack1
        myType.Picture.TrueDisabled = My.Resources.chkBlack1
        myType.Picture.TruePressed = My.Resources.chkBlack1
        myType.Picture.False = My.Resources.chkBlack0
        myType.Picture.FalseDisabled = My.Resources.chkBlack0
        myType.Picture.FalsePressed = My.Resources.chkBlack0
        Me.spr.Sheets(0).Columns(0).CellType = myType


        Me.TxtChartH1.Text = Chart

    End Sub


    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        '폼닫기
        Me.Close()
    End Sub

    Private Sub ComboSet_SubItems()
        ' Only the "진료구분" type has sub-items; for any other type cmbSub is left as it is.
        Select Case Me.Gubun
            Case "진료구분"
                Me.cmbSub.Items.Clear()
                pelnodexModCommon.csCombo.ItemsAdd(Me.cmbSub, "※전체※", "전체")
                If Me.optIb.Checked = True Then
                    pelnodexModCommon.csCombo.ItemsAdd(Me.cmbSub, $"1 {pelnodexModCommon.CsText.GetJinryoGubun(Me.optIb.Checked, "1")}", "1")
                Else
                    ' Candidate codes are "1" to "9" followed by "A" to "Z" (ChrW 65 to 90), 35 in
                    ' all.
                    Dim Q1 As List(Of String) = Enumerable.Range(1, 9).Select(Function(x) x.ToString).ToList
                    Dim Q2 = Enumerable.Range(65, 26).Select(Function(x) $"{ChrW(x)}")
                    Q1.AddRange(Q2)


                    For Each R1 In Q1
                        Dim sCode = R1.ToString
                        ' A code is added only when GetJinryoGubun gives it a non-blank label.
                        If String.IsNullOrWhiteSpace(GetJinryoGubun(Me.optIb.Checked, sCode)) = False Then
                            pelnodexModCommon.csCombo.ItemsAdd(Me.cmbSub, $"{sCode} {GetJinryoGubun(Me.optIb.Checked, sCode)}", sCode)
                        End If
                    Next
                End If
                ' Index 0 is the "전체" entry added first.
                Me.cmbSub.SelectedIndex = 0
        End Select

    End Sub


    Private Sub ComboSet_DpCode(Optional Name As String = "")
        Me.cmbDpCode.Items.Clear()

        pelnodexModCommon.csCombo.ItemsAdd(Me.cmbDpCode, "미지정", "")

        Dim Q1 =
            " SELECT dp_code, dp_myung FROM dp" &
            " WHERE dp_gubun = '04'" &
            " AND dp_code NOT IN ('', '00')"
        If Name <> "" Then
            ' Backslashes and single quotes are doubled before the name goes into the LIKE text,
            ' so O'Neil becomes O''Neil.
            Dim SafeName = Name.Replace("\", "\\").Replace("'", "''")
            Q1 += $" AND dp_myung like '%{SafeName}%' "
        End If

        Dim R1 As DataTable = pelnodexModCommon.modCommon.My_SELECT(pelnodexModCommon.modCommon.myCon, Q1, pelnodexModCommon.modCommon.WSREC.DBDir)
        If R1.Rows.Count > 0 Then
            For Each r As DataRow In R1.Rows
                Dim sCode As String = r("dp_code")
                ' Appending "" turns a DBNull name into an empty string before Trim.
                Dim sName = Trim(r("dp_myung") & "")
                pelnodexModCommon.csCombo.ItemsAdd(Me.cmbDpCode, sCode & " " & sName, sCode)
            Next
        End If


        R1.Dispose()
        R1 = Nothing
    End Sub


    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' ListLoad fills the grid using the current form selections.
        Call ListLoad()
    End Sub


End Class
