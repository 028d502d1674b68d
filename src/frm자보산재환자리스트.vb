' Lists patients of the chosen business for a date range in the spreadsheet. Admitted patients
' ("입원") come from the ich/it tables and outpatients ("외래") from monthly jr tables, both filtered
' to type code "07" or "08" as picked in CmbYuhyung. Both paths end in SetSprValue, which also
' looks up the latest bh record for each row to fill the type-specific columns. The search button
' re-reads the radio options and the type combo into the shared fields Gubun and Yuhyung before
' querying, and the queries also read saupNo. The loadChk flag stays false until Load, which keeps
' the business and 양방/한방 combos from re-triggering each other.
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports pelnodexModels
Imports FarPoint.Win.Spread
Imports ConvenientLib
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexCalculateStructure
Imports pelnodexRefInterface
Imports pelnodexControls
Imports pelnodexModCommon.DoctorData
Imports pelnodexModCommon.csCombo
Imports pelnodexModCommon.modCommon

Public Class frm자보산재환자리스트

    ''' <summary>
    ''' One patient row, built from an ich/it query row here, or copied from a jrRecord by
    ''' StructToStruct on the outpatient path.
    ''' </summary>
    Private Structure ItchModel
        Public chart As String
        Public suname As String
        Public yuhyung As String
        Public sex As String
        Public jinchal As String
        Public ibymd As String
        Public teymd As String
        Public age As Integer
        Sub New(dR As DataRow)
            chart = dR("it_chart")
            suname = dR("it_suname")?.ToString
            yuhyung = dR("ch_yuhyung")?.ToString
            sex = dR("it_sex")?.ToString
            ' Age is computed against today, not the search range. Only the first three characters
            ' of AgeCalculate's result are kept, and Val reads their leading digits, so a result
            ' starting with "45" followed by text gives 45.
            age = Val(Strings.Left(AgeCalculate(Format(Date.Now, "yyyyMMdd"), dR("it_birthday")?.ToString), 3))
            jinchal = dR("it_jinchal")?.ToString
            ' Concatenating with an empty string turns the field into a string before trimming.
            ibymd = Trim(dR("it_ibymd") & "")
            teymd = dR("it_teymd")?.ToString
        End Sub
    End Structure
    ''' <summary>
    ''' A default instance, with hasData False and all strings Nothing, stands for "no bh record",
    ''' and SetSprValue then writes those Nothing values into the cells.
    ''' </summary>
    Private Structure BhModel
        Public hasData As Boolean
        Public saupkiho As String
        Public saupmyung As String
        Public acceptno As String
        Public vouchno As String
        Public sungkiho As String
        Public upchemyung As String
        Public sagoymd As String
        Public okymd As String

        Sub New(dR As DataRow)
            saupkiho = Trim(dR("bh_saupkiho") & "")
            saupmyung = Trim(dR("jh_saupmyung") & "")
            acceptno = Trim(dR("bh_acceptno") & "")
            vouchno = Trim(dR("bh_vouchno") & "")
            sungkiho = Trim(dR("bh_sungkiho") & "")
            upchemyung = Trim(dR("bh_upchemyung") & "")
            sagoymd = Trim(dR("bh_sagoymd") & "")
            okymd = Trim(dR("bh_okymd") & "")
            ' Only this constructor sets hasData, so it marks instances built from a query row.
            hasData = True
        End Sub
    End Structure

    Private ReadOnly mUsrR As userRecord
    ''' <summary>
    ''' Shorthand for the single sheet every method here writes to.
    ''' </summary>
    Private ReadOnly Property sv As FarPoint.Win.Spread.SheetView
        Get
            Return spr_Sheet1
        End Get
    End Property

    ''' <summary>
    ''' The two-character business code taken from cmbSaup's text. Both queries read it, and Were
    ''' uses it to pick the database.
    ''' </summary>
    Private saupNo As String = ""
    ''' <summary>
    ''' 입원 or 외래, set by opt_Checked. It decides which list btnSearch builds and which date columns
    ''' SetSprValue fills.
    ''' </summary>
    Private Gubun As String = ""
    ''' <summary>
    ''' Type code "07" or "08", set by CmbYuhyung_Changed and inserted into the IN clause of both
    ''' queries.
    ''' </summary>
    Private Yuhyung As String = ""
    ''' <summary>
    ''' Type text captured at search time and used only in the print title.
    ''' </summary>
    Private YuhyungName As String = ""


    ''' <summary>
    ''' False until Load, and lowered while one combo handler changes the other, so constructor
    ''' setup and programmatic selections skip those handlers.
    ''' </summary>
    Private loadChk As Boolean
    ''' <summary>
    ''' The business combo is filled before the type combo and the options because SetCombobox_Saup
    ''' also builds cmbYH. The hanbang argument steers which business is preselected.
    ''' </summary>
    Sub New(ByVal mUsrR As userRecord, hanbang As Integer)

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        Me.mUsrR = mUsrR
        ' The type column stays hidden because the combo fixes one type for the whole list.
        sv.ColumnHeader.Columns("유형").Visible = False

        sv.RowCount = 0
        SetNowDateYmd()
        SetCombobox_Saup(hanbang)
        SetCombobox_Yuhyung()
        opt_Checked()
    End Sub

    Private Sub frm자보산재환자리스트_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadChk = True
    End Sub

    ''' <summary>
    ''' CmbYuhyung has no change handler, so its headers and Yuhyung are refreshed here and again at
    ''' each search.
    ''' </summary>
    Private Sub SetCombobox_Yuhyung()
        Me.CmbYuhyung.Items.AddRange({"자보", "산재"})
        Me.CmbYuhyung.SelectedIndex = 0
        CmbYuhyung_Changed()
    End Sub


    ''' <summary>
    ''' cmbYH is shown only when the business list holds both flagged and unflagged entries. The
    ''' second element of each item value is the flag, and two distinct flags give a Count of 2.
    ''' </summary>
    Private Sub SetCombobox_YH()
        cmbYH.Items.Add("양방")
        cmbYH.Items.Add("한방")

        Dim combos = GetItemList(cmbSaup)
        Dim kq = From item In combos Select CBool([get](DirectCast(item.Value, Object()), 1))
        Dim hanbangList = kq.ToList()
        hanbangList = hanbangList.Distinct().ToList()

        cmbYH.Visible = If(hanbangList.Count > 1, True, False)
    End Sub

    Private Sub SetNowDateYmd()
        dtiSymd.Value = Now.Date.ToString("yyyy-MM-dd")
        dtiEymd.Value = Now.Date.ToString("yyyy-MM-dd")
    End Sub

    Private Sub SetCombobox_Saup(hanbang As Integer)
        Dim doctors = DoctorData.GetList("doctor_saup, doctor_kwamok", DoctorData.GetWhereSql_InDoctor(Now.ToString("yyyyMMdd"), Nothing) & "GROUP BY doctor_saup ORDER BY doctor_saup")
        ' With no active doctors, cmbSaup stays empty and cmbYH is never filled or shown.
        If doctors.Count = 0 Then Exit Sub
        For Each rec In doctors
            ' This is a string comparison, so kwamok "80" gives true and "79" gives false. The
            ' flag is stored as the second element of the item value.
            Dim hanbangYn = rec.kwamok >= "80"
            ItemsAdd(cmbSaup, $"{rec.saup} 사업자", rec.saup, hanbangYn)
            ' For 0 or 1, each matching item overwrites the selection, so the last match wins. Any
            ' other value keeps the first entry whose flag agrees with WSREC.HanLocalYn.
            Select Case hanbang
                Case 0
                    If hanbangYn = False Then
                        SelectedValue(cmbSaup, 0) = rec.saup
                    End If
                Case 1
                    If hanbangYn = True Then
                        SelectedValue(cmbSaup, 0) = rec.saup
                    End If
                Case Else
                    If SelectedValue(cmbSaup, 0) = Nothing Then
                        If (WSREC.HanLocalYn = True AndAlso hanbangYn <> False) OrElse (WSREC.HanLocalYn = False AndAlso hanbangYn = False) Then SelectedValue(cmbSaup, 0) = rec.saup
                    End If
            End Select
        Next
        ' Falls back to business "01" when no item matched the rules above.
        If CStr(SelectedValue(cmbSaup, 0)) = Nothing Then SelectedValue(cmbSaup, 0) = "01"

        Call SetCombobox_YH()
        Call SetComboBoxText_YH()
    End Sub

    ''' <summary>
    ''' Shows 한방 or 양방 according to the selected business's flag.
    ''' </summary>
    Private Sub SetComboBoxText_YH()
        Dim hanbangYn = CBool(SelectedValue(cmbSaup, 1))
        cmbYH.Text = If(hanbangYn = True, "한방", "양방")
    End Sub


    ''' <summary>
    ''' Lowering loadChk keeps the cmbYH text change from firing its handler and reselecting a
    ''' business.
    ''' </summary>
    Private Sub cmbSaup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSaup.SelectedIndexChanged
        If loadChk = False Then Exit Sub
        loadChk = False
        Call SetComboBoxText_YH()
        loadChk = True
    End Sub

    ''' <summary>
    ''' Selects the first business whose flag matches the chosen 양방/한방 text. loadChk is lowered so
    ''' cmbSaup's handler does not rewrite cmbYH in turn.
    ''' </summary>
    Private Sub cmbYH_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbYH.SelectedIndexChanged
        If loadChk = False Then Exit Sub
        Dim items As List(Of ComboStructure) = GetItemList(cmbSaup)
        For Each item As ComboStructure In items
            Dim value = CStr(DirectCast(item.Value, Object())(0))
            Dim hanbangYn = CBool([get](DirectCast(item.Value, Object()), 1))
            If (cmbYH.Text = "한방" AndAlso hanbangYn) OrElse (cmbYH.Text = "양방" AndAlso Not hanbangYn) Then
                loadChk = False
                SelectedValue(cmbSaup, 0) = DirectCast(item.Value, Object())(0)
                loadChk = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' If neither option is checked, Gubun is unchanged, and btnSearch then builds no list while
    ''' Gubun is still empty.
    ''' </summary>
    Private Sub opt_Checked()
        If optIb.Checked = True Then
            Gubun = "입원"
            sv.ColumnHeader.Columns("진료일자").Visible = False
            sv.ColumnHeader.Columns("입원일자").Visible = True
            sv.ColumnHeader.Columns("퇴원일자").Visible = True
        ElseIf optWe.Checked = True Then
            Gubun = "외래"
            sv.ColumnHeader.Columns("진료일자").Visible = True
            sv.ColumnHeader.Columns("입원일자").Visible = False
            sv.ColumnHeader.Columns("퇴원일자").Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every value change regardless of loadChk, so saupNo follows the selection.
    ''' </summary>
    Private Sub cmbSaup_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSaup.SelectedValueChanged
        SetSaupNo()
    End Sub

    Private Sub SetSaupNo()
        ' Item text is "<code> 사업자", so the first two characters are the code; for example "01
        ' 사업자" gives "01".
        saupNo = Strings.Left(cmbSaup.Text, 2)
    End Sub

    ''' <summary>
    ''' Admissions overlapping the range. Gubun '0' rows only need to start on or before Eymd, while
    ''' '1' and '2' rows must also end on or after Symd. The rows come back sorted by chart.
    ''' </summary>
    Private Function GetItchList(Symd As String, Eymd As String) As List(Of ItchModel)
        Dim itchList As List(Of ItchModel) = New List(Of ItchModel)
        Dim sql As String = $"SELECT DISTINCT it_chart,it_suname,ch_yuhyung, it_sex,it_birthday,it_jinchal,it_ibymd, it_teymd
 From ich, it
 Where it_chart = ch_chart 
 And it_ibymd = ch_ibymd
 And ((ch_gubun = '0' AND ch_startymd <= '{Eymd}' ) 
 OR ( ch_gubun = '1' AND ch_startymd <= '{Eymd}' AND ch_endymd >= '{Symd}' ) 
 OR ( ch_gubun = '2' AND ch_startymd <= '{Eymd}' AND ch_endymd >= '{Symd}' ))
 AND ch_saup = '{saupNo}'
 AND ch_yuhyung IN ('{Yuhyung}') 
 AND ch_jabo < '1'
 ORDER BY it_chart ASC, ch_ibymd ASC, ch_yuhyung ASC "

        Dim dt As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)
        ' An empty result yields an empty list, which SetIpWonList reports to the user.
        If dt.Rows.Count > 0 Then
            For Each dR As DataRow In dt.Rows
                itchList.Add(New ItchModel(dR))
            Next
        End If
        dt.Dispose()
        Return itchList
    End Function

    ''' <summary>
    ''' Returns the bh row with the latest bh_chymd on or before the discharge date, or on or before
    ''' the search end date when teymd is empty. The jh join supplies the business name.
    ''' </summary>
    Private Function GetbhModel(chart As String, yuhyungCd As String, eymd As String, teymd As String) As BhModel
        Dim bhInfo = New BhModel
        Dim sql As String = $"
SELECT bh_auto, bh_saupkiho, jh_saupmyung, bh_acceptno, bh_vouchno, bh_sungkiho, bh_upchemyung, bh_sagoymd, bh_okymd
FROM bh
LEFT JOIN jh
ON bh_saupkiho = jh_saupkiho AND bh_yuhyung = jh_yuhyung
WHERE bh_chart = '{chart}'
AND bh_yuhyung = '{yuhyungCd}'
AND bh_chymd <= '{If(teymd <> "", teymd, eymd)}'
ORDER BY bh_chymd DESC"

        Dim dt As DataTable = My_SELECT(myCon, sql, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            bhInfo = New BhModel(dt.Rows(0))
        End If
        dt.Dispose()
        Return bhInfo
    End Function

    ''' <summary>
    ''' Fills one row per admission, and each row runs its own bh query inside SetSprValue.
    ''' </summary>
    Private Sub SetIpWonList(Symd As String, Eymd As String)
        sv.RowCount = 0
        Dim ItchList As List(Of ItchModel) = GetItchList(Symd, Eymd)
        ' RowCount is already zero here, so the sheet is left empty while the message shows.
        If ItchList.Count = 0 Then
            MsgBox("조회가능한 데이터가 없습니다.")
            Exit Sub
        End If
        sv.RowCount = ItchList.Count
        Dim r As Integer = -1
        For Each it As ItchModel In ItchList
            r += 1
            SetSprValue(r, it, Eymd)
        Next
    End Sub

    ''' <summary>
    ''' eYmd is the search end date on the admission path and the visit date on the outpatient path;
    ''' only outpatient rows show it, as 진료일자.
    ''' </summary>
    Private Sub SetSprValue(row As Integer, it As ItchModel, eYmd As String)
        Dim bh = GetbhModel(it.chart, it.yuhyung, eYmd, it.teymd)

        If Gubun = "입원" Then
            sv.Cells(row, sv.Columns("입원일자").Index).Value = sFormat(it.ibymd, "0000-00-00")
            sv.Cells(row, sv.Columns("퇴원일자").Index).Value = sFormat(it.teymd, "0000-00-00")
        Else
            sv.Cells(row, sv.Columns("진료일자").Index).Value = sFormat(eYmd, "0000-00-00")
        End If

        sv.Cells(row, sv.Columns("차트").Index).Value = it.chart
        sv.Cells(row, sv.Columns("수진자").Index).Value = it.suname
        sv.Cells(row, sv.Columns("유형").Index).Value = it.yuhyung
        sv.Cells(row, sv.Columns("성").Index).Value = it.sex
        sv.Cells(row, sv.Columns("나이").Index).Value = it.age
        sv.Cells(row, sv.Columns("진찰").Index).Value = it.jinchal
        sv.Cells(row, sv.Columns("사업기호").Index).Value = bh.saupkiho
        sv.Cells(row, sv.Columns("사업장명칭").Index).Value = bh.saupmyung

        ' Only the fields of the row's own type are filled. The other type's columns are hidden by
        ' SellectCmbYuhyung_SprHeaderVisible.
        Select Case it.yuhyung
            Case "07"
                sv.Cells(row, sv.Columns("사고접수번호").Index).Value = bh.acceptno
                sv.Cells(row, sv.Columns("지불보증번호").Index).Value = bh.vouchno
            Case "08"
                sv.Cells(row, sv.Columns("성립기호").Index).Value = bh.sungkiho
                sv.Cells(row, sv.Columns("업체명").Index).Value = bh.upchemyung
                sv.Cells(row, sv.Columns("발생일자").Index).Value = sFormat(bh.sagoymd, "0000-00-00")
                sv.Cells(row, sv.Columns("승인일자").Index).Value = sFormat(bh.okymd, "0000-00-00")
        End Select
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim symd As String = dtiSymd.Value.ToString("yyyyMMdd")
        Dim eymd As String = dtiEymd.Value.ToString("yyyyMMdd")
        ' Options and type are re-read here because no handler shown updates Gubun or Yuhyung when
        ' those controls change.
        opt_Checked()
        CmbYuhyung_Changed()
        YuhyungName = CmbYuhyung.Text
        ' yyyyMMdd strings compare in date order, so a plain string comparison catches a reversed
        ' range.
        If symd > eymd Then
            Msg("시작일자가 더 큽니다.", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If
        If Gubun = "입원" Then SetIpWonList(symd, eymd) : Exit Sub
        If Gubun = "외래" Then Were()
    End Sub

    Private Sub spr_CellClick(sender As Object, e As CellClickEventArgs) Handles spr.CellClick
        ' A right-click on a header opens the column search; any other header click sorts by that
        ' column.
        If e.ColumnHeader Then
            If e.Button = MouseButtons.Right Then
                SprSearchShow(spr, 0, e.Column, 1)
            Else
                modComSpread.SpreadSort(spr, e)
            End If
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads one table per month, named jr plus yyyyMM, from the start month through the end month.
    ''' Months whose table does not exist are skipped, and the rest are merged. The loop runs at
    ''' least once, so a range inside one month reads one table.
    ''' </summary>
    Private Function GetJrModel(cDt As Date, eDt As Date, dbName As String, symd As String, eymd As String) As List(Of clsCalculateStructure.jrRecord)
        Dim JrList As List(Of clsCalculateStructure.jrRecord) = New List(Of clsCalculateStructure.jrRecord)
        Dim dt As DataTable = Nothing
        Do
            Dim tableName = $"jr{cDt:yyyyMM}"
            If TableExists(dbName, tableName) Then
                Dim sql As String
                sql = $"
                        SELECT jr_ymd, jr_chart, jr_suname, jr_yuhyung, jr_sex, jr_age, jr_jinchal FROM {tableName}
                        WHERE jr_saup = '{saupNo}' 
                        AND jr_weibgu = '2' 
                        AND jr_yuhyung IN ('{Yuhyung}')
                        AND jr_ymd >= '{symd}'
                        AND jr_ymd <= '{eymd}'
                        AND jr_dc <> '1'"
                Dim sdt = My_SELECT(myCon, sql, dbName)
                If dt Is Nothing Then
                    dt = sdt
                Else
                    dt.Merge(sdt)
                End If
            End If
            ' The loop compares yyyyMM text, so the day of cDt never ends it early, even when
            ' AddMonths moves cDt to a shorter month's last day.
            cDt = cDt.AddMonths(1)
        Loop While Format(cDt, "yyyyMM") <= Format(eDt, "yyyyMM")

        If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
            ' Sorted with the newest visit first, then by chart.
            Dim filterRows As DataRow() = dt.Select("", "jr_ymd desc, jr_chart")
            For Each dR As DataRow In filterRows
                JrList.Add(New clsCalculateStructure.jrRecord(dR))
            Next
        End If
        Return JrList
    End Function


    Sub Were()
        sv.RowCount = 0
        ' The database name is the MisDir or JinryoDir prefix plus the business code, chosen by
        ' that business's kSetup11 setting. Val turns "01" into index 1.
        Dim dbName As String = If(WKSREC(Val(saupNo)).kSetup11 = "Y", WSREC.MisDir, WSREC.JinryoDir) & saupNo
        Dim symd As String = dtiSymd.Value.ToString("yyyyMMdd")
        Dim eymd As String = dtiEymd.Value.ToString("yyyyMMdd")
        Dim cDT As Date = dtiSymd.Value
        Dim eDT As Date = dtiEymd.Value
        Dim JrList As List(Of clsCalculateStructure.jrRecord) = GetJrModel(cDT, eDT, dbName, symd, eymd)
        If JrList.Count = 0 Then
            MsgBox("조회가능한 데이터가 없습니다.")
            Exit Sub
        End If

        sv.RowCount = JrList.Count
        SetJrSprValue(JrList)
    End Sub

    ''' <summary>
    ''' Copies each jr record into an ItchModel so the admission row filler can be reused, and
    ''' passes the visit date as eYmd.
    ''' </summary>
    Private Sub SetJrSprValue(JrList As List(Of clsCalculateStructure.jrRecord))
        Dim r = -1
        For Each jr As clsCalculateStructure.jrRecord In JrList
            r += 1
            Dim it = CsConvert.StructToStruct(Of ItchModel)(jr)
            SetSprValue(r, it, jr.Ymd)
        Next
    End Sub

    ''' <summary>
    ''' The title uses YuhyungName and Gubun from the last search, not the current combo or option
    ''' state.
    ''' </summary>
    Private Sub btnChul_Click(sender As Object, e As EventArgs) Handles btnChul.Click
        Dim sYMD As String = dtiSymd.Value.ToString("yyyy-MM-dd")
        Dim eYMD As String = dtiEymd.Value.ToString("yyyy-MM-dd")
        Dim toDay As String = Now.Date.ToString("yyyy-MM-dd")
        clsSpreadPrint.SpreadEasyPrint(spr, 0, $"{YuhyungName}({Gubun})환자리스트",
                                       $"출력일:{toDay}", $"기간:{sYMD} ~ {eYMD}", "page:/p",
                                       False, CType(1, PrintHeader), CType(1, PrintHeader), False)
    End Sub

    Private Sub btnExcel_Click(sender As Object, e As EventArgs) Handles btnExcel.Click
        ' The file name uses the combo's current text rather than the text captured at the last
        ' search.
        Call modComSpread.SaveExcel($"{CmbYuhyung.Text}환자리스트", spr, True)
    End Sub

    ''' <summary>
    ''' 자보 maps to code "07" and shows its two columns; any other text maps to "08".
    ''' </summary>
    Private Sub CmbYuhyung_Changed()
        If CmbYuhyung.Text = "자보" Then
            SellectCmbYuhyung_SprHeaderVisible(True)
            Yuhyung = "07"
        Else
            SellectCmbYuhyung_SprHeaderVisible(False)
            Yuhyung = "08"
        End If
    End Sub

    ''' <summary>
    ''' True shows the two 07 columns and hides the four 08 columns; False does the reverse.
    ''' </summary>
    Private Sub SellectCmbYuhyung_SprHeaderVisible(bool As Boolean)
        sv.ColumnHeader.Columns("사고접수번호").Visible = bool
        sv.ColumnHeader.Columns("지불보증번호").Visible = bool

        sv.ColumnHeader.Columns("성립기호").Visible = Not bool
        sv.ColumnHeader.Columns("업체명").Visible = Not bool
        sv.ColumnHeader.Columns("발생일자").Visible = Not bool
        sv.ColumnHeader.Columns("승인일자").Visible = Not bool
    End Sub

End Class
