' Lists prescription orders that have not yet been signed, for one business and date range, and
' signs the ticked ones in one batch. ListLoad has two modes. In one it loads only order headers
' from the monthly jr tables (LoadVerbalOrder_Jr). In the other it loads headers joined with their
' order lines from the matching jy tables (VerbalOrderList). Either way, each grid row keeps its
' jrRecord and jyRecord in the tags of columns 0 and 1. Saving runs BatchVerbalSave through
' Transaction; VerbalOrderSave reads those tags to update the jr, jy and sy tables of the order's
' month, and then the list is reloaded. The Hanbang flag decides the database prefix, the business
' list and the extra columns, and changing cmbSaup sets it from the WKSREC setup of the chosen
' business.
Imports System.Collections.Generic
Imports FarPoint.Win.Spread
Imports ComPublic

Imports pelnodexControls
Imports pelnodexModCommon.modCommon
Imports pelnodexRefInterface.RegulatedRefs
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModComSpread.modComSpread
Imports pelnodexModComRecord
Imports pelnodexModels
Imports MySql.Data.MySqlClient

Public Class frmBatchVerbal
	Inherits DevComponents.DotNetBar.OfficeForm

	''' <summary>
	''' ListLoad reads Bu and Jinchal from this record while the form loads, and the saves write its
	''' ID as the signing user, so it should be filled before the form is shown.
	''' </summary>
	Friend mUsrR As pelnodexVarSetup.clsVarSetup.userRecord

	''' <summary>
	''' Filters both list queries: jr_jinchal in header-only mode, and jy_jinchal in the joined
	''' query when there is no station filter.
	''' </summary>
	Friend PJINCHAL As String = ""
	Friend EMRSIGN As Integer = 0
	''' <summary>
	''' Written into the docsign column of the jr, jy and sy rows when orders are signed.
	''' </summary>
	Friend EMRSignAuto As String = ""
	Friend EMRDocSignAuto As String = ""
	Friend EMRSignFile As String = ""

	''' <summary>
	''' Becomes True only at the end of Load, so the combo handler does not set Hanbang or reload
	''' while Comboset is still filling cmbSaup.
	''' </summary>
	Private FormLoadChk As Boolean = False
	Private tHanbang As Boolean = False
	''' <summary>
	''' Records the mode the grid was loaded in, so saving follows the loaded rows and not the
	''' checkbox's current state.
	''' </summary>
	Private isOnlyJrSelected As Boolean = False

	''' <summary>
	''' The setter shows or hides the six herbal-order columns. DBNAME, Comboset and VerbalOrderList
	''' all read the getter.
	''' </summary>
	Friend Property Hanbang() As Boolean
		Get
			Hanbang = tHanbang
		End Get
		Set(ByVal Value As Boolean)
			With sprVerbal.Sheets(0)
				.Columns("가감").Visible = Value
				.Columns("가감코드").Visible = Value
				.Columns("침술").Visible = Value
				.Columns("혈1").Visible = Value
				.Columns("혈2").Visible = Value
				.Columns("혈3").Visible = Value
			End With
			tHanbang = Value
		End Set
	End Property

	Private ReadOnly Property DBNAME() As String
		Get
			' Any prefix outside 1 to 4, including a non-numeric one (Val gives 0), falls back to
			' "01". For example, "03 사업자" with Hanbang gives han03, and "07 사업자" gives jinryo01.
			Dim tCode As String = Strings.Left(cmbSaup.Text, 2)
			If Val(tCode) < 1 Or Val(tCode) > 4 Then
				tCode = "01"
			End If
			DBNAME = IIf(Hanbang, "han" + tCode, "jinryo" + tCode)
		End Get
	End Property

	''' <summary>
	''' Escapes text for use inside quoted SQL literals; Nothing becomes an empty string.
	''' </summary>
	Private Shared Function SqlText(value As String) As String
		Return MySqlHelper.EscapeString(If(value, ""))
	End Function

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
		SpreadSetCursor(Me)

		' The grid starts empty, and both ends of the range start at today.
		sprVerbal.Sheets(0).RowCount = 0
		dtiSymd.Value = Format(Date.Now, "yyyy-MM-dd")
		dtiEymd.Value = dtiSymd.Value
	End Sub

	Private Sub frmBatchVerbal_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		' Comboset must run first, because ListLoad takes the business code from cmbSaup.Text.
		Comboset()
		ListLoad()

		FormLoadChk = True
	End Sub

	Private Sub ListLoad()
		Dim tSaup As String = Strings.Left(cmbSaup.Text, 2)
		' If the combo text does not start with a number, nothing is listed and the grid keeps its
		' rows.
		If IsNumeric(tSaup) Then
			Dim ymd As String = Format(dtiSymd.Value, "yyyyMMdd")
			Dim sJinchal As String = PJINCHAL
			Dim stationSql As String = ""
			' The station filter is used only for Bu "11" with a Jinchal of 1 or more.
			' stationCheck later puts this fragment inside an IN list.
			If Trim(mUsrR.Bu) = "11" And Val(mUsrR.Jinchal) >= 1 Then
				stationSql = modDataSeek.stationSeek(mUsrR.Jinchal)
			End If

			' Each ticked type adds exclusions on jy_hcode, joined with AND. For example, ticking
			' type 1 and type 4 gives "jy_hcode <> '08' AND jy_hcode <> '06'". These filters apply
			' only in the joined mode.
			Dim tList As New List(Of String)
			If chkType1.Checked Then
				tList.Add(" jy_hcode <> '08' ")
			End If
			If chkType2.Checked Then
				tList.Add(" jy_hcode <> '09' ")
			End If
			If chkType3.Checked Then
				tList.Add(" jy_hcode <> '10' AND jy_hcode <> '11' AND jy_hcode <> '12' ")
			End If
			If chkType4.Checked Then
				tList.Add(" jy_hcode <> '06' ")
			End If

			isOnlyJrSelected = chkJrOnly.Checked
			If isOnlyJrSelected Then
				LoadVerbalOrder_Jr(tSaup)
			Else
				VerbalOrderList(tSaup, sJinchal, stationSql, String.Join(" AND ", tList.ToArray))
			End If

		End If
	End Sub

	''' <summary>
	''' Builds one header query per month in the range, but only for months whose jr table exists,
	''' and joins them with UNION ALL. It keeps unsigned, non-cancelled headers for PJINCHAL.
	''' </summary>
	Private Function GetJrList_VerbalOrder(saup As String) As List(Of jrRecord)
		GetJrList_VerbalOrder = New List(Of jrRecord)

		Dim sDate As Date = dtiSymd.Value
		Dim eDate As Date = dtiEymd.Value

		Dim jrTbls As New List(Of String)
		' From the 15th of one month to the 3rd of the month after next, this yields three months
		' and so up to three jr tables.
		For Each tDate As Date In DateLoop1Month(String.Format("{0:yyyyMMdd}", sDate), String.Format("{0:yyyyMMdd}", eDate))
			Dim jrTbl As String = String.Format("jr{0:yyyyMM}", tDate)
			If TableExists(DBNAME, jrTbl) Then
				Dim query As String
				' Each month's query still applies the full day range, which trims the partial
				' months at both ends.
				query = String.Format(vbCrLf & "SELECT jr_auto, jr_chart, jr_suname, jr_yuhyung, jr_jinchal, jr_sex, jr_age, jr_weibgu, jr_ymd, jr_docuser" & vbCrLf &
	"FROM {0}" & vbCrLf &
	"WHERE jr_saup = '{1}'" & vbCrLf &
	"AND jr_ymd >= '{2:yyyyMMdd}'" & vbCrLf &
	"AND jr_ymd <= '{3:yyyyMMdd}'" & vbCrLf &
	"AND jr_docuser = '' " & vbCrLf &
	"AND jr_dc <> '1' " & vbCrLf &
	"And jr_jinchal = '{4}' ", jrTbl, SqlText(saup), sDate, eDate, SqlText(PJINCHAL))

				' With neither option checked, both inpatient and outpatient headers are kept.
				Select Case True
					Case optWe.Checked
						query &= vbCrLf & "AND jr_weibgu = '2' "
					Case optIb.Checked
						query &= " " & vbCrLf & "AND jr_weibgu = '1' "
				End Select
				jrTbls.Add(query)
			End If

		Next

		If jrTbls.Count = 0 Then
			' Returns the empty list created above, so the caller gets zero rows rather than
			' Nothing.
			Exit Function
		End If

		Dim totalQuery As String = String.Join(" UNION ALL ", jrTbls.ToArray)
		Dim dt As DataTable = My_SELECT(myCon, totalQuery, DBNAME)

		If dt.Rows.Count > 0 Then
			For Each dr As DataRow In dt.Rows
				GetJrList_VerbalOrder.Add(New jrRecord(dr))
			Next
		End If
	End Function

	''' <summary>
	''' Writes one row per header. Column 1 gets no tag and the order columns stay empty, which
	''' VerbalOrderSave allows for in this mode.
	''' </summary>
	Private Sub LoadVerbalOrder_Jr(saup As String)
		Dim sv As SheetView = sprVerbal.Sheets(0)
		sv.RowCount = 0

		Dim ArrJr As List(Of jrRecord) = GetJrList_VerbalOrder(saup)

		sv.RowCount = ArrJr.Count

		Dim r As Integer
		For Each jr As jrRecord In ArrJr
			CellX(sv, r, 0).Tag = jr
			CellX(sv, r, "처방일자").Value = sFormat(jr.Ymd, "0000-00-00")
			CellX(sv, r, "차트번호").Value = jr.Chart
			CellX(sv, r, "수진자명").Value = jr.Suname
			CellX(sv, r, "성").Value = jr.Sex
			CellX(sv, r, "나이").Value = jr.Age
			CellX(sv, r, "외입").Value = If(jr.Weibgu = "1", "입원", "외래")
			r += 1
		Next
	End Sub

	''' <summary>
	''' Queries the joined jr and jy tables month by month and merges the results into dt. It then
	''' writes them sorted by date and chart, showing date and patient cells only when they change.
	''' </summary>
	Private Sub VerbalOrderList(Saup As String, sJinchal As String, stationSql As String, Optional hStr As String = "")
		Dim dt As New DataTable
		Dim k As Integer, m As Integer

		Dim jrOldDate As String = Nothing '처방일자
		Dim jrOldNumb As String = Nothing '챠트번호

		Dim S1Date As Date = dtiSymd.Value
		Dim s2Date As Date = dtiEymd.Value
		Dim sDate As Date = S1Date

		Dim eDate As String = S1Date.ToString("yyyyMMdd")
		Dim S2date2 As String = s2Date.ToString("yyyyMMdd")
		' Dates in yyyyMMdd form compare correctly as strings.
		If eDate > S2date2 Then
			Msg("조회 기간을 확인하세요.!!", MessageBoxButtons.OK, 1, "")
			Exit Sub
		End If

		sprVerbal.Sheets(0).RowCount = 0

		Do
			Dim jrTbl As String = String.Format("jr{0:yyyyMM}", sDate)
			Dim jyTbl As String = String.Format("jy{0:yyyyMM}", sDate)

			' The extra herbal columns are selected only in Hanbang mode; the date range applies
			' to jy_ymd.
			Dim jrQuerys As String = String.Format(" " & vbCrLf &
"SELECT jr_auto, jr_chart, jr_suname, jr_yuhyung, jr_jinchal, jr_sex, jr_age, jr_weibgu, jr_ymd, jr_docuser" & vbCrLf &
"       , jy_auto, jy_jrauto, jy_dup, jy_yscode, jy_myung, jy_gu, jy_wecode" & vbCrLf &
"       , jy_ilto, jy_haesu, jy_chongto, jy_yongbup, jy_chamgo, jy_htoyak, jy_hcode, jy_mcode, jy_bs, jy_etc2, jy_username " & vbCrLf &
"       {0} " & vbCrLf &
"FROM {1}, {2} " & vbCrLf &
"WHERE jr_auto = jy_jrauto " & vbCrLf &
"AND jy_saup = '{3}' " & vbCrLf &
"AND jy_ymd >= '{4}'" & vbCrLf &
"AND jy_ymd <= '{5}'" & vbCrLf &
 "AND jy_docuser = '' " & vbCrLf &
 "AND jy_dc <> '1' ",
				If(Hanbang, ", jy_basis, jy_secode, jy_chim, jy_hyul1, jy_hyul2, jy_hyul3", ""), jrTbl, jyTbl, SqlText(Saup), eDate, S2date2)

			' With a station filter, the jinchal condition is dropped; inpatient rows are then
			' checked one by one through stationCheck.
			If Trim(stationSql) = "" Then
				'입퇴원별
				jrQuerys &= String.Format(vbCrLf & "AND jy_jinchal = '{0}' ", SqlText(sJinchal))
			End If

			Select Case True
				Case optWe.Checked
					jrQuerys &= vbCrLf & "AND jy_weibgu = '2' "
				Case optIb.Checked
					jrQuerys &= " " & vbCrLf & "AND jy_weibgu = '1' "
			End Select

			If Trim(hStr) <> "" Then
				jrQuerys &= String.Format(vbCrLf & "AND ( {0} ) ", hStr)
			End If

			' Any exception from a month's query is ignored, and that month adds no rows.
			Try
				Dim dt2 As DataTable = My_SELECT(myCon, jrQuerys, DBNAME)
				dt.Merge(dt2)
			Catch ex As Exception
			End Try

			' Only year and month matter here, and the loop runs at least once.
			sDate = sDate.AddMonths(1)
		Loop Until sDate.ToString("yyyyMM") > s2Date.ToString("yyyyMM")


		Dim R As Integer
		m = dt.Rows.Count

		Dim sv As SheetView = sprVerbal.Sheets(0)
		With sv
			.RowCount = dt.Rows.Count
			' Sorting by date, then chart, then jy_auto groups each patient's lines, which the
			' blanking of repeated cells below depends on.
			For Each Row As DataRow In dt.Select("", "jr_ymd, jr_chart, jr_yuhyung, jr_jinchal, jy_auto")
				Dim JR As New jrRecord(Row)
				Dim JY As New jyRecord(Row)

				' Lets the progress bar repaint during long loads.
				Application.DoEvents()
				' A skipped row does not advance k, so the grid keeps empty trailing rows, which
				' are trimmed after the loop.
				If JR.Weibgu = "1" And Trim(stationSql) <> "" Then
					If Not stationCheck(JR.Chart, JR.Ymd, stationSql) Then
						GoTo NextRow
					End If
				End If

				' A new date also resets the chart, so the first row of each date shows the
				' patient even if the chart repeats.
				If jrOldDate <> JR.Ymd Then
					'처방일자(폼에 출력)
					CellX(sv, k, "처방일자").Value = sFormat(JR.Ymd, "0000-00-00")
					jrOldNumb = Nothing
				End If

				jrOldDate = JR.Ymd

				'jrAuto, jyAuto
				CellX(sv, k, 0).Tag = JR
				CellX(sv, k, 1).Tag = JY

				If jrOldNumb <> JR.Chart Then
					'챠트번호, 성명(폼에 출력)
					CellX(sv, k, "차트번호").Value = JR.Chart
					CellX(sv, k, "수진자명").Value = JR.Suname
					CellX(sv, k, "성").Value = JR.Sex
					CellX(sv, k, "나이").Value = JR.Age
					CellX(sv, k, "외입").Value = IIf(JR.Weibgu = "1", "입원", "외래")
				End If

				jrOldNumb = JR.Chart

				If Hanbang = True Then
					CellX(sv, k, "가감").Value = BasisMyungSetting(JY.Basis)
					CellX(sv, k, "가감코드").Value = JY.seCode
					CellX(sv, k, "침술").Value = ChimMyungSetting(JY.Chim)
					CellX(sv, k, "혈1").Value = HyulHMyungSetting(JY.ysCode, JY.Hyul1)
					CellX(sv, k, "혈2").Value = HyulHMyungSetting(JY.ysCode, JY.Hyul2)
					CellX(sv, k, "혈3").Value = HyulHMyungSetting(JY.ysCode, JY.Hyul3)
				End If
				CellX(sv, k, "약수가코드").Value = JY.ysCode
				CellX(sv, k, "명칭").Value = JY.Myung
				CellX(sv, k, "G").Value = JY.Gu
				CellX(sv, k, "예").Value = JY.Wecode
				CellX(sv, k, "일투").Value = Format(JY.Ilto, "##,##0.000")
				CellX(sv, k, "D").Value = JY.Haesu
				CellX(sv, k, "총").Value = JY.Chongto
				CellX(sv, k, "용법").Value = JY.Yongbup
				CellX(sv, k, "참고사항").Value = JY.Chamgo
				CellX(sv, k, "입력자").Value = JY.Username
				CellX(sv, k, "입력일시").Value = JY.Etc2
				CellX(sv, k, "jrAuto").Value = JY.jrAuto
				CellX(sv, k, "jyAuto").Value = JY.Auto

				CellX(sv, k, "Chart").Value = JR.Chart
				CellX(sv, k, "docUser").Value = JR.docUser

				k += 1

NextRow:
				R += 1
				' R counts skipped rows too. m is at least 1 whenever this runs, so the bar
				' reaches 100.
				Bar.Value = Int(R / m * 100)
				Bar.Text = Bar.Value & " %"

			Next

			' Shrinks the grid to the rows actually written, dropping those set aside for skipped
			' records.
			.RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1


		End With
		dt = Nothing

	End Sub

	''' <summary>
	''' The letter match ignores case; an unknown code gives an empty label.
	''' </summary>
	Private Function BasisMyungSetting(Gubun As String) As String
		Select Case UCase(Gubun)
			Case "B"
				BasisMyungSetting = "B 기준처방"
			Case "H"
				BasisMyungSetting = "H 임의처방,단미제"
			Case "A"
				BasisMyungSetting = "A 가미제"
			Case "S"
				BasisMyungSetting = "S 감미제"
			Case Else
				BasisMyungSetting = ""
		End Select
	End Function

	Private Function ChimMyungSetting(Gubun As String) As String
		Select Case Gubun
			Case "1"
				ChimMyungSetting = "1 자락술,도침술,산침술(산자법)"
			Case "2"
				ChimMyungSetting = "2 사암침법,오행침법,체질침법"
			Case "3"
				ChimMyungSetting = "3 화침,온침"
			Case Else
				ChimMyungSetting = ""
		End Select
	End Function

	''' <summary>
	''' Looks up the name for a point code under gubun 'A' in hyh and returns "name | code". An
	''' empty input or no match gives "". Each call runs one query, so each herbal row runs up to
	''' three.
	''' </summary>
	Private Function HyulHMyungSetting(yhCode As String, HCode As String) As String
		If Trim(yhCode) = "" Or Trim(HCode) = "" Then
			Return ""
		End If
		Dim dt As DataTable

		Dim Query As String = " SELECT yh_hmyung FROM hyh "
		Query &= " WHERE yh_code = '" & SqlText(yhCode) & "' "
		Query &= " AND yh_gubun = 'A' "
		Query &= " AND yh_hcode = '" & SqlText(HCode) & "' "

		dt = My_SELECT(myCon, Query, WSREC.DBDir)

		If dt.Rows.Count = 0 Then
			dt = Nothing
			Return ""
		End If

		Dim sH As String = Trim(dt.Rows(0).Item("yh_hmyung") & "")

		dt = Nothing

		Return sH & "     |     " & HCode
	End Function

	''' <summary>
	''' Returns True if the chart has a record in it that covers Ymd. Either the gubun is not '2'
	''' and the entry date is on or before Ymd, or the gubun is '2' and Ymd falls between the entry
	''' and exit dates. The record must also match a station prefix in stationSql.
	''' </summary>
	Private Function stationCheck(Chart As String, Ymd As String, stationSql As String) As Boolean
		Dim myTable As DataTable
		Dim Query As String = " SELECT 1 FROM it "
		Query &= " WHERE it_chart = '" & SqlText(Chart) & "' "
		Query &= " AND (( it_gubun <> '2' AND it_ibymd <= '" & SqlText(Ymd) & "' )  "
		Query &= " OR ( it_gubun = '2' AND it_ibymd <= '" & SqlText(Ymd) & "' AND it_teymd >= '" & SqlText(Ymd) & "' )) "
		If Trim(stationSql) <> "" Then
			Query &= " AND LEFT(it_bscode, 3) IN ( " & stationSql & " ) "
		End If
		myTable = My_SELECT(myCon, Query, WSREC.DBDir)

		If myTable.Rows.Count = 0 Then
			stationCheck = False
		Else
			stationCheck = True
		End If
		myTable = Nothing
	End Function

	Private Sub Comboset()
		Dim myTable As DataTable

		cmbSaup.Items.Clear()

		' kwamok is compared as a string, so '80' and above selects herbal businesses.
		Dim Query As String = " SELECT DISTINCT doctor_saup FROM doctor "
		If Hanbang Then
			Query &= " WHERE doctor_kwamok >= '80' "
		Else
			Query &= " WHERE doctor_kwamok < '80' "
		End If
		Query &= " ORDER BY doctor_saup ASC "

		myTable = My_SELECT(myCon, Query, WSREC.DBDir)
		If myTable.Rows.Count = 0 Then
			cmbSaup.Enabled = False
			Exit Sub
		End If

		For Each dr As DataRow In myTable.Rows
			Dim tSaup As String = Trim(dr.Item("doctor_saup") & "")
			cmbSaup.Items.Add(tSaup & " 사업자")
		Next
		myTable = Nothing

		Dim strSpec As String = ""
		' Picks the first business whose kSetup11 flag matches the current mode; with no match,
		' the text is left empty.
		For Each tSaup As String In cmbSaup.Items
			Dim tNum As String = Strings.Left(tSaup, 2)
			If Hanbang = False And WKSREC(Val(tNum)).kSetup11 <> "Y" Then
				strSpec = tSaup
				Exit For
			ElseIf Hanbang = True And WKSREC(Val(tNum)).kSetup11 = "Y" Then
				strSpec = tSaup
				Exit For
			End If
		Next
		cmbSaup.Text = strSpec

		' With fewer than two choices the combo is locked, and an empty choice defaults to
		' business 01.
		If cmbSaup.Items.Count < 2 Then
			cmbSaup.Enabled = False
			If cmbSaup.Text = "" Then
				cmbSaup.Text = "01 사업자"
			End If
		End If
	End Sub

	''' <summary>
	''' Called from outside the form; it disables saving for Bu "11" users whose Jinchal is not
	''' "00".
	''' </summary>
	Public Sub firstSetting()
		If Trim(mUsrR.Bu) = "11" And Trim(mUsrR.Jinchal) <> "00" Then '입원계 조제담당
			btnSave.Enabled = False
		End If
	End Sub

	Private Sub sprVerbal_CellClick(sender As Object, e As CellClickEventArgs) Handles sprVerbal.CellClick
		If e.ColumnHeader Then
			With sprVerbal.Sheets(0)
				' Clicking the header of the check column C toggles every row; other header clicks
				' do nothing.
				If e.Column = .Columns("C").Index Then
					CheckAll_SpreadHeader(sprVerbal, e)
				End If
			End With
			Exit Sub
		End If

		' A right-click first makes the clicked cell active, so the menu items act on that row.
		If e.Button = MouseButtons.Right And e.Row > -1 Then
			SetActiveCell_RClick(sprVerbal, e)
			ctms.Show(Cursor.Position)
		End If
	End Sub

	Private Sub cmbSaup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSaup.SelectedIndexChanged
		If FormLoadChk = False Then
			Return
		End If
		Dim tNum As Integer = Val(Strings.Left(cmbSaup.Text, 2))
		' The business's kSetup11 flag switches the form into or out of Hanbang mode before
		' reloading.
		If WKSREC(tNum).kSetup11 = "Y" Then '한방
			Hanbang = True
		Else
			Hanbang = False
		End If
		ListLoad()
	End Sub

	Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
		ListLoad()
	End Sub

	Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
		' BatchVerbalSave runs through Transaction on myCon, so all of its updates go through that
		' call.
		Transaction(myCon, AddressOf BatchVerbalSave)
	End Sub

	''' <summary>
	''' Signs the ticked orders of the grid (VerbalOrderSave) for the business chosen in cmbSaup, then
	''' lists again, so the signed orders leave the list.
	''' </summary>
	Private Sub BatchVerbalSave()
		Dim tSaup As String = Strings.Left(cmbSaup.Text, 2)
		If Not IsNumeric(tSaup) Then
			Msg("사업자를 선택하세요.!!", MessageBoxButtons.OK, 1, "")
			Exit Sub
		End If
		VerbalOrderSave(tSaup)
		ListLoad()
	End Sub

	''' <summary>
	''' Stamps the header with the current time in yyyyMMddHHmmss form, the sign key and the user
	''' ID.
	''' </summary>
	Private Sub JrUpdate(jrTbl As String, jrAuto As Long)
		Dim Query As String = String.Format(vbCrLf &
"UPDATE {0} Set " & vbCrLf &
"jr_docdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), " & vbCrLf &
"jr_docsign = '{1}', " & vbCrLf &
"jr_docuser = '{2}' " & vbCrLf &
 "WHERE jr_auto = {3} ", jrTbl, SqlText(EMRSignAuto), SqlText(mUsrR.ID), jrAuto)
		My_EXECUTE(myCon, Query, DBNAME)
	End Sub

	''' <summary>
	''' Signs each row whose column C is ticked. The header is updated when it was unsigned at load
	''' time; in joined mode, the order line and its sy rows are updated as well.
	''' </summary>
	Private Sub VerbalOrderSave(Saup As String)
		Dim sv As SheetView = sprVerbal.Sheets(0)

		With sv
			Dim i As Integer
			Dim Query As String
			Dim jrBack As Double

			' The loop stops at the last row holding data, so empty trailing rows are never read.
			For i = 0 To .GetLastNonEmptyRow(NonEmptyItemFlag.Data)
				Dim JR As jrRecord = CellX(sv, i, 0).Tag
				Dim JY As jyRecord = CellX(sv, i, 1).Tag
				' Table names take the yyyyMM prefix of the header date, which matches the monthly
				' naming used by the list queries.
				Dim jrTbl As String = String.Format("jr{0}", Strings.Left(JR.Ymd, 6))
				Dim jyTbl As String = String.Format("jy{0}", Strings.Left(JR.Ymd, 6))
				Dim syTbl As String = String.Format("sy{0}", Strings.Left(JR.Ymd, 6))

				If CBool(sv.Cells(i, sv.Columns("C").Index).Value) Then
					If jrBack <> JR.Auto And JR.Auto <> 0 OrElse isOnlyJrSelected Then
						'jr_docuser, jr_docdate, jr_docsign 'EMRSignAuto 사인
						If JR.docUser = "" Then
							JrUpdate(jrTbl, JR.Auto)
						End If
					End If
					' In header-only mode the JY tag is Nothing, so it is read only inside this
					' branch.
					If isOnlyJrSelected = False Then
						If JY.Auto <> 0 Then
							'jy_docuser, jy_docdate, jy_docsign 'EMRSignAuto 사인
							Query = " UPDATE " & jyTbl & " SET "
							' Besides the sign fields, jy_etc17 is set to '1'.
							Query &= " jy_etc17 = '1', "
							Query &= " jy_docdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
							Query &= " jy_docsign = '" & SqlText(EMRSignAuto) & "', "
							Query &= " jy_docuser = '" & SqlText(mUsrR.ID) & "' "
							Query &= " WHERE jy_auto = " & JY.Auto & " "
							My_EXECUTE(myCon, Query, DBNAME)

							'sy_docuser, sy_docdate, sy_docsign 'EMRSignAuto 사인
							Query = " UPDATE " & syTbl & " SET "
							Query &= " sy_docdate = DATE_FORMAT(now(),'%Y%m%d%H%i%s'), "
							Query &= " sy_docsign = '" & SqlText(EMRSignAuto) & "', "
							Query &= " sy_docuser = '" & SqlText(mUsrR.ID) & "' "
							Query &= " WHERE sy_jyauto = " & JY.Auto & " "
							My_EXECUTE(myCon, Query, DBNAME)
						End If
					End If
				End If

			Next
		End With
	End Sub

	Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
		' Reloading discards all ticks.
		sprVerbal.Sheets(0).RowCount = 0
		ListLoad()
	End Sub

	Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
		Me.Close()
	End Sub

	Private Sub frmBatchVerbal_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
		Me.Dispose()
	End Sub

	''' <summary>
	''' With Blocked and no block selection, only the active row is set. Otherwise each row is set,
	''' limited to those selected in the active column when Blocked, and to matching charts when a
	''' Chart is given.
	''' </summary>
	Private Sub SpreadSelect(bool As Boolean, Optional Chart As String = "", Optional Blocked As Boolean = False)
		With sprVerbal.Sheets(0)
			If Blocked AndAlso Not IsBlockedSpread(sprVerbal, 0) Then
				.Cells(.ActiveRowIndex, .Columns("C").Index).Value = bool
				Exit Sub
			End If

			For i As Integer = 0 To .RowCount - 1
				If Chart <> "" Then
					Dim tChart As String = Trim(.Cells(i, .Columns("Chart").Index).Value)
					If Chart <> tChart Then
						Continue For
					End If
				End If
				If Blocked Then
					If .IsSelected(i, .ActiveColumnIndex) Then
						.Cells(i, .Columns("C").Index).Value = bool
					End If
				Else
					.Cells(i, .Columns("C").Index).Value = bool
				End If

			Next
		End With
	End Sub

	Private Sub 전체선택_Click(sender As Object, e As EventArgs) Handles 전체선택.Click
		SpreadSelect(True)
	End Sub

	Private Sub 전체선택취소_Click(sender As Object, e As EventArgs) Handles 전체선택취소.Click
		SpreadSelect(False)
	End Sub

	''' <summary>
	''' One handler serves both the select and deselect items; the sender's name decides the value.
	''' The chart comes from the active row.
	''' </summary>
	Private Sub 환자별선택_Click(sender As Object, e As EventArgs) Handles 환자별선택.Click, 환자별선택취소.Click
		Dim selectedChart As String = ""
		With sprVerbal.Sheets(0)
			selectedChart = Trim(.Cells(.ActiveRowIndex, .Columns("Chart").Index).Value)
		End With
		SpreadSelect(IIf(sender.Name = 환자별선택.Name, True, False), selectedChart)
	End Sub

	Private Sub 블럭선택_Click(sender As Object, e As EventArgs) Handles 선택.Click
		SpreadSelect(True, "", True)
	End Sub

	Private Sub 블럭선택취소_Click(sender As Object, e As EventArgs) Handles 선택취소.Click
		SpreadSelect(False, "", True)
	End Sub

	''' <summary>
	''' Yields one date per month, always at least one. Ascending order starts from the start date's
	''' day; descending order starts from the end date. getDate is called with Date.MinValue as its
	''' second argument.
	''' </summary>
	Public Iterator Function DateLoop1Month(sYmd As String, eYmd As String, Optional desc As Boolean = False) As IEnumerable(Of Date)
		Dim startDate As Date = getDate(sYmd, Date.MinValue)
		Dim endDate As Date = getDate(eYmd, Date.MinValue)
		If desc Then
			Dim descDate As Date = endDate
			Do
				Yield descDate
				descDate = descDate.AddMonths(-1)
			Loop Until String.Format("{0:yyyyMM}", descDate) < String.Format("{0:yyyyMM}", startDate)
		Else
			Dim ascDate As Date = startDate
			Do
				Yield ascDate
				ascDate = ascDate.AddMonths(1)
			Loop While String.Format("{0:yyyyMM}", ascDate) <= String.Format("{0:yyyyMM}", endDate)
		End If
	End Function
End Class
