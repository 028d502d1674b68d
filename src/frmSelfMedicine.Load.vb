' Loads patient, code-list and history data for the self-medicine form by building MySQL queries
' as text, with each caller-supplied value passed through SqlValue before it is embedded. wjRead
' fills the shared PatientRecord from the newest matching wj/bh join row and returns a status
' string. codeListLoad fills the sprCode grid, hmCodeSeek splits a stored code into two parts, and
' historyLoad finds visit dates and hands them to HistoryLoadWithSMH. Every query runs through
' My_SELECT on myCon with WSREC.DBDir. codeListLoad and historyLoad read JinryoRecord, so it must
' be filled before either is called.
Option Strict Off
Option Explicit On

Imports FarPoint.Win.Spread.CellType
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Math
Imports System.Runtime
Imports FarPoint.Win
Imports pelnodexCalculateStructure.clsCalculateStructure.jrTable
Imports calbeLor.DaysInterface.IViewCode
Imports pelnodexModCommon
Imports MySql.Data.MySqlClient

Partial Public Class frmSelfMedicine
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Escapes text for use inside a single-quoted MySQL literal; Nothing becomes an empty string,
    ''' so the concatenated SQL still contains a valid empty literal ''.
    ''' </summary>
    Private Shared Function SqlValue(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(value)
    End Function

    ''' <summary>
    ''' Returns "" when the record is usable. It returns "N ..." when no patient row exists, and
    ''' PatientRecord is then left untouched. It returns "Y ..." when a row was loaded but a
    ''' required field is missing or the record starts after Ymd, so callers can test the first
    ''' character.
    ''' </summary>
    Public Function wjRead(ByVal Chart As String, ByVal Yuhyung As String, ByVal Ymd As String, Optional ByVal Chymd As String = "") As String
        Dim sdt As New DataTable

        Dim Sql As String
        Dim SaupNo As String = ""

        wjRead = ""

        Sql = ""
        ' Takes the newest bh row dated on or before Chymd, or Ymd when Chymd is blank, optionally
        ' limited to Yuhyung; ORDER BY bh_chymd DESC with LIMIT 1 keeps only the latest.
        Sql = Sql & ControlChars.Lf & "SELECT wj_suname, " + Decryptsql("wj_jumin", "wj_jumin") + ", wj_tel, wj_post, wj_bunji, wj_gongje, wj_fymd, wj_lymd, wj_chamgo, wj_kwamok"
        Sql = Sql & ControlChars.Lf & "     , wj_jinchal, wj_xray, wj_ibdc, wj_wedc, wj_mansung, wj_hptel, wj_email, wj_etc1, wj_etc2, wj_etc3, bh_chymd, bh_yuhyung, bh_saupkiho"
        Sql = Sql & ControlChars.Lf & "     , bh_kwange, bh_piboname, " + Decryptsql("bh_pibojumin", "bh_pibojumin") + ", bh_jungno, bh_yuhyung, bh_jongbl, bh_upchemyung, bh_sagoymd"
        Sql = Sql & ControlChars.Lf & "     , bh_sungkiho, bh_okymd, wj_birthday, wj_etc3, wj_etc6, wj_etc7, wj_etc8, wj_hanbang, wj_ptseq, wj_juso, wj_etc11, wj_enctype, bh_enctype "
        Sql = Sql & ControlChars.Lf & "FROM wj, bh "
        Sql = Sql & ControlChars.Lf & "WHERE wj_chart = bh_chart "
        Sql = Sql & ControlChars.Lf & "  AND bh_chart = '" & SqlValue(Chart) & "' "
        If Trim(Chymd) <> "" Then
            Sql = Sql & ControlChars.Lf & "  AND bh_chymd <= '" & SqlValue(Chymd) & "' "
        Else
            Sql = Sql & ControlChars.Lf & "  AND bh_chymd <= '" & SqlValue(Ymd) & "' "
        End If
        If Trim(Yuhyung) <> "" Then
            Sql = Sql & ControlChars.Lf & "  AND bh_yuhyung = '" & SqlValue(Yuhyung) & "'  "
        End If
        Sql = Sql & ControlChars.Lf & "ORDER BY bh_chymd DESC "
        Sql = Sql & ControlChars.Lf & "LIMIT 1 "
        sdt = My_SELECT(myCon, Sql, WSREC.DBDir)
        ' The fallback drops the date and type filters and takes the newest bh row for the chart,
        ' so its bh_chymd may be later than Ymd; the final date check then reports it.
        If sdt.Rows.Count = 0 Then
            sdt = Nothing

            Sql = ""
            Sql = Sql & ControlChars.Lf & "SELECT wj_suname, " + Decryptsql("wj_jumin", "wj_jumin") + ", wj_tel, wj_post, wj_bunji, wj_gongje, wj_fymd, wj_lymd, wj_chamgo, wj_kwamok, wj_jinchal"
            Sql = Sql & ControlChars.Lf & "     , wj_xray, wj_ibdc, wj_wedc, wj_mansung, wj_hptel, wj_email, wj_etc1, wj_etc2, wj_etc3, bh_chymd, bh_yuhyung, bh_saupkiho, bh_kwange, bh_piboname"
            Sql = Sql & ControlChars.Lf & "     , " + Decryptsql("bh_pibojumin", "bh_pibojumin") + ", bh_jungno, bh_yuhyung, bh_jongbl, bh_upchemyung, bh_sagoymd, bh_sungkiho, bh_okymd, wj_birthday"
            Sql = Sql & ControlChars.Lf & "     , wj_etc3, wj_etc6, wj_etc7, wj_etc8, wj_hanbang, wj_ptseq, wj_juso, wj_etc11, wj_enctype, bh_enctype "
            Sql = Sql & ControlChars.Lf & "FROM wj, bh "
            Sql = Sql & ControlChars.Lf & "WHERE wj_chart = bh_chart "
            Sql = Sql & ControlChars.Lf & "AND bh_chart = '" & SqlValue(Chart) & "' "
            Sql = Sql & ControlChars.Lf & "ORDER BY  bh_chymd DESC "
            Sql = Sql & ControlChars.Lf & "LIMIT 1 "
            sdt = My_SELECT(myCon, Sql, WSREC.DBDir)
            If sdt.Rows.Count = 0 Then
                sdt = Nothing
                wjRead = "N 인적사항이 없습니다. 확인하세요. "
                Exit Function
            End If
            Yuhyung = Trim(sdt.Rows(0).Item("bh_yuhyung") & "")
        End If

        PatientRecord.Chart = Chart
        PatientRecord.Suname = Trim(sdt.Rows(0).Item("wj_suname") & "")
        ' The resident number is decrypted in two stages: Decryptsql in the query, then
        ' DecryptValue using the row's wj_enctype.
        PatientRecord.Jumin = DecryptValue(Trim(sdt.Rows(0).Item("wj_jumin") & ""), Trim(sdt.Rows(0).Item("wj_enctype") & ""))
        PatientRecord.Gonjeno = Trim(sdt.Rows(0).Item("wj_gongje") & "")
        PatientRecord.Chamgo = Trim(sdt.Rows(0).Item("wj_chamgo") & "")
        PatientRecord.Yuhyung = Trim(sdt.Rows(0).Item("bh_yuhyung") & "")
        PatientRecord.SaupKiho = Trim(sdt.Rows(0).Item("bh_saupkiho") & "")
        ' SaupNo starts empty; its value after this call is what the default-discount step below
        ' tests with Val.
        PatientRecord.Saupmyung = SaupkihoNameSeek(myCon, PatientRecord.SaupKiho, SaupNo)
        PatientRecord.Tel = Trim(sdt.Rows(0).Item("wj_tel") & "")
        PatientRecord.Post = Trim(sdt.Rows(0).Item("wj_post") & "")
        PatientRecord.Bunji = Trim(sdt.Rows(0).Item("wj_bunji") & "")
        PatientRecord.Fymd = Trim(sdt.Rows(0).Item("wj_fymd") & "")
        PatientRecord.Lymd = Trim(sdt.Rows(0).Item("wj_lymd") & "")
        PatientRecord.Jinchal = Trim(sdt.Rows(0).Item("wj_jinchal") & "")
        PatientRecord.Xray = Trim(sdt.Rows(0).Item("wj_xray") & "")
        PatientRecord.IbDc = Trim(sdt.Rows(0).Item("wj_ibdc") & "")
        PatientRecord.WeDc = Trim(sdt.Rows(0).Item("wj_wedc") & "")
        ' A rate is converted with CInt and capped at 100, and a blank or non-numeric value
        ' becomes "0"; for example "150" gives "100" and "abc" gives "0".
        If Trim(PatientRecord.IbDc) <> "" And IsNumeric(PatientRecord.IbDc) = True Then
            PatientRecord.IbDc = CStr(CInt(PatientRecord.IbDc))
            If CInt(PatientRecord.IbDc) > 100 Then PatientRecord.IbDc = "100"
        Else
            PatientRecord.IbDc = "0"
        End If
        If Trim(PatientRecord.WeDc) <> "" And IsNumeric(PatientRecord.WeDc) = True Then
            PatientRecord.WeDc = CStr(CInt(PatientRecord.WeDc))
            If CInt(PatientRecord.WeDc) > 100 Then PatientRecord.WeDc = "100"
        Else
            PatientRecord.WeDc = "0"
        End If

        ' A nonzero workplace value replaces a rate only when that rate is "0", so an explicit
        ' rate on the patient row takes precedence.
        If Val(SaupNo) > 0 Then
            If Trim(PatientRecord.IbDc) = "0" Then PatientRecord.IbDc = SaupNo
            If Trim(PatientRecord.WeDc) = "0" Then PatientRecord.WeDc = SaupNo
        End If

        PatientRecord.Wj3 = Trim(sdt.Rows(0).Item("wj_etc1") & "")
        PatientRecord.Mansung = Trim(sdt.Rows(0).Item("wj_mansung") & "")
        ' Mansung must be one of "0" to "3"; any other value, blank included, becomes "1".
        If Trim(PatientRecord.Mansung) <> "0" And Trim(PatientRecord.Mansung) <> "1" And Trim(PatientRecord.Mansung) <> "2" And Trim(PatientRecord.Mansung) <> "3" Then PatientRecord.Mansung = "1"
        PatientRecord.Kwamok = Trim(sdt.Rows(0).Item("wj_kwamok") & "")
        PatientRecord.Chymd = Trim(sdt.Rows(0).Item("bh_chymd") & "")
        PatientRecord.Kwange = Trim(sdt.Rows(0).Item("bh_kwange") & "")
        PatientRecord.Piboname = Trim(sdt.Rows(0).Item("bh_piboname") & "")
        PatientRecord.Pibojumin = DecryptValue(Trim(sdt.Rows(0).Item("bh_pibojumin") & ""), Trim(sdt.Rows(0).Item("bh_enctype") & ""))
        PatientRecord.Jungno = Trim(sdt.Rows(0).Item("bh_jungno") & "")
        PatientRecord.Jongbl = Trim(sdt.Rows(0).Item("bh_jongbl") & "")
        PatientRecord.Upchemyung = Trim(sdt.Rows(0).Item("bh_upchemyung") & "")
        PatientRecord.Sagoymd = Trim(sdt.Rows(0).Item("bh_sagoymd") & "")
        PatientRecord.Sungkiho = Trim(sdt.Rows(0).Item("bh_sungkiho") & "")
        PatientRecord.Okymd = Trim(sdt.Rows(0).Item("bh_okymd") & "")
        PatientRecord.Wj4 = Trim(sdt.Rows(0).Item("wj_hptel") & "")
        PatientRecord.BirthDay = Trim(sdt.Rows(0).Item("wj_birthday") & "")
        PatientRecord.Wj9 = Trim(sdt.Rows(0).Item("wj_etc3") & "")
        PatientRecord.Wj10 = Trim(sdt.Rows(0).Item("wj_etc6") & "")
        PatientRecord.Wj11 = Trim(sdt.Rows(0).Item("wj_etc7") & "")
        ' wj_etc8 is split into its first character (Wj12) and the trimmed remainder (Wj13); for
        ' example "S123" gives "S" and "123".
        PatientRecord.Wj12 = Mid(Trim(sdt.Rows(0).Item("wj_etc8") & ""), 1, 1)
        PatientRecord.Wj13 = Trim(Mid(Trim(sdt.Rows(0).Item("wj_etc8") & ""), 2))
        ' Wj12 is kept only if it is a digit from 1 to 9 or an S in either case, otherwise "0"; an
        ' empty wj_etc8 therefore yields "0".
        If (Trim(PatientRecord.Wj12) < "1" Or Trim(PatientRecord.Wj12) > "9") And UCase(PatientRecord.Wj12) <> "S" Then PatientRecord.Wj12 = "0"
        ' For type "05" the Okymd value is also copied into SisulKiho.
        If Trim(PatientRecord.Yuhyung) = "05" Then PatientRecord.SisulKiho = PatientRecord.Okymd
        PatientRecord.Wj14 = Trim(sdt.Rows(0).Item("wj_hanbang") & "")
        PatientRecord.Wj15 = Trim(sdt.Rows(0).Item("wj_juso") & "")
        PatientRecord.Wj25 = Trim(sdt.Rows(0).Item("wj_etc11") & "")
        ' Wj25 is kept only when Val gives a number from 1 to 2 inclusive, so "1" and "2" stay and
        ' blank, "0" or "3" become "0".
        If Val(PatientRecord.Wj25) < 1 Or Val(PatientRecord.Wj25) > 2 Then PatientRecord.Wj25 = "0"

        sdt = Nothing

        ' The checks run in order and only the first failing one is reported, so a missing type
        ' hides a missing resident number.
        If Trim(PatientRecord.Yuhyung) = "" Then
            wjRead = "Y 유형이 없습니다. 확인하세요."
        ElseIf Trim(PatientRecord.Jumin) = "" Then
            wjRead = "Y 주민번호가 없습니다. " & vbCrLf & "주민번호를 확인하세요."
        ElseIf Trim(PatientRecord.Yuhyung) = "05" And Trim(PatientRecord.Jongbl) = "" Then
            wjRead = "Y 의료급여 종별이 없습니다. " & vbCrLf & "의료급여 종별을 확인하세요."
        ElseIf Trim(PatientRecord.Yuhyung) <> "04" And Trim(PatientRecord.SaupKiho) = "" Then
            wjRead = "Y 사업장기호가 없습니다. " & vbCrLf & "사업장기호를 확인하세요."
        ElseIf Trim(PatientRecord.Chymd) > Trim(Ymd) Then
            wjRead = "Y " & Format(CInt(Ymd), "000년 00월 00일") & " 이후에 등록되었습니다. " & vbCrLf & "적용일자를 확인하세요."
        Else
            wjRead = ""
        End If

    End Function
    ''' <summary>
    ''' Clears sprCode and lists yj codes for one hcode, keeping rows with ys_yakgu above '2',
    ''' excluding hcode 03 with mcode 22, and including only codes whose ys_jungji is blank or later
    ''' than JinryoRecord.Ymd. seekIndex "1" starts at seekCode, "2" matches names containing
    ''' seekCode, and any other value lists all matches.
    ''' </summary>
    Private Sub codeListLoad(ByVal shCode As String, Optional ByVal seekIndex As String = "", Optional ByVal seekCode As String = "")
        Dim sdt As DataTable
        Dim Sql As String
        Dim ix As Integer = -1

        With sprCode.Sheets(0)
            If .RowCount > 0 Then
                .RemoveRows(0, .RowCount)
            End If
            .RowCount = 0
        End With

        Sql = ""
        Sql = Sql & ControlChars.Lf & "SELECT ys_code, jk_kormyung, ys_hcode, ys_mcode"
        Sql = Sql & ControlChars.Lf & "FROM yj "
        Sql = Sql & ControlChars.Lf & "WHERE ys_hcode = '" & SqlValue(shCode) & "' "
        ' This is a string comparison, so '10' would sort below '2'.
        Sql = Sql & ControlChars.Lf & "  AND ys_yakgu > '2' "
        Sql = Sql & ControlChars.Lf & "  AND NOT( ys_hcode = '03' AND ys_mcode = '22' ) "
        Sql = Sql & ControlChars.Lf & "  AND ( ys_jungji > '" & SqlValue(JinryoRecord.Ymd) & "' OR ys_jungji = '' ) "

        Select Case seekIndex
            Case "1"
                Sql = Sql & ControlChars.Lf & " AND ys_code >= '" & SqlValue(seekCode) & "' "
                Sql = Sql & ControlChars.Lf & " ORDER BY ys_code ASC "
            Case "2"
                Sql = Sql & ControlChars.Lf & " AND jk_kormyung LIKE '%" & SqlValue(seekCode) & "%' "
                Sql = Sql & ControlChars.Lf & " ORDER BY jk_kormyung ASC, ys_code ASC "
            Case Else
                Sql = Sql & ControlChars.Lf & " ORDER BY ys_code ASC "
        End Select

        sdt = My_SELECT(myCon, Sql, WSREC.DBDir)
        ' With no rows the grid stays empty, because it was cleared before the query.
        If sdt.Rows.Count < 1 Then
            sdt = Nothing
            Exit Sub
        End If

        With sprCode.Sheets(0)
            ' RowCount is set before the loop so cells can be written by index ix from 0 to
            ' Count-1. Each column is found by its name string, so renaming a grid column breaks
            ' these lookups.
            .RowCount = sdt.Rows.Count
            For Each dRow As DataRow In sdt.Rows
                ' DoEvents keeps the form responsive during long fills, but other UI events can
                ' run while the grid is half populated.
                Application.DoEvents()
                ix = ix + 1

                .Cells(ix, .Columns("코드").Index).Value = Trim(dRow.Item("ys_code") & "")
                .Cells(ix, .Columns("약수가명칭").Index).Value = Trim(dRow.Item("jk_kormyung") & "")
                .Cells(ix, .Columns("항").Index).Value = Trim(dRow.Item("ys_hcode") & "")
                .Cells(ix, .Columns("목").Index).Value = Trim(dRow.Item("ys_mcode") & "")

            Next
        End With

        sdt = Nothing
    End Sub
    ''' <summary>
    ''' Returns the first two characters of ys_hmcode and passes characters 3–4 back through mCode;
    ''' for example "0322" returns "03" with mCode "22". When no row is found, both are empty.
    ''' </summary>
    Public Function hmCodeSeek(ByVal ysCode As String, Optional ByRef mCode As String = "") As String
        Dim sdt As DataTable
        Dim Sql As String

        Sql = " SELECT ys_hmcode FROM ys "
        Sql = Sql & " WHERE ys_code = '" & SqlValue(ysCode) & "' "
        sdt = My_SELECT(myCon, Sql, WSREC.DBDir)
        If sdt.Rows.Count < 1 Then
            mCode = ""
            hmCodeSeek = ""
        Else
            mCode = Mid(Trim(sdt.Rows(0).Item("ys_hmcode") & ""), 3, 2)
            hmCodeSeek = Strings.Left(Trim(sdt.Rows(0).Item("ys_hmcode") & ""), 2)
        End If
        sdt = Nothing

    End Function


    ''' <summary>
    ''' With nextHistory True, new rows are appended after the last row holding data; otherwise the
    ''' grid is cleared and sRow stays -1. Eymd defaults to JinryoRecord.Ymd. Returns False when no
    ''' visit dates are found, and nothing is loaded in that case.
    ''' </summary>
    Private Function historyLoad(Optional ByVal Eymd As String = "", Optional ByVal nextHistory As Boolean = False) As Boolean
        Dim sRow As Integer = -1

        If nextHistory = True Then
            sRow = sprHistory.Sheets(0).GetLastNonEmptyRow(NonEmptyItemFlag.Data)
        Else
            sprHistory.Sheets(0).RowCount = 0
        End If

        Dim TnameHos As String = HistoryTableNameSeek(txtChart.Text, HANBANG)

        If Trim(Eymd) = "" Then
            Eymd = JinryoRecord.Ymd
        End If

        ' The same filter fragment goes to both GetDDYmdList and HistoryLoadWithSMH, so the date
        ' list and the loaded rows come from the same records; it starts with AND so it can be
        ' appended to an existing WHERE clause.
        Dim addQuery As String = $"
    AND dd_weibgu = '1'
    AND dd_chart = '{SqlValue(JinryoRecord.Chart)}' 
    AND dd_gubun = 'B'
    AND dd_gupyeo = '8' "

        Dim ddYmdList As List(Of String) = GetDDYmdList(TnameHos, addQuery, nextHistory, Eymd)

        If ddYmdList.Count = 0 Then
            Return False
        End If

        HistoryLoadWithSMH(ddYmdList, TnameHos, addQuery, Eymd, sRow)
        Return True
    End Function

End Class
