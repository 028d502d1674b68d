' Loads order history into the history spreadsheet and fills drug codes into the entry
' spreadsheet. GetDDYmdList picks up to 20 order dates from an order-detail table.
' HistoryLoadWithSMH or HistorySearch_Previous then queries those dates and writes grouped rows: a
' header row each time the business/visit/chart/type/session/date key changes, followed by one row
' per order line. HistoryLoadWithSMH also joins per-month records and self-medicine history.
' YsCodeInsert checks a code against its effective dates and passes its defaults to CodeInsert,
' calling SpreadLineClear to clear the target row when the code is not current.
Option Explicit On
Imports ConvenientLib.Extensions
Imports pelnodexControls
Imports pelnodexModels
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports FarPoint.Win.Spread
Imports MySql.Data.MySqlClient


Partial Public Class frmSelfMedicine
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Row is the index of the last row already written, and each line written first advances it,
    ''' so -1 starts at row 0. SMHDataModel is one instance reused for every result, which is what
    ''' lets svKey carry the previous group key into the next iteration. ymdList must hold at least
    ''' one date, because the CTE's closing parenthesis is added only on its last item. whereQuery
    ''' is inserted verbatim after the date filter, so it must begin with AND or be empty.
    ''' </summary>
    Private Sub HistoryLoadWithSMH(ymdList As List(Of String), ddTable As String, whereQuery As String, Ymd As String, Row As Int32)
        Dim sqlString As String = ""
        Dim SMHDataModel As New SelfMedicineModel
        sqlString = "With All_JyData AS ("
        For i As Integer = 0 To ymdList.Count - 1
            Dim dayYmd As String = ymdList(i)
            ' Each date reads the month table named by the date's first six characters, prefixed
            ' by DBName and the current Saup; for example, a date 12345678 reads a table ending in
            ' .jy123456. Rows whose jy_dc is '1' are excluded.
            Dim jyTble As String = DBName & JinryoRecord.Saup & String.Format(".jy{0}", Strings.Left(dayYmd, 6))
            sqlString &= String.Format(" SELECT jy_ymd, jy_milto, jy_chart, jy_weibgu, jy_yuhyung, jy_ordernumber 
    FROM {0} 
    WHERE jy_dc <> '1'
    AND jy_ymd = '{1}'
    ", jyTble, dayYmd)

            ' The parts are joined with UNION ALL and the last one closes the CTE, so three dates
            ' give SELECT… UNION ALL SELECT… UNION ALL SELECT…).
            If i = ymdList.Count - 1 Then
                sqlString &= ")"
            Else
                sqlString &= " UNION ALL "
            End If
        Next

        ' Ties each order-detail line to its per-day record by date, sequence, chart, weibgu and
        ' yuhyung; only lines with a matching record survive the INNER JOIN.
        Dim onColumnsFromDd As String = "dd_ymd = jy_ymd 
AND dd_seq = jy_milto 
AND dd_chart = jy_chart 
AND dd_weibgu = jy_weibgu 
AND dd_yuhyung = jy_yuhyung "
        ' The LEFT JOIN keeps lines that have no self-medicine history, and their smh_ columns
        ' come back null. The sort puts the newest dates first and keeps equal keys adjacent,
        ' which the header logic below relies on.
        sqlString = String.Format(" {0}
SELECT DISTINCT dd_ymd, dd_weibgu, dd_yuhyung, dd_chart, 
    dd_chojae, dd_saup, dd_weibgu, dd_yuhyung, dd_jinchal,
    dd_ymd, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto,
    dd_yongbup, dd_chamgo, dd_hcode, dd_mcode, 
    smh_ordernumber, smh_symd, smh_eymd, smh_hospitalname, smh_yoyangkiho, smh_bigo, smh_user
FROM {1} 
INNER JOIN All_JyData
ON {2}
AND dd_ymd IN ('{3}')
{4}
LEFT JOIN selfmedicinehistory
ON jy_ordernumber = smh_ordernumber
AND jy_chart = smh_chart 
ORDER BY dd_ymd DESC, dd_yuhyung ASC, dd_jinchal ASC, dd_saup ASC, dd_dup ASC", sqlString, ddTable, onColumnsFromDd, Join(ymdList.ToArray, "','"), whereQuery)

        ' Maps each row into an OrderDetail and a SelfMedicineHistory, splitting the columns at
        ' smh_ordernumber, and pairs the two in an SMReadModel.
        Dim listData = modCommon.DpQuery(Of pelnodexModels.Cs2002.OrderDetail, pelnodexModels.Cs2002.SelfMedicineHistory, SMReadModel)(modCommon.myCon, sqlString, Function(Dd, SelfMedicineHistory) New SMReadModel With {.DD = Dd, .SMH = SelfMedicineHistory}, Nothing, "cs2002", "smh_ordernumber")

        sprHistory.SuspendLayout()
        For Each history In listData
            Dim ddData = history.DD
            Dim smhData = history.SMH
            Dim historySheet As SheetView = sprHistory.Sheets(0)
            ' Advances Row and grows the sheet when the new index is past the end; because the
            ' lambda captures Row, the code after it sees the increment.
            Dim addRow As VoidAction = Sub()
                                           Row += 1
                                           If historySheet.RowCount <= Row Then historySheet.RowCount = Row + 1
                                       End Sub
            SMHDataModel.Saup = ddData?.Saup
            ' Weibgu "1" is shown as 입원 and every other value as 외래, and it is this text, not the
            ' code, that goes into the group key.
            SMHDataModel.Weibgu = If(ddData.Weibgu = "1", "입원", "외래")
            SMHDataModel.Chart = ddData?.Chart
            SMHDataModel.Yuhyung = CodeMyungSeek("유형", ddData?.Yuhyung, False, "", False)
            SMHDataModel.Jinchal = ddData?.Jinchal
            SMHDataModel.Ymd = ddData?.Ymd
            SMHDataModel.ysCode = ddData?.Code
            SMHDataModel.ysMyung = ddData?.Myung
            ' Ilto, Haesu and Chongto fall back to 1 when the stored value is not numeric, such as
            ' an empty string.
            SMHDataModel.Ilto = 1.0
            If IsNumeric(ddData.Ilto) Then SMHDataModel.Ilto = CDec(ddData.Ilto)
            SMHDataModel.Haesu = 1
            If IsNumeric(ddData.Haesu) Then SMHDataModel.Haesu = CType(ddData.Haesu, Int32)
            SMHDataModel.Chongto = 1
            If IsNumeric(ddData.Chongto) Then SMHDataModel.Chongto = CType(ddData.Chongto, Int32)
            SMHDataModel.Yongbup = ddData?.Yongbup
            SMHDataModel.Chamgo = ddData?.Chamgo
            SMHDataModel.hCode = ddData?.Hcode
            SMHDataModel.mCode = ddData?.Mcode

            ' smhData is Nothing when the LEFT JOIN found no history, so these fields stay
            ' Nothing.
            SMHDataModel.SmhName = smhData?.HospitalName
            SMHDataModel.SmhYoyangkiho = smhData?.Yoyangkiho
            SMHDataModel.SmhBigo = smhData?.Bigo
            SMHDataModel.SmhOrderNumber = smhData?.OrderNumber
            SMHDataModel.SmhSymd = smhData?.Symd
            SMHDataModel.smhEymd = smhData?.Eymd
            SMHDataModel.smhUser = smhData?.User

            ' A blank hCode is looked up by hmCodeSeek from the drug code and mCode.
            If Trim(SMHDataModel.hCode) = "" Then SMHDataModel.hCode = hmCodeSeek(SMHDataModel.ysCode, SMHDataModel.mCode)
            ' Group key: for example, Saup 1, Weibgu 외래, Chart 77, a type name T, Jinchal 2 and
            ' Ymd 12345678 give "1외래77T212345678".
            SMHDataModel.inKey = Trim(SMHDataModel.Saup) & Trim(SMHDataModel.Weibgu) & Trim(SMHDataModel.Chart) & Trim(SMHDataModel.Yuhyung) & Trim(SMHDataModel.Jinchal) & Trim(SMHDataModel.Ymd)

            ' On a key change this writes a header row. The row spans every column and shows the
            ' date with dashes (12345678 becomes 1234-56-78), the type name, the session name and
            ' Saup, in bold on a green background. It stores "1" in 일자, where detail rows hold the
            ' date.
            If Not Trim(SMHDataModel.svKey) = Trim(SMHDataModel.inKey) Then
                addRow.Invoke()
                historySheet.AddSpanCell(Row, 0, 1, historySheet.ColumnCount)
                CellX(historySheet, Row, "코드").Value = Format(Val(SMHDataModel.Ymd), "0000-00-00") & "/" & SMHDataModel.Yuhyung & "/" &
                                                      jinchalMyungSeek(SMHDataModel.Jinchal, SMHDataModel.Ymd, "") &
                                                      "/" & SMHDataModel.Saup & "사업자"
                CellX(historySheet, Row, "코드").BackColor = ColorTranslator.FromOle(&HC0FFC0)
                CellX(historySheet, Row, "코드").Font = New Font("굴림", 9, FontStyle.Bold)
                CellX(historySheet, Row, "일자").Value = "1"
                SMHDataModel.svKey = Trim(SMHDataModel.inKey)
            End If
            ' Every result adds a detail row after any header. The font is set back to regular
            ' because a cell reused from an earlier, longer load may still carry bold header
            ' formatting.
            addRow.Invoke()

            CellX(historySheet, Row, "코드").Font = New Font("굴림", 9, FontStyle.Regular)
            CellX(historySheet, Row, "코드").Value = SMHDataModel.ysCode
            CellX(historySheet, Row, "약수가명칭").Value = SMHDataModel.ysMyung
            CellX(historySheet, Row, "일투").Value = Format(SMHDataModel.Ilto, "#,##0.0000")
            CellX(historySheet, Row, "D").Value = Format(SMHDataModel.Haesu, "#,##0")
            CellX(historySheet, Row, "총투").Value = Format(SMHDataModel.Chongto, "#,##0")
            CellX(historySheet, Row, "용법").Value = SMHDataModel.Yongbup
            CellX(historySheet, Row, "참고사항").Value = SMHDataModel.Chamgo
            CellX(historySheet, Row, "항").Value = SMHDataModel.hCode
            CellX(historySheet, Row, "목").Value = SMHDataModel.mCode
            CellX(historySheet, Row, "일자").Value = SMHDataModel.Ymd
            CellX(historySheet, Row, "종료일자").Value = SMHDataModel.smhEymd
            CellX(historySheet, Row, "병원명").Value = SMHDataModel.SmhName
            CellX(historySheet, Row, "요양기호번호").Value = SMHDataModel.SmhYoyangkiho
            CellX(historySheet, Row, "비고").Value = SMHDataModel.SmhBigo
            ' 입력자 shows the user id with its looked-up name, as id(name), and stays empty when no
            ' user was recorded.
            CellX(historySheet, Row, "입력자").Value = If(SMHDataModel.smhUser <> "", SMHDataModel.smhUser & "(" & userNameSeek(SMHDataModel.smhUser) & ")", "")
            CellX(historySheet, Row, "오더넘버").Value = SMHDataModel.SmhOrderNumber
        Next
        ' Trims the sheet to just past its last row with data, dropping leftover rows beyond what
        ' this load wrote.
        With sprHistory.Sheets(0)
            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With
        sprHistory.ResumeLayout()

    End Sub
    ''' <summary>
    ''' Writes the same grouped order lines as HistoryLoadWithSMH, but from the order-detail table
    ''' alone, without per-day records or self-medicine columns. Writing starts at row 0.
    ''' </summary>
    Private Sub HistorySearch_Previous(ymdList As List(Of String), ByVal ddTable As String, whereQuery As String)
        Dim Row As Integer = -1
        Dim sqlString As String = ""
        Dim Saup As String, Weibgu As String, Chart As String, Yuhyung As String, Jinchal As String, Ymd As String,
            ysCode As String, ysMyung As String
        Dim Ilto As Double
        Dim Haesu As Integer, Chongto As Integer
        Dim Yongbup As String
        Dim Chamgo As String
        Dim hCode As String
        Dim mCode As String


        Dim inKey As String = "", svKey As String = ""

        sqlString = String.Format("
    SELECT DISTINCT dd_ymd, dd_weibgu, dd_yuhyung, dd_chart, 
        dd_chojae, dd_saup, dd_weibgu, dd_yuhyung, dd_jinchal,
        dd_ymd, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto,
        dd_yongbup, dd_chamgo, dd_hcode, dd_mcode 
    FROM {0} 
    WHERE dd_ymd IN ('{1}')
    {2}
    ORDER BY dd_ymd DESC, dd_yuhyung ASC, dd_jinchal ASC, dd_saup ASC, dd_dup ASC ", ddTable, Join(ymdList.ToArray, "','"), whereQuery)

        Dim dtData = modCommon.My_SELECT(modCommon.myCon, sqlString, modCommon.WSREC.DBDir)

        ' Returning here leaves the sheet untouched, including any rows from an earlier load.
        If dtData.Rows.Count < 1 Then
            dtData = Nothing
            Exit Sub
        End If

        sprHistory.SuspendLayout()
        With sprHistory.Sheets(0)
            For Each dr As DataRow In dtData.Rows
                Dim addRow As VoidAction = Sub()
                                               Row += 1
                                               If .RowCount <= Row Then .RowCount = Row + 1
                                           End Sub
                ' Appending "" turns a DBNull into an empty string before it is trimmed.
                Saup = Trim(dr.Item("dd_saup") & "")
                Weibgu = If(Trim(dr.Item("dd_weibgu") & "") = "1", "입원", "외래")
                Chart = Trim(dr.Item("dd_chart") & "")
                Yuhyung = CodeMyungSeek("유형", Trim(dr.Item("dd_yuhyung") & ""), False, "", False)
                Jinchal = Trim(dr.Item("dd_jinchal") & "")
                Ymd = Trim(dr.Item("dd_ymd") & "")
                ysCode = Trim(dr.Item("dd_code") & "")
                ysMyung = Trim(dr.Item("dd_myung") & "")

                Ilto = 1.0
                If IsNumeric(Trim(dr.Item("dd_ilto") & "")) Then Ilto = CDec(Trim(dr.Item("dd_ilto") & ""))

                Haesu = 1
                If IsNumeric(Trim(dr.Item("dd_haesu") & "")) Then Haesu = CInt(Trim(dr.Item("dd_haesu") & ""))

                Chongto = 1
                If IsNumeric(Trim(dr.Item("dd_chongto") & "")) Then Chongto = CInt(Trim(dr.Item("dd_chongto") & ""))

                Yongbup = Trim(dr.Item("dd_yongbup") & "")
                Chamgo = Trim(dr.Item("dd_chamgo") & "")
                hCode = Trim(dr.Item("dd_hcode") & "")
                mCode = Trim(dr.Item("dd_mcode") & "")

                If Trim(hCode) = "" Then hCode = hmCodeSeek(ysCode, mCode)

                ' The key is built as in HistoryLoadWithSMH, but svKey is local here, so grouping
                ' starts afresh on each call.
                inKey = Trim(Saup) & Trim(Weibgu) & Trim(Chart) & Trim(Yuhyung) & Trim(Jinchal) & Trim(Ymd)
                If Not Trim(svKey) = Trim(inKey) Then
                    addRow.Invoke()

                    ' This header spans all but the last column, and its text uses " / "
                    ' separators and ends with a trailing space.
                    .AddSpanCell(Row, 0, 1, .ColumnCount - 1)
                    .Cells(Row, .Columns("코드").Index).Value =
                            Format(modCommon.myVal(Ymd), "0000-00-00") & " / " & Yuhyung & " / " & jinchalMyungSeek(Jinchal, Ymd, "") & " / " & Saup & "사업자 "
                    .Cells(Row, .Columns("코드").Index).BackColor = ColorTranslator.FromOle(&HC0FFC0)
                    .Cells(Row, .Columns("일자").Index).Value = "1"
                    svKey = Trim(inKey)
                End If
                addRow.Invoke()
                .Cells(Row, .Columns("코드").Index).Value = ysCode
                .Cells(Row, .Columns("약수가명칭").Index).Value = ysMyung
                .Cells(Row, .Columns("일투").Index).Value = Format(Ilto, "#,##0.0000")
                .Cells(Row, .Columns("D").Index).Value = Format(Haesu, "#,##0")
                .Cells(Row, .Columns("총투").Index).Value = Format(Chongto, "#,##0")
                .Cells(Row, .Columns("용법").Index).Value = Yongbup
                .Cells(Row, .Columns("참고사항").Index).Value = Chamgo
                .Cells(Row, .Columns("항").Index).Value = hCode
                .Cells(Row, .Columns("목").Index).Value = mCode
                .Cells(Row, .Columns("일자").Index).Value = Ymd
            Next

            .RowCount = .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1
        End With
        sprHistory.ResumeLayout()


        dtData = Nothing

    End Sub

    ''' <summary>
    ''' Returns up to 20 distinct order dates from ddTbl, newest first, as trimmed strings.
    ''' whereQuery follows WHERE 1=1 verbatim, so it must start with AND or be empty.
    ''' </summary>
    Public Function GetDDYmdList(ddTbl As String, whereQuery As String, nextHistory As Boolean, eymd As String) As List(Of String)
        Dim sqlString As String = String.Format("
SELECT DISTINCT dd_ymd FROM {0}
WHERE 1=1 
{1}", ddTbl, whereQuery)

        ' With nextHistory the bound is exclusive, so passing the oldest date of a previous list
        ' yields the next older batch without repeating it. Otherwise eymd is included, and when
        ' Setup166 is Y in any case there is no upper bound at all.
        If nextHistory Then
            sqlString &= String.Format("
AND dd_ymd < '{0}' ", eymd)
        Else
            If UCase(WSREC.Setup166) <> "Y" Then
                sqlString &= String.Format("
AND dd_ymd <= '{0}' ", eymd)
            End If
        End If
        sqlString &= "
ORDER BY dd_ymd DESC
LIMIT 20"
        Dim dtData = modCommon.My_SELECT(modCommon.myCon, sqlString, modCommon.WSREC.DBDir)

        Dim ymdList = (From dR In dtData Select Trim(dR.Item("dd_ymd") & "")).ToList()

        dtData.Dispose()
        Return ymdList
    End Function

    ''' <summary>
    ''' Fills a spreadsheet row from a drug code's master record. It returns False for a blank code,
    ''' for a code that is unknown or discontinued (after clearing the target row), or for a code
    ''' whose entries all start after the treatment date. It returns True once CodeInsert has been
    ''' called. An oRow of -1 lets SpreadLineClear choose the first row after the data.
    ''' </summary>
    Private Function YsCodeInsert(ysCode As String, Optional oRow As Int32 = -1) As Boolean
        If Trim(ysCode) = "" Then Return False
        If Not YsCodeExists(ysCode) Then
            Call SpreadLineClear(oRow)
            Return False
        End If
        ' A code counts as current when ys_jungji is empty or later than JinryoRecord.Ymd. Each jk
        ' row is one dated entry for the code, and they come back newest first.
        Dim sqlString As String = String.Format("
SELECT ys_code, ys_ilto, ys_haesu, ys_day, ys_yongbup, ys_hmcode, jk_kormyung, jk_ymd FROM ys, jk 
WHERE ys_code = jk_code 
AND ys_code = '{0}' 
AND (ys_jungji = '' OR ys_jungji > '{1}')
ORDER BY jk_ymd DESC ", MySqlHelper.EscapeString(ysCode), JinryoRecord.Ymd)

        Dim dtData = modCommon.My_SELECT(modCommon.myCon, sqlString, modCommon.WSREC.DBDir)
        If dtData.Rows.Count = 0 Then
            dtData.Dispose()
            Return False
        End If

        ' Keeps only the entries already in effect on JinryoRecord.Ymd; the first of these
        ' supplies the code and its Korean name.
        Dim dR = dtData.Select(String.Format("jk_ymd <= '{0}' ", JinryoRecord.Ymd))
        If dR.Length = 0 Then
            '적용일자 이후에 해당코드가 등록되여 있습니다.
            dR = dtData.Select(String.Format("jk_ymd > '{0}'", JinryoRecord.Ymd), "jk_ymd")
            Dim jKymd = Trim(dR(0).Item("jk_ymd") & "")
            Call modCommon.Msg($"`{ysCode}`코드는 적용일자가 `{Val(jKymd):0000년 00월 00일}`부터 입력된 코드입니다.", MessageBoxButtons.OK)
            Return False
        End If

        ysCode = Trim(dR(0).Item("ys_code") & "")
        Dim ysMyung = Trim(dR(0).Item("jk_kormyung") & "")
        ' Ilto, Haesu and Day come from the first row of the full result, the newest entry, and
        ' become 1 when zero or non-numeric, since Val yields 0 for those.
        Dim Ilto As Double = Val(Trim(dtData.Rows(0).Item("ys_ilto") & ""))
        If Ilto = 0 Then Ilto = 1
        Dim Haesu As Integer = Val(Trim(dtData.Rows(0).Item("ys_haesu") & ""))
        If Haesu = 0 Then Haesu = 1
        Dim Day As Integer = Val(Trim(dtData.Rows(0).Item("ys_day") & ""))
        If Day = 0 Then Day = 1
        Dim Yongbup As String = Trim(dtData.Rows(0).Item("ys_yongbup") & "")
        ' ys_hmcode holds hCode in its first two characters and mCode in the next two, so 0102
        ' gives hCode 01 and mCode 02.
        Dim hCode As String = Mid(Trim(dtData.Rows(0).Item("ys_hmcode") & ""), 1, 2)
        Dim mCode As String = Mid(Trim(dtData.Rows(0).Item("ys_hmcode") & ""), 3, 2)

        dtData.Dispose()

        ' A newly inserted code is passed an empty Chamgo.
        Call CodeInsert(oRow, ysCode, ysMyung, Ilto, Haesu, Day, Yongbup, "", hCode, mCode)
        Return True
    End Function

    ''' <summary>
    ''' Applies the same current-code condition as the query in YsCodeInsert, through
    ''' YsData.GetModel, and reports whether anything matched.
    ''' </summary>
    Private Function YsCodeExists(ysCode As String) As Boolean
        Dim ysModel = YsData.GetModel("ys_code", String.Format("AND ys_code = '{0}' AND (ys_jungji = '' OR ys_jungji > '{1}')", MySqlHelper.EscapeString(ysCode), JinryoRecord.Ymd), False)
        Return ysModel.hasData
    End Function

    ''' <summary>
    ''' Clears every cell value in one row of sprSelf, and a negative row means the first row after
    ''' the last data row.
    ''' </summary>
    Private Sub SpreadLineClear(row As Int32)
        With sprSelf.Sheets(0)
            row = If(row < 0, .GetLastNonEmptyRow(NonEmptyItemFlag.Data) + 1, row)

            ' For example, if the last data is at row 4, a row of -1 becomes 5; that row is
            ' cleared only when RowCount is at least 6, and otherwise nothing changes.
            If .RowCount > row Then
                .Cells(row, 0, row, .ColumnCount - 1).Value = Nothing
            End If
        End With
    End Sub
End Class
