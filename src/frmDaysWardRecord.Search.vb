' Loads inpatient records into the ward form's grids. SprDisplay_ProgressNote reads progress-note
' rows from a data reader and appends them to the order-record sheet, showing chart, name, date
' and room only where they change unless the overlap box is checked. The nested 정액 class loads
' qualifying ich rows for a date range once and then answers per-patient, per-date lookups from
' memory with a cache. mSearch routes a search to the reader that matches the selected tab and
' locks the buttons while it runs.
Imports System.Windows.Forms
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient
Imports System.Data
Imports calbeLor.ScanFile
Imports pelnodexModCommon
Imports pelnodexModCommon.BDate

Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon.clsSqlHandler
Imports pelnodexModCommon.GridHandler

Imports pelnodexModComRecord
Imports pelnodexModComRecord.clsCommon
Imports pelnodexModComSpread.modComSpread

Partial Public Class frmDaysWardRecord
    Inherits DevComponents.DotNetBar.OfficeForm

#Region "입원환자"

    ''' <summary>
    ''' Appends rows after any already on the sheet. When keywords are given, the note text is
    ''' turned into RTF with those words highlighted in yellow.
    ''' </summary>
    Private Sub SprDisplay_ProgressNote(dR As MySqlDataReader, Optional ListKeyword As List(Of String) = Nothing)
        spr_pgNoteReadB.SuspendLayout()

        ' When checked, every row repeats the chart, name, age, date and room cells; otherwise
        ' they appear only on the first row of a run.
        Dim isOverlap = chkOverlap.Checked

        Dim lastData As New DataRecord

        Dim sheet As SheetView = spr_pgNoteReadB.Sheets(0)

        ' Turns an HHmm string into HH:mm, so "0930" becomes "09:30".
        Dim strEmrTime =
            Function(tTimeStr As String) As String
                Return Strings.Left(tTimeStr, 2) & ":" & Mid(tTimeStr, 3, 2)
            End Function

        With sheet
            Dim iRow As Integer = .RowCount

            Do While dR.Read

                ' Grows the sheet in blocks of 100 rows; the spare rows are cut off after the
                ' loop.
                If iRow >= .RowCount Then .RowCount += 100


                Dim data As New DataRecord

                'PrimaryKey
                data.Auto = dR!prog_auto

                data.Chart = Trim(dR!prog_chart & "")

                data.Ymd = Trim(dR!prog_ymd & "")
                data.weibgu = Trim(dR!prog_weibgu & "")
                data.yuhyung = dR!prog_yuhyung
                data.Jinchal = dR!prog_jinchal
                data.dup = dR!prog_dup
                data.Time = Trim(dR!prog_time & "")
                If ListKeyword IsNot Nothing AndAlso ListKeyword.Count > 0 Then
                    data.Myung = clsSelectionTextColor.GetRTF_FromText(RTrim(dR!prog_progress & ""), ListKeyword.ToArray, Nothing)
                Else
                    data.Myung = Trim(dR!prog_progress & "")
                End If

                Dim strRtf As String = Trim(dR!prog_rtf & "")

                data.User = Trim(dR!prog_username & "")

                data.Suname = Trim(dR!wj_suname & "")
                data.Sex = Trim(dR!wj_sex & "")

                data.birthDay = Trim(dR!wj_birthday & "")

                ' Age is computed against the search date, and only its first three characters are
                ' parsed by Val.
                data.Age = Val(Mid(modCommon.AgeCalculate(Format(SearchDateInput.Value, "yyyyMMdd"), data.birthDay), 1, 3))

                Dim strBsCode = dR!BscodeJinchal & ""
                data.bsCode = Trim(Strings.Left(strBsCode, 9))


                ' Only characters 4 to 7 of the code are shown, so "ABC1203" displays as "1203 호".
                Dim strDisplayBscode = Mid(data.bsCode, 4, 4)

                ' On a new chart, a bottom border is drawn under the previous row to separate
                ' patients, and lastData is reset so the date and room are shown again for this
                ' patient.
                If isOverlap OrElse lastData.Chart <> data.Chart Then
                    If lastData.Chart <> data.Chart Then
                        If iRow > 0 Then
                            pelnodexModComSpread.modComSpread.BorderSet(sheet, iRow - 1, 0, iRow - 1, .ColumnCount - 1, Nothing, False, False, False, True)
                        End If
                        lastData = New DataRecord
                    End If
                    .Cells(iRow, .Columns("차트번호").Index).Value = data.Chart
                    .Cells(iRow, .Columns("수진자명").Index).Value = data.Suname
                    .Cells(iRow, .Columns("성/나이").Index).Value = data.Sex & "/" & data.Age
                End If

                If isOverlap OrElse lastData.Ymd <> data.Ymd Then
                    .Cells(iRow, .Columns("일자").Index).Value = Format(Val(data.Ymd), "0000-00-00")
                End If

                ' Compares against the four-character display form stored in lastData below, not
                ' the full code.
                If isOverlap OrElse lastData.bsCode <> strDisplayBscode Then
                    .Cells(iRow, .Columns("병실").Index).Value = If(data.bsCode <> "", strDisplayBscode & " 호", "")
                End If

                lastData.Ymd = data.Ymd
                lastData.Chart = data.Chart
                lastData.bsCode = strDisplayBscode

                .Cells(iRow, .Columns("시간").Index).Value = strEmrTime(data.Time)

                If ListKeyword IsNot Nothing AndAlso ListKeyword.Count > 0 Then
                    ' The stored RTF is preferred over the plain text whenever it is present, in
                    ' both the highlighted and plain branches.
                    .Cells(iRow, .Columns("명칭").Index).Value = If(strRtf = "", clsSelectionTextColor.GetRTF_FromRTF(data.Myung, ListKeyword.ToArray, Color.Yellow),
                                                                                 clsSelectionTextColor.GetRTF_FromRTF(strRtf, ListKeyword.ToArray, Color.Yellow))
                Else
                    .Cells(iRow, .Columns("명칭").Index).Value = If(strRtf = "", data.Myung, strRtf)
                End If

                .Cells(iRow, .Columns("작성자").Index).Value = data.User

                ' Adds 5% to the fitted height so multi-line notes are not clipped.
                .Rows(iRow).Height = .Rows(iRow).GetPreferredHeight() * 1.05

                iRow += 1
            Loop

            ' Drops the unused pre-allocated rows by cutting the sheet back to the last row that
            ' holds data.
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With

        spr_pgNoteReadB.ResumeLayout()

    End Sub


    ''' <summary>
    ''' Rows from ich with ch_etc4 above '0' whose admission and start dates fall on or before the
    ''' range end and whose end date is empty or on or after its start. An empty end date becomes
    ''' '99991231', so open-ended rows pass the later ch_endymd &gt;= ymd filter as ongoing.
    ''' </summary>
    Private Class 정액
        Private _dataTable As DataTable
        Private _ichModelCache As New Dictionary(Of String, IchModel)

        Sub New(sYmd As String, eYmd As String)
            Dim safeSYmd As String = MySqlHelper.EscapeString(sYmd & "")
            Dim safeEYmd As String = MySqlHelper.EscapeString(eYmd & "")

            Dim strSQL As String
            strSQL = $"
SELECT ch_auto, ch_saup, ch_chart, ch_yuhyung, ch_ibymd, ch_startymd, IF(ch_endymd = '', '99991231', ch_endymd) ch_endymd, ch_etc4, ch_jabo, ch_etc9 
FROM ich 
WHERE ch_etc4 > '0'
AND ch_ibymd <= '{safeEYmd}'
AND ch_startymd <= '{safeEYmd}' 
AND (ch_endymd >= '{safeSYmd}' OR ch_endymd = '') "

            _dataTable = My_SELECT(myCon, strSQL, WSREC.DBDir)
            ' The composite key includes ch_auto, so rows that share every other field stay
            ' distinct.
            _dataTable.PrimaryKey = {_dataTable.Columns("ch_saup"), _dataTable.Columns("ch_chart"), _dataTable.Columns("ch_yuhyung"), _dataTable.Columns("ch_ibymd"), _dataTable.Columns("ch_startymd"), _dataTable.Columns("ch_endymd"), _dataTable.Columns("ch_auto")}

        End Sub
        ''' <summary>
        ''' Returns the matching row with the latest ch_startymd among those active on ymd with
        ''' ch_jabo below '1'. Only hits are cached; a miss returns an empty IchModel and filters
        ''' the table again on every later call with the same key.
        ''' </summary>
        Function GetModel(saup As String, chart As String, yuhyung As String, ymd As String) As IchModel
            Dim key = $"{saup}|{chart}|{yuhyung}|{ymd}"
            If _ichModelCache.ContainsKey(key) Then
                Return _ichModelCache(key)
            Else
                Dim m As New IchModel
                Dim v = _dataTable.Select($"
ch_saup = '{saup}' 
AND ch_chart = '{chart}' 
AND ch_yuhyung = '{yuhyung}' 
AND ch_ibymd <= '{ymd}' 
AND ch_startymd <= '{ymd}' 
AND ch_endymd >= '{ymd}'
AND ch_jabo < '1' ", "ch_startymd DESC")

                If v.Length > 0 Then
                    m = New IchModel(v(0))
                    _ichModelCache.Add(key, m)
                End If
                Return m
            End If
        End Function
        ''' <summary>
        ''' Clears the table, so every GetModel call has to come before Dispose.
        ''' </summary>
        Sub Dispose()
            _dataTable.Dispose()
            _dataTable = Nothing

        End Sub

    End Class
    Private Structure dpRecord
        Dim Code As String
        Dim Myung As String
        Dim Yoyangkiho As String

        ''' <summary>
        ''' Gives the code and name separated by a space, as shown where the record is displayed as
        ''' text.
        ''' </summary>
        Public Overrides Function ToString() As String
            Return Code & " " & Myung
        End Function
    End Structure

    ''' <summary>
    ''' Does nothing except toggle the buttons unless start is set. Only the prescription tab is
    ''' awaited; the other readers run synchronously and get Date.MinValue and Nothing where they
    ''' take dates and keywords.
    ''' </summary>
    Public Async Function mSearch() As Task
        VisibleSheetColumns()
        buttonEnabled(False)

        If start Then
            Select Case Tab_DaysWard.SelectedTab.Text
                Case "처방내역"
                    Await jyRead()
                Case "PRN"
                    prnRead()
                Case "경과기록"
                    progressNoteReadA(spr_pgNoteReadA.Sheets(0), "A", Date.MinValue, Date.MinValue, Nothing)
                Case "의사지시기록"
                    progressNoteReadB(spr_pgNoteReadB.Sheets(0), "B", Date.MinValue, Date.MinValue, Nothing)
                Case "간호기록"
                    nsRead(Date.MinValue, Date.MinValue, Nothing)
                Case "Vital Sign"
                    vsRead()
                Case "PT경과기록"
                    ptProgressRead()
            End Select
        End If

        buttonEnabled(True)
    End Function


#End Region
End Class
