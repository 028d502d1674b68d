' Lists one patient's certified EMR entries over a date range and shows the certification history
' of a chosen entry. Callers set Chart and Ymd, then call firstSetting, which fills the date
' pickers and the patient header. cmdStart runs listLoad, which splits the range by calendar year
' and, for each yearly emrcert table that exists, appends grouped entries to sprList through
' emrCertList. Double-clicking a row reads the keys stored in that row's cell tags and table-name
' column and fills sprCertList through emrCertHistoryList.
Option Strict Off
Option Explicit On

Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports MySql.Data.MySqlClient
Imports pelnodexModComSpread.modComSpread
Public Class frmEMRCertVerification
    '*****************************************************************************************************************
    '***** 인증관리 자료의 권한을 구한다.
    '*****************************************************************************************************************

    Public mUsrR As pelnodexVarSetup.clsVarSetup.userRecord

    ''' <summary>
    ''' Patient chart key used in every query; it must be set before firstSetting or any list is
    ''' loaded.
    ''' </summary>
    Public Chart As String
    ''' <summary>
    ''' Reference day as yyyyMMdd text; it is the default for both ends of the range and the day the
    ''' age is computed against.
    ''' </summary>
    Public Ymd As String

    ''' <summary>
    ''' The 0000-00-00 mask turns an eight-digit value such as 12345678 into 1234-56-78, which the
    ''' date pickers then parse.
    ''' </summary>
    Public Function firstSetting() As Boolean
        Dim Age As String = ""
        Dim sex As String = ""
        Call SpreadSetCursor(Me)

        dtpSymd.Value = Format(Val(Ymd), "0000-00-00")
        dtpEymd.Value = Format(Val(Ymd), "0000-00-00")

        txtChart.Text = Chart
        txtSuname.Text = sunameSeek(sex, Age)
        txtAge.Text = sex & "/" & Age

        firstSetting = True

    End Function

    Private Function sunameSeek(Optional ByRef Sex As String = "", Optional ByRef Age As String = "") As String
        Dim SQL As String
        Dim RS As DataTable
        Dim birthYmd As String

        SQL = " SELECT wj_suname, wj_sex, wj_birthday FROM wj "
        SQL = SQL & " WHERE wj_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        RS = My_SELECT(myCon, SQL, WSREC.DBDir)

        If RS.Rows.Count < 1 Then
            sunameSeek = ""
        Else
            Sex = Trim(RS.Rows(0)("wj_sex") & "")
            birthYmd = Trim(RS.Rows(0)("wj_birthday") & "")
            ' Age is measured against the form's Ymd, not against the current day.
            Age = AgeCalculate(Me.Ymd, birthYmd)
            sunameSeek = Trim(RS.Rows(0)("wj_suname") & "")
        End If

    End Function

    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Call Me.Close()
    End Sub

    Private Sub frmEMRCertVerification_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Call Me.Dispose()
    End Sub

    Private Sub cmdStart_Click(sender As Object, e As EventArgs) Handles cmdStart.Click
        Call listLoad()
    End Sub

    Private Sub listLoad()
        Dim Symd As String = Format(dtpSymd.Value, "yyyyMMdd")
        Dim Eymd As String = Format(dtpEymd.Value, "yyyyMMdd")
        Dim emrYear As String = Microsoft.VisualBasic.Left(Symd, 4)

        Dim partSymd As String = ""
        Dim partEymd As String = ""
        Dim emrTable As String = ""

        With sprList.ActiveSheet
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With

        ' Comparing the strings is valid because both are fixed-width yyyyMMdd text.
        If Trim(Symd) > Trim(Eymd) Then
            Call Msg("시작일자가 종료일자보다 큽니다.!!", MessageBoxButtons.OK, 1, "")
            Exit Sub
        End If

        ' Each pass queries one year's slice. For a range from year Y to Y+2, Y runs from Symd to
        ' Y1231, Y+1 from 0101 to 1231, and Y+2 from 0101 to Eymd; a single-year range uses Symd
        ' and Eymd directly.
        Do Until Trim(emrYear) > Microsoft.VisualBasic.Left(Eymd, 4)
            If Trim(emrYear) = Microsoft.VisualBasic.Left(Symd, 4) Then
                partSymd = Symd
                If Trim(emrYear) = Microsoft.VisualBasic.Left(Eymd, 4) Then
                    partEymd = Eymd
                Else
                    partEymd = emrYear & "1231"
                End If
            ElseIf Trim(emrYear) = Microsoft.VisualBasic.Left(Eymd, 4) Then
                partSymd = Trim(emrYear) & "0101"
                partEymd = Eymd
            Else
                partSymd = Trim(emrYear) & "0101"
                partEymd = emrYear & "1231"
            End If
            emrTable = "emrcert" & Trim(emrYear)

            ' Years with no emrcert table are skipped without a message.
            If TableExist(myCon, "emrcert", WSREC.DBDir, emrTable, False) = True Then
                Call emrCertList(emrTable, partSymd, partEymd)
            End If

            ' The "0000" format keeps the year four digits wide, so the string comparison in the
            ' loop condition stays correct.
            emrYear = Format((Val(emrYear) + 1), "0000")
        Loop

    End Sub

    ''' <summary>
    ''' Appends to sprList rather than clearing it, so rows from successive yearly tables
    ''' accumulate; returns False when the slice has no rows.
    ''' </summary>
    Private Function emrCertList(ecTable As String, Symd As String, Eymd As String) As Boolean
        Dim SQL As String
        Dim RS As DataTable
        Dim acRTnR As certTableRecord = Nothing
        Dim SaveYmd As String = ""
        Dim xRow As Integer

        SQL = " SELECT * FROM " & ecTable & " "
        SQL = SQL & " WHERE ec_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        SQL = SQL & " AND ec_ymd >= '" & MySqlHelper.EscapeString(Symd & "") & "' "
        SQL = SQL & " AND ec_ymd <= '" & MySqlHelper.EscapeString(Eymd & "") & "' "
        SQL = SQL & " AND ec_check >= '1' "
        SQL = SQL & " AND ec_dc <> '1' "
        ' Grouping leaves one list row per date, category and code, whatever the number of history
        ' records behind it.
        SQL = SQL & " GROUP BY ec_ymd, ec_index, ec_code "
        SQL = SQL & " ORDER BY ec_ymd, ec_index, ec_code "
        RS = My_SELECT(myCon, SQL, WSREC.DBDir)

        If RS.Rows.Count < 1 Then
            Call RS.Dispose()
            RS = Nothing
            emrCertList = False
            Exit Function
        End If

        With sprList.ActiveSheet
            ' The sheet is enlarged first, and writing resumes after the last row holding data, so
            ' this year's rows follow earlier years' rows.
            .RowCount += RS.Rows.Count
            xRow = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data)

            For Each acRow As DataRow In RS.Rows
                acRTnR = ecReadFromRs(acRow)

                xRow += 1
                If Trim(SaveYmd) <> Trim(acRTnR.Ymd) Then
                    .Cells(xRow, .Columns("일자").Index).Text = Format(Val(acRTnR.Ymd), "0000-00-00")
                    SaveYmd = Trim(acRTnR.Ymd)
                End If
                .Cells(xRow, .Columns("일자").Index).Tag = Format(Val(acRTnR.Ymd), "0000-00-00")

                .Cells(xRow, .Columns("분류").Index).Text = acRTnR.indexName
                .Cells(xRow, .Columns("분류").Index).Tag = acRTnR.Index

                .Cells(xRow, .Columns("종류").Index).Text = acRTnR.codeName
                .Cells(xRow, .Columns("종류").Index).Tag = acRTnR.Code

                ' The table name is stored so the history query reads from the same yearly table.
                .Cells(xRow, .Columns("테이블명").Index).Text = ecTable
            Next
        End With

        Call RS.Dispose()
        RS = Nothing

        emrCertList = True

    End Function

    Private Sub sprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellDoubleClick
        Dim ecYmd As String
        Dim ecIndex As String
        Dim ecCode As String
        Dim ecTable As String

        ' Double-clicks on the column header are ignored.
        If e.ColumnHeader = True Then Exit Sub

        With sprList.ActiveSheet
            ecYmd = Replace(.Cells(e.Row, .Columns("일자").Index).Tag, "-", "")
            ecIndex = Trim(.Cells(e.Row, .Columns("분류").Index).Tag)
            ecCode = Trim(.Cells(e.Row, .Columns("종류").Index).Tag)
            ecTable = Trim(.Cells(e.Row, .Columns("테이블명").Index).Text)
        End With

        With sprCertList.ActiveSheet
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With

        ' The history grid is cleared before this check, so a double-click on a row without keys
        ' leaves it empty.
        If Trim(ecYmd) = "" And Trim(ecIndex) = "" Then
            Exit Sub
        End If

        Call emrCertHistoryList(ecYmd, ecIndex, ecCode, ecTable)

    End Sub

    ''' <summary>
    ''' Loads every record matching one date, category and code in order of ec_date, replacing the
    ''' grid contents; returns False when none match.
    ''' </summary>
    Private Function emrCertHistoryList(ecYmd As String, ecIndex As String, ecCode As String, ecTable As String) As Boolean
        Dim SQL As String
        Dim RS As DataTable
        Dim acRTnR As certTableRecord = Nothing
        Dim i As Integer
        Dim mHeight As Integer = 0

        SQL = " SELECT * FROM " & ecTable & " "
        SQL = SQL & " WHERE ec_chart = '" & MySqlHelper.EscapeString(Chart & "") & "' "
        SQL = SQL & " AND ec_ymd = '" & MySqlHelper.EscapeString(ecYmd & "") & "' "
        SQL = SQL & " AND ec_index = '" & MySqlHelper.EscapeString(ecIndex & "") & "' "
        SQL = SQL & " AND ec_code = '" & MySqlHelper.EscapeString(ecCode & "") & "' "
        SQL = SQL & " AND ec_check >= '1' "
        SQL = SQL & " AND ec_dc <> '1' "
        SQL = SQL & " ORDER BY ec_date ASC "
        RS = My_SELECT(myCon, SQL, WSREC.DBDir)

        If RS.Rows.Count < 1 Then
            Call RS.Dispose()
            RS = Nothing
            emrCertHistoryList = False
            Exit Function
        End If

        With sprCertList.ActiveSheet
            .RowCount = RS.Rows.Count
            i = -1

            For Each xRow As DataRow In RS.Rows
                acRTnR = ecReadFromRs(xRow)

                i += 1

                ' DateC is treated as 14 digits, shown through the yyyy-MM-dd HH:mm:ss style mask.
                .Cells(i, .Columns("입력일시").Index).Text = Format(Val(acRTnR.DateC), "0000-00-00 00:00:00")
                .Cells(i, .Columns("구분").Index).Text = acRTnR.typeName
                ' The displayed content comes from passing the stored encrypted value and the
                ' current user record to clsCert.EMRVerification.
                .Cells(i, .Columns("내용").Index).Text = clsCert.EMRVerification(mUsrR, acRTnR.Encryption)
                .Cells(i, .Columns("인증자").Index).Text = acRTnR.ecUser & " " & userNameSeek(acRTnR.ecUser)
                .Cells(i, .Columns("인증일시").Index).Text = Format(Val(acRTnR.ecDate), "0000-00-00 00:00:00")
                .Cells(i, .Columns("입력자").Index).Text = acRTnR.User & " " & acRTnR.userName

                ' Rows grow to fit wrapped content but are capped at a height of 300.
                mHeight = CInt(.Rows(i).GetPreferredHeight())
                .Rows(i).Height = IIf(mHeight > 300, 300, mHeight)
            Next
        End With

        Call RS.Dispose()

        emrCertHistoryList = True

    End Function

End Class
