' Builds a ward order report in the spread sheet over a date range, in two phases within one loop.
' Phase one steps one day at a time from the start date to the end date and gathers joined order
' records from that day's monthly jr/jy tables. Phase two runs once, after the day pointer passes
' the end date. It loads the code, price, doctor and flat-rate lookups, sorts the records, and
' writes one grid row per record with a computed unit price. Both phases check _isSearching, so
' clearing it stops the collection or the row writing.
Imports pelnodexCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModels
Imports pelnodexModComSpread
Imports FarPoint.Win
Imports FarPoint.Win.Spread

Partial Public Class frmDaysWardRecord
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Async so that each day's await can return to the message loop, which repaints the progress
    ''' bar and lets _isSearching be cleared mid-run.
    ''' </summary>
    Private Async Function jyRead() As Task
        spr_jyRead.Sheets(0).RowCount = 0

        Dim isOverlap = chkOverlap.Checked

        ' Formatting to a date string and converting back drops any time part, so the day count
        ' and AddDays steps work on whole days.
        Dim sDate = CDate(Format(SearchDateInput.Value, "yyyy-MM-dd"))
        Dim eDate = CDate(Format(dt_Eymd.Value, "yyyy-MM-dd"))
        Dim nowDate = sDate
        ' HANBANG chooses the data directory root; the business unit Saup is appended to either
        ' one.
        Dim jrPath As String = IIf(HANBANG, WSREC.MisDir, WSREC.JinryoDir) & Saup

        ' A selection whose value is not positive becomes an empty string, so no single room value
        ' is passed to the query.
        Dim jr_jinchal = CStr(com_jinchal.SelectedValue)
        If Val(jr_jinchal) <= 0 Then jr_jinchal = ""

        Dim 지정병동 = ""
        If Val(com_bydong.SelectedValue) > 0 Then
            지정병동 = stationSeek(com_bydong.SelectedValue)
        End If

        Dim jrDp As String() = Nothing
        Dim jrHcode As String() = Nothing
        Dim 펄스 As String = If(chkPulv.Checked, "1", "")
        ' A blank text box leaves the array Nothing; otherwise the text is split on commas without
        ' trimming each item.
        If Trim(drtxtDp.Text) <> "" Then jrDp = Split(drtxtDp.Text, ",")
        If Trim(drtxthCode.Text) <> "" Then jrHcode = Split(drtxthCode.Text, ",")

        ' The range is inclusive, e.g. the 1st to the 10th gives 10 days; an end date before the
        ' start gives zero or less.
        Dim 일수 As Integer = CInt((eDate - sDate).TotalDays + 1)
        Dim 처리건수 = 0
        Dim 처리행수 = 0

        Dim jList As New JinryoWardRecordList

        Do While _isSearching

            ' Tables are split by month, so crossing into a new month switches both names, e.g. a
            ' day in March 2024 reads jr202403 and jy202403.
            Dim jrTable = "jr" & Format(nowDate, "yyyyMM")
            Dim jyTable = "jy" & Format(nowDate, "yyyyMM")

            처리건수 += 1
            ' Percent of days processed, e.g. the 3rd of 10 days gives 30; with no positive day
            ' count it shows 100 instead of dividing by zero.
            Dim calc = If(일수 > 0, Math.Round((처리건수 / 일수 * 100), 0), 100.0)
            Bar.Value = calc
            Bar.Text = $"{nowDate:yyyy년 MM월 dd일} 자료 수집 중..({calc}%)"

            Await Task.Delay(1)

            ' A month whose jr or jy table is missing is skipped a day at a time, so its days add
            ' no records.
            If TableManagement.Instance.Exists(jrPath, jrTable) = False OrElse TableManagement.Instance.Exists(jrPath, jyTable) = False Then
                nowDate = nowDate.AddDays(1)
            Else
                Dim wardModels = JinryoJoinedRepository.GetJinryoWardRecords(jrPath, jrTable, jyTable, Saup, nowDate.ToString("yyyyMMdd"), jr_jinchal, chk_DC.Checked, sChart, chkSelf.Checked, chkNotJisi.Checked, jrDp, jrHcode, 펄스, 지정병동)

                jList.AddRange(wardModels)

                nowDate = nowDate.AddDays(1)
            End If

            ' While days remain, go on collecting; the code below runs only after the last day has
            ' been read.
            If eDate >= nowDate Then Continue Do

            ' With no records collected the loop ends, leaving the grid empty.
            If Not jList.Any Then Exit Do

            ' Distinct order codes seed the code lookups, so each query covers only codes that
            ' appear in the results.
            Dim ysCodes = jList.GroupBy(Function(m) m.Jy.Yscode).Select(Function(m) m.Key).ToArray()

            Dim clsCalculate As Object = DllRef("pelnodexCalculate.dll", "clsCalculate")
            Dim base114 As Object = clsCalculate.baseCodeMake("114")
            Dim base251 As Object = clsCalculate.baseCodeMake("251")
            Dim findYs As New YsData.Find
            findYs.SetFromQuery("ys_code, ys_yakgu, ys_etc4")
            findYs.SetCodeArray(ysCodes)
            Dim findYs2 As New YsData.Find
            findYs2.SetFromQuery("ys_code, ys_yakgu, ys_notjumsu")
            findYs2.SetCodeArray(ysCodes)

            ' The price lookup also needs the two base codes, whose day prices feed the
            ' calculation as base114 and base251.
            Dim codes As List(Of String) = ysCodes.ToList()
            codes.AddRange({CStr(base114), CStr(base251)})

            Dim findJk As New JkData.Find
            findJk.SetFromQuery("jk_code, jk_ymd, jk_bodanga, jk_ildanga, jk_jbdanga, jk_bogasan, jk_jbgasan, jk_sjgasan")
            findJk.SetCodeArray(codes.ToArray())

            Dim dic정액 = clsIt.GetDictOf정액()
            Dim dic특정 = clsIt.GetDictOf특정구분()
            ' The flat-rate finder spans the whole search range and is queried per row by chart,
            ' type and date.
            Dim findJeong = New 정액(sDate.ToString("yyyyMMdd"), eDate.ToString("yyyyMMdd"))

            Dim findDoctor As New DoctorData.Find
            findDoctor.SetData()

            With spr_jyRead.Sheets(0)
                Dim jyRow As Integer = -1
                Dim 전체건수 As Integer = jList.Count
                Dim oldChart As String = ""
                Dim chkChart As String = ""
                Dim bsCode As String = ""
                Dim oldjinchal As String = ""
                Dim oldYmd As String = ""

                Dim reposi As New JyRepository(jrPath)
                Dim sortFlag = True
                ' sortFlag is always True, so this picks sort key 2 or 3 from whichever radio
                ' button is checked, falling back to 1.
                If sortFlag = rb_sort2.Checked Then
                    jList.Sort(2)
                ElseIf sortFlag = rb_sort3.Checked Then
                    jList.Sort(3)
                Else
                    jList.Sort(1)
                End If

                Dim jrList As RowContext = Nothing

                For Each record In jList
                    ' Each row context is built from the previous one, so the chain follows the
                    ' sorted record order.
                    jrList = New RowContext(jrList)
                    처리행수 += 1
                    ' Stopping mid-write jumps past row trimming straight to cleanup.
                    If _isSearching = False Then GoTo 수집종료

                    Dim rowData = record.ToDataRecord(Format(SearchDateInput.Value, "yyyyMMdd"))

                    modCommon.DoEvents(500)

                    spr_jyRead.SuspendLayout()
                    jrList.bilto = record.Jy.Bilto

                    Dim 검 = record.Jy.Gschk

                    Dim lastDate As String = Nothing
                    Dim 처방변경일 As String = Nothing


                    ' With the end-order filter on, the row is kept only if its last order date
                    ' equals the chosen date. A skipped row jumps to the progress update before
                    ' jyRow advances, so no blank row is left. The next order date is looked up
                    ' only when a filter date is set.
                    If chkEndOrder.Checked Then
                        lastDate = reposi.GetLastYmdOfOrder(getDate(rowData.OrderDay, Date.MinValue), record.Other.Lastday, rowData)

                        If dteEndOrder.EditValue IsNot Nothing Then
                            If lastDate <> dteEndOrder.DateTime.ToString("yyyyMMdd") Then GoTo 진행률
                            처방변경일 = reposi.GetYmdOfNextOrder(lastDate, rowData)
                        End If
                    End If


                    Dim findInfo As YsModel

                    ' HANBANG rows take the non-score flag from ys_notjumsu, others from ys_etc4;
                    ' the chosen model supplies yakgu and that flag to the price calculation.
                    If HANBANG Then
                        findYs2.SetData(HANBANG)
                        findInfo = findYs2.GetModel(rowData.ysCode)
                    Else
                        findYs.SetData(HANBANG)
                        findInfo = findYs.GetModel(rowData.ysCode)
                    End If


                    findJk.SetData(HANBANG)
                    Dim jkModel = findJk.GetModel(rowData.ysCode, rowData.Ymd)
                    Dim jk114Model = findJk.GetModel(CStr(base114), rowData.Ymd)
                    Dim jk251Model = findJk.GetModel(CStr(base251), rowData.Ymd)

                    Dim jhDanga As Double
                    Dim gsDanga As Double

                    ' The price column follows the insurance type. Type 06 reads ildanga, 07 reads
                    ' jbdanga, and any other type reads bodanga. The same column is read for the
                    ' order code and for both base codes.
                    Select Case rowData.yuhyung
                        Case "06"
                            Double.TryParse(jkModel.ildanga, rowData.danga)
                            Double.TryParse(jk114Model.ildanga, jhDanga)
                            Double.TryParse(jk251Model.ildanga, gsDanga)
                        Case "07"
                            Double.TryParse(jkModel.jbdanga, rowData.danga)
                            Double.TryParse(jk114Model.jbdanga, jhDanga)
                            Double.TryParse(jk251Model.jbdanga, gsDanga)
                        Case Else
                            Double.TryParse(jkModel.bodanga, rowData.danga)
                            Double.TryParse(jk114Model.bodanga, jhDanga)
                            Double.TryParse(jk251Model.bodanga, gsDanga)
                    End Select

                    ' Gu overrides the type choice: 8 or 9 forces a zero base price, and 2 always
                    ' uses ildanga.
                    Select Case rowData.Gu
                        Case "8", "9"
                            rowData.danga = 0
                        Case "2"
                            Double.TryParse(jkModel.ildanga, rowData.danga)
                    End Select

                    ' The surcharge column is chosen separately: type 08 uses sjgasan here
                    ' although its price above came from bodanga.
                    Dim 가산 As String
                    Select Case rowData.yuhyung
                        Case "07"
                            가산 = jkModel.jbgasan
                        Case "08"
                            가산 = jkModel.sjgasan
                        Case Else
                            가산 = jkModel.bogasan
                    End Select

                    ' The sheet grows in blocks of 100 rows and is trimmed after the loop.
                    jyRow += 1
                    If jyRow >= .RowCount Then
                        .RowCount += 100
                    End If

                    Dim chk As String = rowData.Chart & rowData.bsCode
                    ' When chart plus room changes, a double blue border is drawn on the previous
                    ' row to separate the groups.
                    If oldChart <> chk AndAlso jyRow > 0 Then
                        BorderSet(spr_jyRead.Sheets(0), jyRow - 1, 0, jyRow - 1, .ColumnCount - 1, New ComplexBorderSide(ComplexBorderSideStyle.DoubleLine, Color.DeepSkyBlue), False, False, False, True)
                    End If


                    ' Patient columns are written only on a new chart unless overlap is checked. A
                    ' new chart clears the remembered room, date and doctor, so those columns
                    ' repeat for the new patient. A new date likewise clears the room.
                    If isOverlap OrElse chkChart <> rowData.Chart Then
                        .Cells(jyRow, .Columns("차트번호").Index).Value = rowData.Chart
                        .Cells(jyRow, .Columns("수진자명").Index).Value = rowData.Suname
                        .Cells(jyRow, .Columns("성/나이").Index).Value = rowData.Sex & "/" & rowData.Age
                        oldjinchal = ""
                        bsCode = ""
                        oldYmd = ""
                    End If

                    If isOverlap OrElse oldYmd <> rowData.Ymd Then
                        .Cells(jyRow, .Columns("일자").Index).Value = Format(Val(rowData.Ymd), "0000-00-00")
                        bsCode = ""
                    End If

                    .Cells(jyRow, .Columns("처방종료일").Index).Value = sFormat(lastDate, "0000-00-00")
                    .Cells(jyRow, .Columns("다음처방일").Index).Value = sFormat(처방변경일, "0000-00-00")


                    If isOverlap OrElse oldjinchal <> rowData.Jinchal Then
                        .Cells(jyRow, .Columns("진료실").Index).Value = rowData.Jinchal & " " & findDoctor.GetDoctorModel(rowData.Jinchal, rowData.Ymd).myung
                    End If

                    If isOverlap OrElse bsCode <> rowData.bsCode Then
                        ' Takes characters 4 to 7 of the room code, e.g. a code whose 4th to 7th
                        ' characters are 0123 shows as 0123호.
                        Dim 호실 As String = IIf(rowData.bsCode <> "", Mid(rowData.bsCode, 4, 4) & "호", "")
                        .Cells(jyRow, .Columns("병실").Index).Value = 호실
                    End If

                    ' The group key and remembered values are updated after the cells are written,
                    ' so each comparison sees the previous row.
                    oldChart = rowData.Chart & rowData.bsCode

                    chkChart = rowData.Chart
                    oldYmd = rowData.Ymd
                    oldjinchal = rowData.Jinchal
                    bsCode = rowData.bsCode

                    rowData.jyGubun = EMR인증.JyGubun.GetText(rowData.jyGubun, Nothing, rowData.hCode, rowData.mCode, rowData.ysCode)

                    .Cells(jyRow, .Columns("코드").Index).Value = rowData.ysCode
                    .Cells(jyRow, .Columns("명칭").Index).Value = rowData.Myung
                    .Cells(jyRow, .Columns("일투").Index).Value = Format(rowData.ilto, "#,##0.00##")
                    .Cells(jyRow, .Columns("D").Index).Value = rowData.Haesu
                    .Cells(jyRow, .Columns("총투").Index).Value = rowData.Chongto
                    .Cells(jyRow, .Columns("용법").Index).Value = rowData.Yongbup
                    .Cells(jyRow, .Columns("구분").Index).Value = rowData.jyGubun
                    .Cells(jyRow, .Columns("참고사항").Index).Value = rowData.Chamgo
                    .Cells(jyRow, .Columns("처방의").Index).Value = findDoctor.GetDoctorModel(rowData.Jinchal, rowData.Ymd).name
                    .Cells(jyRow, .Columns("처방입력일시").Index).Value = getDate(rowData.inDate, Date.MinValue).ToString("yyyy-MM-dd HH:mm:ss")
                    .Cells(jyRow, .Columns("오더일자").Index).Value = Dtrim(rowData.OrderDay)
                    .Cells(jyRow, .Columns("항").Index).Value = rowData.hCode
                    .Cells(jyRow, .Columns("목").Index).Value = rowData.mCode

                    Dim 위탁기관기호 As String = Nothing
                    ' Only department type 04 looks up the contracted institution code and name;
                    ' for other rows the code stays Nothing in the price call.
                    If rowData.dpGubun = "04" Then
                        Dim dpName As String = Nothing
                        dpDataRead(rowData.dpGubun, rowData.dpCode, 위탁기관기호, dpName)
                        .Cells(jyRow, .Columns("위탁코드").Index).Value = rowData.dpCode
                        .Cells(jyRow, .Columns("위탁기관기호").Index).Value = 위탁기관기호
                        .Cells(jyRow, .Columns("위탁기관명칭").Index).Value = dpName
                    End If

                    ' The shown unit price comes from the late-bound calculator, not from
                    ' rowData.danga directly. The amount column still shows the stored amount.
                    Dim calculate = clsCalculate.dangaCalculate(sDanga:=rowData.danga, Ymd:=rowData.Ymd, Yakgu:=findInfo.yakgu, NotJumsu:=If(HANBANG, findInfo.notjumsu, findInfo.etc4), hCode:=rowData.hCode, mCode:=rowData.mCode, Gasan:=가산, base114:=jhDanga, base251:=gsDanga, dpGubun:=rowData.dpGubun, dpCode:=rowData.dpCode, dpYoyangKiho:=위탁기관기호, jumDanga:=Nothing)
                    Dim 단가 = calculate
                    .Cells(jyRow, .Columns("단가").Index).Value = Format(단가, "#,##0")
                    .Cells(jyRow, .Columns("금액").Index).Value = Format(rowData.Kumak, "#,##0")
                    .Cells(jyRow, .Columns("액팅여부").Index).Value = jrList.음영처리()
                    .Cells(jyRow, .Columns("검").Index).Value = 검

                    Dim m = findJeong.GetModel(Saup, rowData.Chart, rowData.yuhyung, rowData.Ymd)
                    Dim t As String = Nothing

                    ' A flat-rate or special-category label is written only when its code is
                    ' numerically positive and found in its dictionary, as code followed by text.
                    If Val(m.etc4) > 0 Then
                        If dic정액.TryGetValue(m.etc4, t) Then
                            .Cells(jyRow, .Columns("정액").Index).Value = $"{m.etc4} {t}"
                        End If
                    End If
                    If Val(m.etc9) > 0 Then
                        If dic특정.TryGetValue(m.etc9, t) Then
                            .Cells(jyRow, .Columns("특정구분").Index).Value = $"{m.etc9} {t}"
                        End If
                    End If

                    ' A name without a code gets a different text colour; Gu M (either case)
                    ' shades the code-to-notes cells.
                    If rowData.ysCode = "" And rowData.Myung <> "" Then .Cells(jyRow, .Columns("명칭").Index).ForeColor = ColorTranslator.FromOle(&H8000)
                    If UCase(rowData.Gu) = "M" Then
                        .Cells(jyRow, .Columns("코드").Index, jyRow, .Columns("참고사항").Index).BackColor = ColorTranslator.FromOle(&HC0E0FF)
                    End If

진행률:
                    ' Row progress, e.g. 37 of 200 rows gives 18, since Int drops the fraction;
                    ' the bar is touched only when the value changes.
                    Dim percent As Integer = Int(처리행수 / 전체건수 * 100)
                    If percent <> Bar.Value Then
                        Bar.Value = percent
                        Bar.Text = Bar.Value & " %"
                    End If
                    spr_jyRead.ResumeLayout()
                Next

                ' Removes the unused rows added in blocks of 100, keeping up to the last row with
                ' data.
                .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
            End With

수집종료:
            ' Reached after a normal finish or a stop; both paths dispose the doctor lookup,
            ' resume layout and leave the loop.
            findDoctor.Dispose()
            spr_jyRead.ResumeLayout()
            Exit Do
        Loop
    End Function
End Class
