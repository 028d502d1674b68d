Option Explicit On
Option Strict Off
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModCommon
Imports pelnodexModCommon.modCommon
Imports DevComponents.DotNetBar

''' <summary>
''' Shared helpers for the program's forms. They fill combo boxes from lookup queries, format chart
''' and room strings, find controls, parse colours, check the user's login and rights, and run
''' lookups that build SQL text and execute it through modCommon.My_SELECT or My_EXECUTE. Most
''' lookups return a fixed fallback (0, "", "N", False or a value passed in) when no row comes back.
''' userCheck loads the member row through usrReadFromRs, then grants or withdraws rights with
''' usrAuthSetting, authReadFromID or usrRecordClear. OrderHistoryAdd copies rows from month-named
''' jr/jy tables into a history table after deleting that table's earlier 'B' rows, and the Bar_
''' routines show, retitle and hide a panel centred on a form.
''' </summary>
Module modDaysPublic

    Private Declare Function timeGetTime Lib "winmm.dll" () As Long

    ''' <summary>
    ''' Binds ComObj to bsbase stations where bsb_index is '1', with a "00" entry added first; Key
    ''' holds the code and Value the text shown. ComObj is late bound (Option Strict Off), so any
    ''' control with DataSource, DisplayMember and ValueMember works. A bsb_station equal to "00",
    ''' or repeated, makes Dictionary.Add throw ArgumentException.
    ''' </summary>
    Public Sub MCombox_Bsbase(ComObj)
        Dim sql As String
        Dim dt As DataTable = New DataTable

        sql = ""
        sql = sql & vbLf & "SELECT bsb_station, bsb_stationname"
        sql = sql & vbLf & "FROM bsbase"
        sql = sql & vbLf & "WHERE bsb_index =  '1'"
        dt = modCommon.My_SELECT(modCommon.myCon, sql, modCommon.WSREC.DBDir)

        ' With no rows, ComObj keeps its previous data source, and the "00" entry is not added
        ' either.
        If dt.Rows.Count > 0 Then
            Dim dic As New Dictionary(Of String, String)()  '코드 명 리스트
            dic.Add("00", "전체")
            For Each dr As DataRow In dt.Rows
                dic.Add(dr("bsb_station"), dr("bsb_stationname"))
            Next

            ' The BindingSource exposes the dictionary's KeyValuePair items, so "Value" and "Key"
            ' are the property names of that pair type.
            ComObj.DataSource = New BindingSource(dic, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
        End If
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Lists kt rows whose code starts with '48', keyed by characters 3–4 of kt_code. For example,
    ''' '4812' becomes key '12', and the '4800' row is excluded. Two codes with the same suffix
    ''' would make Add throw.
    ''' </summary>
    Public Sub MCombox_Group(ComObj)
        Dim sql As String
        Dim dt As DataTable = New DataTable

        sql = ""
        sql = sql & vbLf & "Select substring(kt_code, 3,2) as kt_code, kt_myung"
        sql = sql & vbLf & "from kt"
        sql = sql & vbLf & "WHERE substring(kt_code,1,2) = '48'"
        sql = sql & vbLf & "AND substring(kt_code, 3,2) <> '00'"
        dt = modCommon.My_SELECT(modCommon.myCon, sql, modCommon.WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim dic As New Dictionary(Of String, String)()  '코드 명 리스트
            For Each dr As DataRow In dt.Rows
                dic.Add(dr("kt_code"), dr("kt_myung"))
            Next

            ComObj.DataSource = New BindingSource(dic, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
        End If
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Fills ComObj with the doctors active on Ymd, shown as "code name". All=True drops the kwamok
    ''' filter. Otherwise Hanbang picks doctor_Kwamok &gt;= '80' or &lt; '80'. These are string
    ''' comparisons, so they order correctly only when the values share one fixed-width digit
    ''' format.
    ''' </summary>
    Public Sub MCombox_Doctor(ComObj As Object, ByVal Ymd As String, Optional ByVal All As Boolean = False _
                              , Optional ByVal Hanbang As Boolean = False _
                              , Optional ByVal Listall As Boolean = False)
        Dim sql As String
        Dim dt As DataTable = New DataTable

        sql = ""
        sql = sql & vbLf & "SELECT DISTINCT  doctor_code as Code, doctor_myung as Myung"
        sql = sql & vbLf & "FROM doctor"
        sql = sql & vbLf & "WHERE 1=1 "

        If All = False Then
            If Hanbang = False Then
                sql = sql & vbLf & " AND doctor_Kwamok < '80'"
            Else
                sql = sql & vbLf & " AND doctor_Kwamok >= '80'"
            End If
        End If

        ' A doctor counts as active when doctor_ymd is on or before Ymd and doctor_jungji is empty
        ' or on or after Ymd. A doctor whose jungji is earlier than Ymd is left out.
        sql = sql & vbLf & "  AND ((doctor_jungji = '' AND doctor_ymd <= '" + Ymd + "' ) "
        sql = sql & vbLf & "    OR ( doctor_jungji <> '' AND doctor_ymd <= '" + Ymd + "' AND doctor_jungji >= '" + Ymd + "' ))"

        sql = sql & vbLf & "ORDER BY doctor_code"
        dt = modCommon.My_SELECT(modCommon.myCon, sql, modCommon.WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim dic As New Dictionary(Of String, String)()  '코드 명 리스트
            If Listall = True Then
                dic.Add("00", "00 전체")
            End If
            For Each dr As DataRow In dt.Rows
                ' DISTINCT applies to code and name together, so one code can come back twice with
                ' different names. The Contains check keeps the first row and stops Add from
                ' throwing.
                If dic.Keys.Contains(dr("Code")) = False Then
                    dic.Add(dr("Code"), dr("Code") & " " & dr("Myung"))
                End If
            Next

            ComObj.DataSource = New BindingSource(dic, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
            ' Selects the first entry. That is the "00" row when Listall is set, otherwise the
            ' lowest doctor code.
            ComObj.SelectedIndex = 0
        End If
        dt = Nothing
    End Sub

    ''' <summary>
    ''' Lists the distinct doctor_saup values for the chosen kwamok range, each value followed by a
    ''' fixed suffix. With no rows, ComObj is hidden and left otherwise untouched.
    ''' </summary>
    Public Sub MCombox_Saup(ComObj As Object, LabObj As Object, Optional ByVal tHanbang As Boolean = False)
        Dim dt As DataTable = Nothing
        Dim SQL As String = ""
        Dim listData As New Dictionary(Of String, String)

        SQL = ""
        SQL = SQL & vbLf & "SELECT DISTINCT doctor_saup"
        SQL = SQL & vbLf & "FROM doctor "
        If tHanbang = True Then
            SQL = SQL & vbLf & " WHERE doctor_kwamok >= '80' "
        Else
            SQL = SQL & vbLf & " WHERE doctor_kwamok < '80' "
        End If
        SQL = SQL & vbLf & " ORDER BY doctor_saup ASC "
        dt = modCommon.My_SELECT(modCommon.myCon, SQL, modCommon.WSREC.DBDir)
        If dt.Rows.Count = 0 Then
            ComObj.Visible = False
            Exit Sub
        Else
            listData = New Dictionary(Of String, String)
            For Each tdR As DataRow In dt.Rows
                listData.Add(tdR("doctor_saup"), tdR("doctor_saup") & " 사업자")
            Next

            ComObj.DataSource = New BindingSource(listData, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
            ComObj.SelectedIndex = 0

            ' A single choice disables the combo so it cannot be changed, and two or more enable
            ' it. The Visible flag is set only in the empty case.
            If dt.Rows.Count = 1 Then
                ComObj.Enabled = False
            Else
                ComObj.Enabled = True
            End If

        End If
        dt = Nothing
    End Sub


    ''' <summary>
    ''' Same pattern as MCombox_Group, but for kt codes starting with '16'. It uses mid() instead of
    ''' substring() and sorts by the full kt_code.
    ''' </summary>
    Public Sub MCombox_Kwamok(ComObj)
        Dim sql As String
        Dim dt As DataTable = New DataTable

        sql = ""
        sql = sql & vbLf & "SELECT mid(kt_code, 3,2) as Code, kt_myung as Myung"
        sql = sql & vbLf & "FROM kt"
        sql = sql & vbLf & "WHERE mid(kt_code,1,2) = '16'"
        sql = sql & vbLf & " AND mid(kt_code, 3,2) <> '00'"
        sql = sql & vbLf & "ORDER BY kt_code"
        dt = modCommon.My_SELECT(modCommon.myCon, sql, modCommon.WSREC.DBDir)

        If dt.Rows.Count > 0 Then
            Dim dic As New Dictionary(Of String, String)()  '코드 명 리스트
            For Each dr As DataRow In dt.Rows
                dic.Add(dr("Code"), dr("Myung"))
            Next

            ComObj.DataSource = New BindingSource(dic, Nothing)
            ComObj.DisplayMember = "Value"
            ComObj.ValueMember = "Key"
            ' -1 leaves the combo with no item selected, unlike the other fillers, which select
            ' the first item.
            ComObj.SelectedIndex = -1
        End If
        dt = Nothing
    End Sub
    ''' <summary>
    ''' Gu=0 formats the whole string as an integer into ten digit places split by slashes; for
    ''' example, "12345" gives "000/0012/345". Gu=1 takes characters 5–7, pads them to three digits
    ''' and appends the pattern's literal suffix. Any other Gu, or an empty Str, returns Str
    ''' unchanged. Non-numeric input makes CInt throw.
    ''' </summary>
    Public Function Bstrim(ByVal Str As String, ByVal Gu As Integer) As String
        If Str <> "" Then
            If Gu = 0 Then
                Str = Format(CInt(Str), "000/0000/000")
            ElseIf Gu = 1 Then
                Str = Format(CInt(Mid(Str, 5, 3)), "000호")
            End If
        End If
        Bstrim = Str
    End Function

    ''' <summary>
    ''' Depth-first search. Each child's name is tested before its own children are searched, so a
    ''' match deep inside an earlier child wins over a later direct child. CurrentControl itself is
    ''' never tested, and Nothing comes back when nothing matches.
    ''' </summary>
    Public Function FindControlByName(ControlName As String, CurrentControl As Control) As Control
        For Each Ctrl As Control In CurrentControl.Controls
            If Ctrl.Name = ControlName Then
                Return Ctrl
            Else
                Dim FoundCtrl As Control = FindControlByName(ControlName, Ctrl)
                If FoundCtrl IsNot Nothing Then
                    Return FoundCtrl
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Strips "#" and reads three two-character hex pairs with Val("&amp;H..."); for example,
    ''' "#1A2B3C" gives RGB 26, 43, 60. Alpha is always opaque because Color.FromArgb gets three
    ''' arguments.
    ''' </summary>
    Public Function ConvertToRbg(ByVal HexColor As String) As Color

        Dim strR, strG, strB As String
        strR = ""
        strG = ""
        strB = ""

        HexColor = Replace(HexColor, "#", "")

        strR = Val("&H" & Mid(HexColor, 1, 2))
        strG = Val("&H" & Mid(HexColor, 3, 2))
        strB = Val("&H" & Mid(HexColor, 5, 2))

        Return Color.FromArgb(CInt(strR), CInt(strG), CInt(strB))

    End Function

    ''' <summary>
    ''' Builds a history table name from a chart number: "d" followed by eight digits, or "hd" when
    ''' tHanbang is set. Non-numeric charts are used as given.
    ''' </summary>
    Public Function HistoryTableNameSeek(ByVal Chart As String, Optional ByVal tHanbang As Boolean = False) As String
        Dim ChartCode As String = "", nStr As String = ""

        Dim mCh As Long = 0

        If IsNumeric(Chart) = True Then
            ' Integer division rounds up to the next multiple of 1000 strictly above the chart, so
            ' each table covers a block of 1000. For example, 12345 gives 13000, and 12000 also
            ' gives 13000 because exact multiples move to the next block.
            mCh = (CLng(Chart) \ 1000) + 1
            mCh = mCh * 1000
            ChartCode = mCh

            ' Pads to eight digits, so 13000 becomes "00013000". CInt limits the chart to the
            ' Integer range.
            ChartCode = Format(CInt(ChartCode), "00000000")
        Else
            ChartCode = Chart
        End If

        If tHanbang = True Then
            nStr = "hd" & ChartCode
        Else
            nStr = "d" & ChartCode
        End If

        HistoryTableNameSeek = nStr
    End Function

    ''' <summary>
    ''' Returns "1" only when the 7th character is 3, 4, 7 or 8 and characters 8–12 are all "00000".
    ''' Otherwise it returns "0", including for strings too short to hold those positions.
    ''' </summary>
    Private Function BabyCheck(ByVal Jumin As String) As String
        Dim strBirth As String, GenderCode As String
        GenderCode = Trim(Mid(Jumin, 7, 1))
        If GenderCode = "3" Or GenderCode = "4" Or GenderCode = "7" Or GenderCode = "8" Then
            strBirth = "20" & Left(Jumin, 6)
        Else
            BabyCheck = "0"
            Exit Function
        End If

        If Mid(Jumin, 8, 5) = "00000" Then BabyCheck = "1" Else BabyCheck = "0"
    End Function

    ''' <summary>
    ''' Adds one column header with a fixed pixel width to Parent's column collection. Calling it
    ''' repeatedly appends columns in call order.
    ''' </summary>
    Public Sub SetTree(Parent As DevComponents.AdvTree.Node, ColWidth As Integer, Htext As String)
        Dim Node As New DevComponents.AdvTree.ColumnHeader
        Node.Text = Htext
        Node.Width.Absolute = ColWidth
        Parent.NodesColumns.Add(Node)
    End Sub

    ''' <summary>
    ''' Returns True when the current USERNAME may use nProgram and fills tUsrR with that user's
    ''' record. PJINCHAL receives the user's SeBu only when Bu is "06", and is set to "" otherwise.
    ''' </summary>
    Public Function userCheck(ByVal nProgram As String, ByRef tUsrR As pelnodexVarSetup.clsVarSetup.userRecord, ByRef PJINCHAL As String) As Boolean
        Dim mDt As New DataTable
        Dim SqlQry As String
        Dim ckOK As Boolean

        If WSREC.PassYn = False Then '사용자 로그인을 사용한다면
            ' On this path tUsrR gets full rights, and no member row is read at all.
            usrAuthSetting(tUsrR)
            userCheck = True
            Exit Function
        End If

        SqlQry = ""
        SqlQry = SqlQry & vbLf & "SELECT * FROM member "
        SqlQry = SqlQry & vbLf & "WHERE user_id = '" & USERNAME & "' "

        mDt = My_SELECT(myCon, SqlQry, WSREC.DBDir)
        ' An unknown USERNAME shows a message that includes nProgram and returns False. tUsrR and
        ' PJINCHAL are left as the caller passed them.
        If mDt.Rows.Count = 0 Then
            mDt = Nothing
            Msg("사용자 '" & USERNAME & "'는 " & nProgram & " 사용권한이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            userCheck = False
            Exit Function
        End If
        tUsrR = usrReadFromRs(mDt.Rows(0))
        PJINCHAL = ""
        If Trim(tUsrR.Bu) = "06" Then
            PJINCHAL = tUsrR.SeBu
        End If

        mDt = Nothing
        ' certR.certNumber is copied before the program check, so it is set even when the rights
        ' check later fails.
        certR.certNumber = tUsrR.certNumber                              '사용자 인증키 추가

        ' An empty program name skips the rights lookup and returns True with the record as
        ' loaded.
        If Trim(nProgram) = "" Then
            userCheck = True
        Else
            ' Setup121 values Y, A or M (case-insensitive) defer to authReadFromID, and a refusal
            ' clears the record and returns False. Any other value grants full rights.
            Select Case UCase(WSREC.Setup121)
                Case "Y", "A", "M"
                    ckOK = authReadFromID(tUsrR, nProgram, True)
                    If ckOK = False Then
                        usrRecordClear(tUsrR)
                        userCheck = False
                        Exit Function
                    Else
                    End If
                Case Else
                    usrAuthSetting(tUsrR)                                       '사용자 전체권한
            End Select

            userCheck = True
        End If

    End Function

    ''' <summary>
    ''' Builds a userRecord from a member row. Each column is concatenated with "" so a DBNull
    ''' becomes "" before Trim. Every named column must exist, or the DataRow indexer throws, and
    ''' Sign is always blank.
    ''' </summary>
    Public Function usrReadFromRs(dR As DataRow) As pelnodexVarSetup.clsVarSetup.userRecord
        Dim wusrR As New pelnodexVarSetup.clsVarSetup.userRecord
        With wusrR
            Call usrRecordClear(wusrR)
            .ID = Trim(dR("user_id") & "")
            .Pass = Trim(dR("user_pass") & "")
            .Bu = Trim(dR("user_bu") & "")
            .SeBu = Trim(dR("user_jinchal") & "")
            .Name = Trim(dR("user_name") & "")
            .Jungji = Trim(dR("user_jungji") & "")
            .Part = Trim(dR("user_part") & "")
            .Sign = ""
            .signPath = Trim(dR("user_signpath") & "")
            .Etc1 = Trim(dR("user_etc1") & "")
            .Etc2 = Trim(dR("user_etc2") & "")
            .inDate = Trim(dR("user_indate") & "")
            .pwDate = Trim(dR("user_pwdate") & "")
            .Etc3 = Trim(dR("user_etc3") & "")
            .Etc4 = Trim(dR("user_etc4") & "")
            .Etc5 = Trim(dR("user_etc5") & "")
            .certID = Trim(dR("user_certid") & "")
            .certPass = Trim(dR("user_certpass") & "")
            .certDN = Trim(dR("user_certdn") & "")
            .certSSN = Trim(dR("user_certssn") & "")
            .certStatus = Trim(dR("user_certstatus") & "")
            .certSymd = Trim(dR("user_certsymd") & "")
            .certEymd = Trim(dR("user_certeymd") & "")
            .certNumber = Trim(dR("user_certnumber") & "")
            .certDate = Trim(dR("user_certdate") & "")
            .Lock = Trim(dR("user_lock") & "")
            .lockDate = Trim(dR("user_lockdate") & "")
        End With
        usrReadFromRs = wusrR
    End Function

    ''' <summary>
    ''' Resets the record's text fields to "" and the six permission flags to "0", with authIndex as
    ''' six zeros. Because ousrR is ByVal, the changes reach the caller's variable only if
    ''' userRecord is a reference type.
    ''' </summary>
    Public Sub usrRecordClear(ByVal ousrR As pelnodexVarSetup.clsVarSetup.userRecord)
        With ousrR
            .ID = ""
            .Pass = ""
            .Bu = ""
            .SeBu = ""
            .Name = ""
            .Jungji = ""
            .Part = ""
            .Sign = ""
            .signPath = ""
            .Etc1 = ""
            .Etc2 = ""
            .inDate = ""
            .pwDate = ""
            .Etc3 = ""
            .Etc4 = ""
            .Etc5 = ""
            .certID = ""
            .certPass = ""
            .certDN = ""
            .certSSN = ""
            .certStatus = ""
            .certSymd = ""
            .certEymd = ""
            .certNumber = ""
            .certDate = ""
            .Lock = ""
            .lockDate = ""
            .All = "0"
            .aSelect = "0"
            .aInsert = "0"
            .aUpdate = "0"
            .aDelete = "0"
            .aPrint = "0"
            .authIndex = "000000"

            .EMRReadingAuth = False
        End With
    End Sub

    ''' <summary>
    ''' Sets all six permission flags and authIndex to "1". It has the same ByVal rule as
    ''' usrRecordClear.
    ''' </summary>
    Public Sub usrAuthSetting(ByVal ousrR As pelnodexVarSetup.clsVarSetup.userRecord)
        With ousrR
            .All = "1"
            .aSelect = "1"
            .aInsert = "1"
            .aUpdate = "1"
            .aDelete = "1"
            .aPrint = "1"
            .authIndex = "111111"
        End With
    End Sub

    ''' <summary>
    ''' Returns it_ibymd of a row for Chart whose range covers Ymd, meaning it_ibymd is on or before
    ''' Ymd and it_teymd is empty or on or after Ymd. It returns "" when no row matches. The query
    ''' has no ORDER BY, so with several matches the database decides which row comes first.
    ''' </summary>
    Public Function itSeek(ByVal Chart As String, ByVal Ymd As String) As String
        Dim mDt As New DataTable
        Dim SqlQry As String

        SqlQry = ""
        SqlQry = SqlQry & vbLf & "SELECT it_ibymd "
        SqlQry = SqlQry & vbLf & "FROM it "
        SqlQry = SqlQry & vbLf & "WHERE it_chart = '" & Chart & "' "
        SqlQry = SqlQry & vbLf & " AND it_ibymd <= '" & Ymd & "' "
        SqlQry = SqlQry & vbLf & " AND ( it_teymd = '' OR ( it_teymd <> '' AND it_teymd >= '" & Ymd & "')) "
        mDt = My_SELECT(myCon, SqlQry, WSREC.DBDir)
        If mDt.Rows.Count = 0 Then
            itSeek = ""
        Else
            itSeek = Trim(mDt.Rows(0)("it_ibymd") & "")
        End If
        mDt = Nothing

    End Function
    ''' <summary>
    ''' Fills Suname, Sex and Age through ByRef for Chart, using Ymd as the reference date for the
    ''' age. An unknown chart blanks all three.
    ''' </summary>
    Public Sub injukSeek(ByVal Chart As String, ByVal Ymd As String _
                         , ByRef Suname As String, ByRef Sex As String _
                         , ByRef Age As String)

        Dim mDT As New DataTable
        Dim Jumin As String = ""
        Dim SqlQry As String

        SqlQry = ""
        SqlQry = SqlQry & vbLf & "SELECT wj_suname, wj_birthday, wj_sex "
        SqlQry = SqlQry & vbLf & "FROM wj "
        SqlQry = SqlQry & vbLf & "WHERE wj_chart = '" & Chart & "' "
        mDT = My_SELECT(myCon, SqlQry, WSREC.DBDir)
        If mDT.Rows.Count = 0 Then
            Suname = ""
            Sex = ""
            Age = ""
        Else
            Suname = Trim(mDT.Rows(0)("wj_suname") & "")
            Jumin = Trim(mDT.Rows(0)("wj_birthday") & "")
            Sex = Trim(mDT.Rows(0)("wj_sex") & "")
            ' Val reads only the leading number of the first three characters of AgeCalculate's
            ' text and stops at the first non-digit. The number is then stored back as text in
            ' Age.
            Age = Val(Left(AgeCalculate(Ymd, Jumin), 3))
        End If
        mDT = Nothing

    End Sub
    ''' <summary>
    ''' Returns jy_auto of a jy row matching the key and ysCode on Ymd, or 0 when there is none.
    ''' Saup must be numeric because it indexes WKSREC.
    ''' </summary>
    Public Function jyDuplicateSeek(ByVal jyTbl As String, ByVal Saup As String, ByVal Weibgu As String _
                               , ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String _
                               , ByVal Ymd As String, ByVal ysCode As String) As Double

        Dim mDt As New DataTable
        Dim SQL As String

        SQL = ""
        SQL = SQL & vbLf & "SELECT jy_auto"
        SQL = SQL & vbLf & "FROM " & jyTbl & " "
        SQL = SQL & vbLf & " WHERE jy_saup = '" & Saup & "' "
        SQL = SQL & vbLf & " AND jy_weibgu = '" & Weibgu & "' "
        SQL = SQL & vbLf & " AND jy_chart = '" & Chart & "' "
        SQL = SQL & vbLf & " AND jy_yuhyung = '" & Yuhyung & "' "

        ' The jinchal column joins the key only when the Saup's kSetup10 is "M" or its kSetup28 is
        ' "Y". The same test appears in gdAutoSeek and OrderHistoryAdd so that they match the same
        ' rows.
        If UCase(Trim(WKSREC(CInt(Saup)).kSetup10)) = "M" Or UCase(Trim(WKSREC(CInt(Saup)).kSetup28)) = "Y" Then
            SQL = SQL & vbLf & " AND jy_jinchal = '" & Jinchal & "' "
        End If

        SQL = SQL & vbLf & " AND jy_ymd = '" & Ymd & "' "
        SQL = SQL & vbLf & " AND jy_yscode = '" & ysCode & "' "
        SQL = SQL & vbLf & " AND jy_dc <> '1' " '상대방 삭제건 아님
        ' Runs against WSREC.JinryoDir plus Saup, a separate target for each Saup, unlike most
        ' lookups here, which use WSREC.DBDir.
        mDt = My_SELECT(myCon, SQL, WSREC.JinryoDir & Saup)

        If mDt.Rows.Count = 0 Then
            jyDuplicateSeek = 0
        Else
            jyDuplicateSeek = CDbl(mDt.Rows(0)("jy_auto"))
        End If
        mDt = Nothing

    End Function
    ''' <summary>
    ''' LAST_INSERT_ID() is MySQL's last auto-increment value generated on the connection that runs
    ''' the query, not a column of the matched rows. The WHERE clause only decides whether any row
    ''' comes back, and every returned row carries the same value.
    ''' </summary>
    Public Function jyAutoSeek(ByVal jyTbl As String, ByVal jrAuto As Double _
                               , ByVal Saup As String _
                               , ByVal Ymd As String, ByVal Dup As Long, ByVal ysCode As String) As Double

        Dim mDt As New DataTable
        Dim SQL As String

        SQL = ""
        SQL = SQL & vbLf & "SELECT LAST_INSERT_ID() AS jyauto"
        SQL = SQL & vbLf & "FROM " & jyTbl & " "
        SQL = SQL & vbLf & " WHERE jy_jrauto = " & jrAuto & " "
        SQL = SQL & vbLf & " AND jy_ymd = '" & Ymd & "' "
        SQL = SQL & vbLf & " AND jy_dc <> '1' " '상대방 삭제건 아님
        mDt = My_SELECT(myCon, SQL, WSREC.JinryoDir & Saup)
        If mDt.Rows.Count = 0 Then
            jyAutoSeek = 0
        Else
            ' The alias is "jyauto" but is read as "jyAuto". This works because DataTable column
            ' lookup falls back to a case-insensitive match.
            jyAutoSeek = CDbl(mDt.Rows(0)("jyAuto"))
        End If
        mDt = Nothing
    End Function

    ''' <summary>
    ''' Returns gd_auto of the first gd row matching the key, Ymd, Gubun and SebuGubun, with rows
    ''' whose gd_dc is '1' excluded. It returns 0 when nothing matches.
    ''' </summary>
    Public Function gdAutoSeek(ByVal GdTbl As String, ByVal Saup As String, ByVal Weibgu As String _
                               , ByVal Chart As String, ByVal Yuhyung As String, ByVal Jinchal As String _
                               , ByVal Ymd As String, ByVal Gubun As String, ByVal SebuGubun As String) As Double
        Dim mDt As New DataTable
        Dim SQL As String

        SQL = ""
        SQL = SQL & vbLf & "SELECT gd_auto FROM " & GdTbl & " "
        SQL = SQL & vbLf & "WHERE gd_saup = '" & Saup & "' "
        SQL = SQL & vbLf & " AND gd_weibgu = '" & Weibgu & "' "
        SQL = SQL & vbLf & " AND gd_chart = '" & Chart & "' "
        SQL = SQL & vbLf & " AND gd_yuhyung = '" & Yuhyung & "' "
        '수정시작 : 2020.03.21 표준 코드 요청 건
        If UCase(Trim(WKSREC(CInt(Saup)).kSetup10)) = "M" Or UCase(Trim(WKSREC(CInt(Saup)).kSetup28)) = "Y" Then
            SQL = SQL & vbLf & " AND gd_jinchal = '" & Jinchal & "' "
        End If
        '수정끝 : 2020.03.21 표준 코드 요청 건
        SQL = SQL & vbLf & " AND gd_ymd = '" & Ymd & "' "
        SQL = SQL & vbLf & " AND gd_gubun = '" & Gubun & "' "
        SQL = SQL & vbLf & " AND gd_sebugubun = '" & SebuGubun & "' "
        SQL = SQL & vbLf & " AND gd_dc <> '1' " '상대방 삭제건 아님

        mDt = My_SELECT(myCon, SQL, WSREC.DBDir)

        If mDt.Rows.Count = 0 Then
            gdAutoSeek = 0
        Else
            gdAutoSeek = CDbl(mDt.Rows(0)("gd_auto"))
        End If
        mDt = Nothing

    End Function
    ''' <summary>
    ''' Returns "Y" when gh holds any row for the trimmed Ymd with gh_saup '00', and "N" otherwise.
    ''' No other saup value is checked.
    ''' </summary>
    Public Function GonghyuCheck(ByVal Ymd As String) As String
        Dim mDt As New DataTable
        Dim SQL As String

        SQL = ""
        SQL = SQL & vbLf & "SELECT * FROM gh "
        SQL = SQL & vbLf & "WHERE gh_ymd = '" & Trim(Ymd) & "' "
        SQL = SQL & vbLf & "  AND gh_saup = '00' "
        mDt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If mDt.Rows.Count = 0 Then
            GonghyuCheck = "N"
        Else
            GonghyuCheck = "Y"
        End If
    End Function
    ''' <summary>
    ''' Same LAST_INSERT_ID() pattern with no filter. An empty table returns no rows, so the result
    ''' is 0 even after an insert elsewhere on the connection.
    ''' </summary>
    Public Function esAutoSeek(ByVal esTbl As String) As Double
        Dim mDt As New DataTable
        Dim SQL As String

        SQL = ""
        SQL = SQL & vbLf & "SELECT LAST_INSERT_ID() AS esauto FROM " & esTbl & " "

        mDt = My_SELECT(myCon, SQL, WSREC.DBDir)

        If mDt.Rows.Count = 0 Then
            esAutoSeek = 0
        Else
            esAutoSeek = CDbl(mDt.Rows(0)("esAuto"))
        End If
        mDt = Nothing

    End Function
    Public Function JinRyo_Ys(ByVal Saup As String, ByVal Weibgu As String, ByVal chart As String _
                              , ByVal Yuhyung As String, ByVal Jinchal As String _
                              , ByVal ysCode As String, ByVal ysMyung As String _
                              , ByVal Start_YM As Date, ByVal End_YM As Date) As DataTable

        Dim mDt As New DataTable
        Dim ds As New DataSet("Temp_DB")
        Dim jyDt As DataTable = ds.Tables.Add("Jinryo_ys")
        Dim fmDt As DataTable
        Dim SQL As String
        Dim LoopDay As Date
        Dim JyTbl As String = ""

        JinRyo_Ys = Nothing
        LoopDay = Start_YM

        Do
            ' Months are compared only as yyyyMM, so the day drift from AddMonths clamping, such
            ' as day 31 becoming day 28, never skips or repeats a month.
            If Format(LoopDay, "yyyyMM") > Format(End_YM, "yyyyMM") Then Exit Do
            JyTbl = Mid(Mtrim(LoopDay), 1, 6)
            ' The table name is qualified as JinryoDir plus Saup, then ".jy" plus the month, taken
            ' as the first six characters of Mtrim's text.
            Dim joinTable As String = WSREC.JinryoDir & Saup & ".jy" & JyTbl
            SQL = ""
            SQL &= vbCrLf & "SELECT  jy_auto, jy_jrauto, jy_jinchal,jy_ymd, jy_yscode, jy_myung, jy_gu, jy_wecode, jy_ilto, jy_haesu, jy_chongto"
            SQL &= vbCrLf & "        ,jy_yongbup, jy_username, jy_hcode, jy_mcode, jy_bcode, jy_jcode, jy_dup, jy_chamgo"
            SQL &= vbCrLf & "FROM " & joinTable & ""
            SQL &= vbCrLf & "WHERE jy_saup = '" & Saup & "'"
            If Weibgu <> "" Then SQL &= vbCrLf & " AND jy_weibgu = '" & Weibgu & "'"
            If chart <> "" Then SQL &= vbCrLf & "  AND jy_chart = '" & chart & "'"
            If Yuhyung <> "" Then SQL &= vbCrLf & "  AND jy_yuhyung = '" & Yuhyung & "' "
            If Jinchal <> "" Then SQL &= vbCrLf & "  AND jy_jinchal = '" & Jinchal & "' "
            If Trim(ysCode) = "" Then
                SQL &= vbCrLf & "  AND jy_myung LIKE CONCAT(@ysMyung, '%') "
            Else
                SQL &= vbCrLf & " AND jy_yscode = '" & ysCode & "' "
            End If
            ' Only the first month is bounded below by the start day and only the last month above
            ' by the end day. A range from mid-November to early January reads three tables, with
            ' the December one unbounded. A one-month range gets both bounds.
            If Mid(Mtrim(LoopDay), 1, 6) = Mid(Mtrim(Start_YM), 1, 6) Then
                '저장과 시작일 계산월이 같으면
                SQL &= vbCrLf & "  AND jy_ymd >= '" & Mtrim(Start_YM) & "'"
            End If
            If Mid(Mtrim(LoopDay), 1, 6) = Mid(Mtrim(End_YM), 1, 6) Then
                '저장과 종료일 계산월이 같으면
                SQL &= vbCrLf & "  AND jy_ymd <= '" & Mtrim(End_YM) & "'"
            End If

            fmDt = My_SELECT(myCon, SQL, WSREC.JinryoDir & Saup, New With {ysMyung})
            ' The first Merge gives the empty jyDt its columns, and later months add their rows.
            jyDt.Merge(fmDt)

            LoopDay = LoopDay.AddMonths(1)
        Loop
        ' Sorting the view and copying it with ToTable returns a new, ordered table instead of
        ' jyDt itself.
        jyDt.DefaultView.Sort = "jy_ymd DESC"
        JinRyo_Ys = jyDt.DefaultView.ToTable
    End Function
    ''' <summary>
    ''' Returns an ndis_gongsang value from nmsgdis for nInx "1" or "3". Any other nInx returns
    ''' Gongsang unchanged without a query.
    ''' </summary>
    Public Function nGongsangSeek(ByVal nInx As String, ByVal Gongsang As String, ByVal Fymd As String, ByVal Jumin As String _
                                  , Optional ByVal Suname As String = "") As String
        Dim mDt As New DataTable
        Dim SQL As String
        Dim babyCk As String = ""

        If Trim(nInx) <> "1" And Trim(nInx) <> "3" Then
            nGongsangSeek = Gongsang
            Exit Function
        End If

        babyCk = BabyCheck(Jumin)

        SQL = ""
        SQL = SQL & vbLf & "SELECT ndis_gongsang"
        SQL = SQL & vbLf & "FROM nmsgdis "
        SQL = SQL & vbLf & " WHERE ndis_index = '" & nInx & "' "
        ' Encryptsql's result is inserted unquoted, so it must already be a complete SQL
        ' expression. When BabyCheck gives "1", Suname is added to the match.
        SQL = SQL & vbLf & " AND ndis_jumin = " & Encryptsql(Jumin) & " "
        If Trim(babyCk) = "1" Then
            SQL = SQL & vbLf & " AND ndis_suname = '" & Suname & "' "
        End If
        ' The first query wants a row whose range covers Fymd (symd on or before it, eymd strictly
        ' after it) and takes the one with the latest start.
        SQL = SQL & vbLf & " AND ndis_symd <= '" & Fymd & "' "
        SQL = SQL & vbLf & " AND ndis_eymd > '" & Fymd & "' "
        SQL = SQL & vbLf & " ORDER BY ndis_symd DESC "
        mDt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If mDt.Rows.Count = 0 Then
            mDt = Nothing

            ' The retry drops the date range. A person with rows but none covering Fymd gets "0",
            ' and a person with no rows at all gets the Gongsang passed in.
            SQL = ""
            SQL = SQL & vbLf & "SELECT ndis_gongsang"
            SQL = SQL & vbLf & "FROM nmsgdis "
            SQL = SQL & vbLf & " WHERE ndis_index = '" & nInx & "' "
            SQL = SQL & vbLf & " AND ndis_jumin = " & Encryptsql(Jumin) & " "
            If Trim(babyCk) = "1" Then
                SQL = SQL & vbLf & " AND ndis_suname = '" & Suname & "' "
            End If
            mDt = My_SELECT(myCon, SQL, WSREC.DBDir)
            If mDt.Rows.Count = 0 Then
                nGongsangSeek = Gongsang
            Else
                nGongsangSeek = "0"
            End If
        Else
            nGongsangSeek = Trim(mDt.Rows(0)("ndis_gongsang") & "")
        End If
        mDt = Nothing

    End Function
    ''' <summary>
    ''' True when ys has a row with exactly this ys_code.
    ''' </summary>
    Public Function ysCodeSeek(ByVal ysCode As String) As Boolean
        Dim mDt As New DataTable
        Dim SqlQry As String

        SqlQry = ""
        SqlQry = SqlQry & vbLf & "SELECT ys_code FROM ys "
        SqlQry = SqlQry & vbLf & "WHERE ys_code = '" & ysCode & "' "
        mDt = My_SELECT(myCon, SqlQry, WSREC.DBDir)
        If mDt.Rows.Count = 0 Then
            ysCodeSeek = False
        Else
            ysCodeSeek = True
        End If
    End Function
    ''' <summary>
    ''' Rebuilds the 'B' rows of ddTbl for one patient key on Cymd from the jr and jy month tables
    ''' named by Cymd's first six characters. The steps are: delete the old 'B' rows, find the
    ''' highest dd_dup left, then copy each jy row under a new dd_dup.
    ''' </summary>
    Public Sub OrderHistoryAdd(ByVal wjrR As jrRecord, ByVal Cymd As String _
                               , ByVal ddTbl As String)
        Dim mDt As New DataTable
        Dim ydDt As DataTable
        Dim SQL As String
        Dim ddDup As Integer = 0
        Dim jrTbl As String = ""
        Dim jyTbl As String = ""
        Dim jrGu As String = ""
        Dim jrExtend As String = ""

        jrTbl = "jr" & Mid(Cymd, 1, 6)
        jyTbl = "jy" & Mid(Cymd, 1, 6)

        SQL = ""
        SQL = SQL & vbLf & "SELECT dd_chart "
        SQL = SQL & vbLf & "FROM " & ddTbl & " "
        SQL = SQL & vbLf & "WHERE dd_saup = '" & wjrR.Saup & "' "
        SQL = SQL & vbLf & "  AND dd_weibgu = '" & wjrR.Weibgu & "' "
        SQL = SQL & vbLf & "  AND dd_chart = '" & wjrR.Chart & "' "
        SQL = SQL & vbLf & "  AND dd_yuhyung = '" & wjrR.Yuhyung & "' "
        '수정시작 : 2020.03.21 표준 코드 요청 건
        If UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup10)) = "M" Or UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup28)) = "Y" Then
            SQL = SQL & vbLf & "  AND dd_jinchal = '" & wjrR.Jinchal & "' "
        End If
        '수정끝 : 2020.03.21 표준 코드 요청 건
        SQL = SQL & vbLf & "  AND dd_ymd = '" & Cymd & "' "
        SQL = SQL & vbLf & "  AND dd_gubun = 'B' "
        mDt = My_SELECT(myCon, SQL, WSREC.DBDir)
        ' The SELECT only checks that 'B' rows exist before deleting them, and the DELETE repeats
        ' the same filter.
        If mDt.Rows.Count > 0 Then
            SQL = ""
            SQL = SQL & vbLf & "DELETE FROM " & ddTbl & " "
            SQL = SQL & vbLf & "WHERE dd_saup = '" & wjrR.Saup & "' "
            SQL = SQL & vbLf & "  AND dd_weibgu = '" & wjrR.Weibgu & "' "
            SQL = SQL & vbLf & "  AND dd_chart = '" & wjrR.Chart & "' "
            SQL = SQL & vbLf & "  AND dd_yuhyung = '" & wjrR.Yuhyung & "' "
            If UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup10)) = "M" Or UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup28)) = "Y" Then
                SQL = SQL & vbLf & "  AND dd_jinchal = '" & wjrR.Jinchal & "' "
            End If
            SQL = SQL & vbLf & "  AND dd_ymd = '" & Cymd & "' "
            SQL = SQL & vbLf & "  AND dd_gubun = 'B' "
            My_EXECUTE(myCon, SQL, WSREC.DBDir)
        End If
        mDt = Nothing

        SQL = ""
        ' The maximum is taken after the delete and across every dd_gubun, so new rows continue
        ' after the numbers that rows of other gubun values still hold. If those reach 3 and the
        ' jr rows have two jy rows and one jy row, the new rows get 4, 5 and 6.
        SQL = SQL & vbLf & "SELECT IFNULL(MAX(dd_dup), 0) AS dddup "
        SQL = SQL & vbLf & "FROM " & ddTbl & " "
        SQL = SQL & vbLf & "WHERE dd_saup = '" & wjrR.Saup & "' "
        SQL = SQL & vbLf & "  AND dd_weibgu = '" & wjrR.Weibgu & "' "
        SQL = SQL & vbLf & "  AND dd_chart = '" & wjrR.Chart & "' "
        SQL = SQL & vbLf & "  AND dd_yuhyung = '" & wjrR.Yuhyung & "' "
        If UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup10)) = "M" Or UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup28)) = "Y" Then
            SQL = SQL & vbLf & "  AND dd_jinchal = '" & wjrR.Jinchal & "' "
        End If
        SQL = SQL & vbLf & "  AND dd_ymd = '" & Cymd & "' "
        mDt = My_SELECT(myCon, SQL, WSREC.DBDir)
        If mDt.Rows.Count = 0 Then
            ddDup = 0
        Else
            ' The alias is "dddup" and is read as "ddDup" through the case-insensitive column
            ' lookup.
            If IsDBNull(mDt.Rows(0)("ddDup")) = True Then
                ddDup = 0
            Else
                ddDup = mDt.Rows(0)("ddDup")
            End If
        End If
        mDt = Nothing

        SQL = ""
        SQL = SQL & vbLf & "SELECT * FROM " & jrTbl & " "
        SQL = SQL & vbLf & "WHERE jr_saup = '" & wjrR.Saup & "' "
        SQL = SQL & vbLf & "  AND jr_weibgu = '" & wjrR.Weibgu & "' "
        SQL = SQL & vbLf & "  AND jr_chart = '" & wjrR.Chart & "' "
        SQL = SQL & vbLf & "  AND jr_yuhyung = '" & wjrR.Yuhyung & "' "
        If UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup10)) = "M" Or UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup28)) = "Y" Then
            SQL = SQL & vbLf & "  AND jr_jinchal = '" & wjrR.Jinchal & "' "
        End If
        SQL = SQL & vbLf & "  AND jr_ymd = '" & Cymd & "'"
        SQL = SQL & vbLf & "  AND jr_dc <> '1' "
        SQL = SQL & vbLf & "ORDER BY jr_dd ASC "

        ydDt = My_SELECT(myCon, SQL, WSREC.JinryoDir & wjrR.Saup)

        ' With no jr rows the method ends here, but the old 'B' rows are already deleted.
        If ydDt.Rows.Count = 0 Then
            Exit Sub
        End If

        For irow As Integer = 0 To ydDt.Rows.Count - 1

            SQL = ""
            SQL = SQL & vbLf & "SELECT * FROM " & jyTbl & " "
            SQL = SQL & vbLf & "WHERE jy_saup = '" & wjrR.Saup & "' "
            SQL = SQL & vbLf & "  AND jy_weibgu = '" & wjrR.Weibgu & "' "
            SQL = SQL & vbLf & "  AND jy_chart = '" & wjrR.Chart & "' "
            SQL = SQL & vbLf & "  AND jy_yuhyung = '" & wjrR.Yuhyung & "' "
            If UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup10)) = "M" Or UCase(Trim(WKSREC(CInt(wjrR.Saup)).kSetup28)) = "Y" Then
                SQL = SQL & vbLf & "  AND jy_jinchal = '" & wjrR.Jinchal & "' "
            End If
            ' jy rows are matched to the jr row by jy_jrauto and by jy_dd, which is characters 7–8
            ' of Cymd.
            SQL = SQL & vbLf & "  AND jy_dd = '" & Mid(Cymd, 7, 2) & "' "
            SQL = SQL & vbLf & "  AND jy_jrauto = @JrAuto "
            SQL = SQL & vbLf & "  AND jy_dc <> '1' "
            SQL = SQL & vbLf & "ORDER BY jy_dup ASC "
            mDt = My_SELECT(myCon, SQL, WSREC.JinryoDir & wjrR.Saup, New With {.JrAuto = ydDt.Rows(irow)("jr_auto")})
            If mDt.Rows.Count = 0 Then
            Else
                For jrow As Integer = 0 To mDt.Rows.Count - 1
                    ddDup = ddDup + 1
                    jrGu = Trim(mDt.Rows(jrow)("jy_gu") & "")
                    jrExtend = Trim(mDt.Rows(jrow)("jy_extendcode") & "")
                    ' An "M" extend code in either case replaces the jy_gu value and is stored
                    ' exactly as read.
                    If UCase(jrExtend) = "M" Then jrGu = jrExtend
                    SQL = ""
                    ' REPLACE INTO is MySQL's insert that first removes any row with the same
                    ' unique key. dd_jinchal always receives wjrR.Jinchal, even when jinchal is
                    ' not part of the filter.
                    SQL = SQL & vbLf & "REPLACE INTO " & ddTbl & " "
                    SQL = SQL & vbLf & " ( dd_saup, dd_weibgu, dd_chart, dd_yuhyung, dd_jinchal, dd_ymd, dd_dup, dd_chojae, dd_gubun, dd_code, dd_myung, dd_ilto, dd_haesu, dd_chongto, dd_yongbup, dd_gupyeo, "
                    SQL = SQL & vbLf & " dd_yewe, dd_gyobu, dd_username, dd_chamgo, dd_hcode, dd_mcode, dd_seq, dd_mcseq ) "
                    SQL = SQL & vbLf & " VALUES ( "
                    SQL = SQL & vbLf & " '" & wjrR.Saup & "', '" & wjrR.Weibgu & "', '" & wjrR.Chart & "', '" & wjrR.Yuhyung & "', '" & wjrR.Jinchal & "', '" & Cymd & "', " & ddDup & ", '" & wjrR.Chojae & "', 'B', "
                    SQL = SQL & vbLf & " '" & Trim(mDt.Rows(jrow)("jy_yscode") & "") & "', '" & GetStr(Trim(mDt.Rows(jrow)("jy_myung") & ""), 0) & "', '" & mDt.Rows(jrow)("jy_ilto") & "', '" & mDt.Rows(jrow)("jy_haesu") & "', '" & mDt.Rows(jrow)("jy_chongto") & "', "
                    SQL = SQL & vbLf & " '" & GetStr(Trim(mDt.Rows(jrow)("jy_yongbup") & ""), 0) & "', '" & jrGu & "', '" & Trim(mDt.Rows(jrow)("jy_wecode") & "") & "', '" & mDt.Rows(jrow)("jy_gyobu") & "', '" &
                                    Trim(mDt.Rows(jrow)("jy_username") & "") & "', "
                    ' jy_milto and jy_mcauto are inserted unquoted, so they must be numeric and
                    ' non-null or the statement fails.
                    SQL = SQL & vbLf & " '" & GetStr(Trim(mDt.Rows(jrow)("jy_chamgo") & ""), 0) & "', '" & Trim(mDt.Rows(jrow)("jy_hcode") & "") & "', '" & Trim(mDt.Rows(jrow)("jy_mcode") & "") & "', " & mDt.Rows(jrow)("jy_milto") & ", " & mDt.Rows(jrow)("jy_mcauto") & " ) "

                    My_EXECUTE(myCon, SQL, WSREC.DBDir)

                Next

            End If
            mDt = Nothing

        Next
        ydDt = Nothing
    End Sub

    ''' <summary>
    ''' Writes one selfmedicinehistory row through modCommon.DpExecute against "cs2002". The @ names
    ''' are filled from pList properties of the same name, which is why HpName and HpCode are stored
    ''' as HospitalName and Yoyangkiho. REPLACE overwrites any row with the same unique key.
    ''' </summary>
    Public Sub SelfMedicineHistoryAdd(ByVal OrderNumber As String, ByVal Symd As String, ByVal Eymd As String, ByVal Chart As String, ByVal HpName As String, ByVal HpCode As String, ByVal Bigo As String, ByVal User As String)
        Dim Sql As String
        Dim pList As New pelnodexModels.Cs2002.SelfMedicineHistory

        With pList
            .OrderNumber = OrderNumber
            .Symd = Symd
            .Eymd = Eymd
            .Chart = Chart
            .HospitalName = HpName
            .Yoyangkiho = HpCode
            .Bigo = Bigo
            .User = User
        End With
        Sql = " REPLACE INTO selfmedicinehistory (smh_ordernumber, smh_symd, smh_eymd, smh_chart, smh_yoyangkiho, smh_hospitalname, smh_bigo, smh_user) " & vbCrLf &
              "             VALUES (@OrderNumber, @Symd, @Eymd, @Chart, @Yoyangkiho, @HospitalName, @Bigo, @User) "
        Call modCommon.DpExecute(myCon, Sql, pList, "cs2002")
    End Sub

    Friend Sub Bar_Show(ParentCtrl As Form, pnl As DevComponents.DotNetBar.PanelEx, Optional ByVal Text As String = "")
        pnl.Text = Text
        pnl.Parent = ParentCtrl
        pnl.Visible = True
        ' Centres the panel and raises it 25 pixels. For an 800×600 form and a 300×100 panel it
        ' gives (250, 225), and a panel larger than the form is clamped to 0. "/" produces a
        ' Double that is rounded to even when stored in an Integer.
        Dim cX As Integer = (ParentCtrl.Width / 2) - (pnl.Width / 2)
        If cX < 0 Then cX = 0
        Dim cY As Integer = (ParentCtrl.Height / 2) - (pnl.Height / 2) - 25
        If cY < 0 Then cY = 0
        pnl.Location = New Point(cX, cY)
        pnl.BringToFront()
        ' Refresh repaints the form at once, so the panel appears even if the caller keeps the UI
        ' thread busy afterwards.
        ParentCtrl.Refresh()
    End Sub

    ''' <summary>
    ''' Hides the panel without detaching it from the parent that Bar_Show gave it.
    ''' </summary>
    Friend Sub Bar_Hide(pnl As DevComponents.DotNetBar.PanelEx)
        pnl.Visible = False
        pnl.Invalidate()
    End Sub

    Friend Sub Bar_Loading(pnl As DevComponents.DotNetBar.PanelEx, ByVal Text As String)
        pnl.Text = Text
        ' Invalidate only queues a repaint, so the new text appears the next time the message loop
        ' runs, unlike the Refresh in Bar_Show.
        pnl.Invalidate()
    End Sub

End Module
