' The maker's shared data-access module, written from how calbeLor calls it.
Imports Dapper

Namespace pelnodexModCommon

    ''' <summary>Database folders of the running site; the host fills it at start.</summary>
    Public Class WSRECord
        Public DBDir As String
        Public JinryoDir As String
        Public MisDir As String
        ''' <summary>True when users log in with a password; False lets every user in with all rights.</summary>
        Public PassYn As Boolean
        ''' <summary>"Y", "A" or "M" turns on the per-program rights of the userauth table.</summary>
        Public Setup121 As String = ""
        ''' <summary>True when the site is an oriental-medicine (한방) one.</summary>
        Public HanLocalYn As Boolean
        ''' <summary>"Y": the past-history lists show every date, also those after the visit.</summary>
        Public Setup166 As String = ""
        ''' <summary>The encryption type the *_jumin columns are written with (stored in *_enctype).</summary>
        Public Setup237 As String = ""
        ''' <summary>"Y" turns e-signature by certificate on; Setup32 says for whom (1 all, 2 all but the office, 3 doctors or narcotics).</summary>
        Public Setup30 As String = ""
        Public Setup32 As String = ""
        ''' <summary>"Y" when orders are not sent to the pharmacy.</summary>
        Public Setup64 As String = ""
        ''' <summary>"1" when prescriptions are sent through HIRA DUR.</summary>
        Public Setup179 As String = ""
        ''' <summary>"Y" when the order copies (jiYYYYMM) are kept.</summary>
        Public Setup204 As String = ""
        ''' <summary>"Y" when changes need the user's signature (EMR sign pad).</summary>
        Public Setup240 As String = ""
        ''' <summary>True when narcotics are reported to NIMS on dispensing (조제보고) rather than on the order.</summary>
        Public UseJojeBogo As Boolean
        ''' <summary>"Y" when orders may be given for a week ahead (주간처방).</summary>
        Public WeekChurbang As String = ""
        ''' <summary>Days of a weekly order when WeekChurbang is on.</summary>
        Public Setup103 As String = ""
        ''' <summary>First character "Y": a support department's processed order cannot be DC'd.</summary>
        Public Setup22 As String = ""
        ''' <summary>"Y": rehab (la) and blood-use (bloodout) records follow their orders.</summary>
        Public Setup75 As String = ""
        ''' <summary>"Y": only the user who entered an order (or Part "9") may DC it.</summary>
        Public Setup94 As String = ""
        ''' <summary>Days the code order list shows after its start day (at most 31; 7 when not a number).</summary>
        ''' <summary>"Y": a DC'd order also cancels its therapy reservation (ptschedule).</summary>
        Public Setup153 As String = ""
        ''' <summary>"Y": industrial-accident (05) summaries are kept apart by their entrustment flag.</summary>
        Public Setup183 As String = ""
        ''' <summary>"Y": from the day Setup203 on, meal slips (fd) are no longer rewritten by order changes.</summary>
        Public Setup202 As String = ""
        Public Setup203 As String = ""
        ''' <summary>"Y": a visit's pick-up flags (jr_etc3, jr_etc4) follow its orders' jy_bs.</summary>
        Public Setup206 As String = ""
        ''' <summary>True lets acted orders still be changed.</summary>
        Public UnLock_ActingData As Boolean
        ''' <summary>"1": narcotics are locked by their dispensing; otherwise by their NIMS report.</summary>
        Public DrugBogoGubun As String = ""
        ''' <summary>The site runs industrial-accident (산재) care.</summary>
        Public SanjaeYn As Boolean
        ''' <summary>Support departments the site runs: pharmacy, injection room, physiotherapy, laboratory, radiology, reading.</summary>
        Public YakukYn As Boolean
        Public JusasilYn As Boolean
        Public IhakYn As Boolean
        Public GumsasilYn As Boolean
        Public XrayYn As Boolean
        Public PandokYn As Boolean
    End Class

    ''' <summary>Settings of one business unit (saup); WKSREC(CInt(saup)) holds them.</summary>
    Public Structure WKSRECord
        ''' <summary>"M" keeps each doctor's (jinchal) orders apart.</summary>
        Dim kSetup10 As String
        ''' <summary>"Y" also keeps each doctor's orders apart.</summary>
        Dim kSetup28 As String
        ''' <summary>"Y" when the unit is an oriental-medicine (한방) one.</summary>
        Dim kSetup11 As String
    End Structure

    Partial Public Module modCommon

        ''' <summary>The one connection the host opens; every query goes through it.</summary>
        Public myCon As MySqlConnection
        Public WSREC As New WSRECord
        ''' <summary>Unit settings by unit number 0-99; the host fills them.</summary>
        Public WKSREC(99) As WKSRECord
        ''' <summary>The ID of the logged-in user.</summary>
        Public USERNAME As String = ""
        ''' <summary>The user's certificate for e-signatures.</summary>
        Public certR As pelnodexVarSetup.clsVarSetup.EMRCertRecord

        Private Sub UseDb(con As MySqlConnection, db As String)
            If con.State <> ConnectionState.Open Then con.Open()
            If Not String.IsNullOrEmpty(db) AndAlso Not String.Equals(con.Database, db, StringComparison.OrdinalIgnoreCase) Then con.ChangeDatabase(db)
        End Sub

        Public Function DpQuery(Of T)(con As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As IEnumerable(Of T)
            UseDb(con, db)
            DapperMapper.SetTypeMap({GetType(T)})
            Return con.Query(Of T)(sql, param)
        End Function

        Public Function DpQuery(Of T1, T2, T3, TReturn)(con As MySqlConnection, sql As String, map As Func(Of T1, T2, T3, TReturn), param As Object, db As String, splitOn As String) As IEnumerable(Of TReturn)
            UseDb(con, db)
            DapperMapper.SetTypeMap({GetType(T1), GetType(T2), GetType(T3)})
            Return con.Query(sql, map, param, splitOn:=splitOn)
        End Function

        Public Function DpQuery(Of T1, T2, TReturn)(con As MySqlConnection, sql As String, map As Func(Of T1, T2, TReturn), param As Object, db As String, splitOn As String) As IEnumerable(Of TReturn)
            UseDb(con, db)
            DapperMapper.SetTypeMap({GetType(T1), GetType(T2)})
            Return con.Query(sql, map, param, splitOn:=splitOn)
        End Function

        Public Function DpQueryFirst(Of T)(con As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As T
            UseDb(con, db)
            DapperMapper.SetTypeMap({GetType(T)})
            Return con.QueryFirstOrDefault(Of T)(sql, param)
        End Function

        Public Function DpExecute(con As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As Integer
            UseDb(con, db)
            Return con.Execute(sql, param)
        End Function

        Public Function MyReader(con As MySqlConnection, sql As String, Optional db As String = "") As MySqlDataReader
            UseDb(con, db)
            Return New MySqlCommand(sql, con).ExecuteReader()
        End Function

        ''' <summary>Runs a SELECT in database db and returns its rows.</summary>
        Public Function My_SELECT(con As MySqlConnection, sql As String, Optional db As String = "", Optional param As Object = Nothing) As DataTable
            UseDb(con, db)
            Dim dt As New DataTable
            Using da As New MySqlDataAdapter(sql, con)
                If param IsNot Nothing Then
                    For Each p In param.GetType().GetProperties()
                        da.SelectCommand.Parameters.AddWithValue("@" & p.Name, p.GetValue(param))
                    Next
                End If
                da.Fill(dt)
            End Using
            Return dt
        End Function

        ''' <summary>Runs a statement in database db; gives the number of rows it changed. lastId receives the auto number the statement gave a new row (0 when none).</summary>
        Public Function My_EXECUTE(con As MySqlConnection, sql As String, Optional db As String = "", Optional ByRef lastId As Double = 0) As Integer
            UseDb(con, db)
            Using cmd As New MySqlCommand(sql, con)
                Dim n As Integer = cmd.ExecuteNonQuery()
                lastId = cmd.LastInsertedId
                Return n
            End Using
        End Function

        ''' <summary>
        ''' The template a table is copied from: its name without the trailing digits
        ''' (jy from jy202612, d from d00002000).
        ''' </summary>
        Private Function TemplateName(tableName As String) As String
            Return tableName.TrimEnd("0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c)
        End Function

        ''' <summary>
        ''' Makes table tableName in database dbName from its template in the same database
        ''' (CREATE TABLE IF NOT EXISTS jinryo01.jy202612 LIKE jinryo01.jy). dirName names the program's
        ''' folder of that table set (jinryo, hjinryo, history, ...), which the database does not need.
        ''' A name without digits is its own template: the schema already holds that table, so nothing is made.
        ''' </summary>
        Public Sub TableCreate(con As MySqlConnection, dirName As String, dbName As String, tableName As String)
            Dim db As String = dbName
            Dim template As String = TemplateName(tableName)
            If template = "" OrElse String.Equals(template, tableName, StringComparison.OrdinalIgnoreCase) Then Exit Sub
            My_EXECUTE(con, "CREATE TABLE IF NOT EXISTS `" & db & "`.`" & tableName & "` LIKE `" & db & "`.`" & template & "`", db)
        End Sub

        ''' <summary>
        ''' True when table tableName is in database dbName. dirName names the program's folder of that
        ''' table set (jinryo, hjinryo, ...), which the database does not need. With create, a missing
        ''' table is first made from its template.
        ''' </summary>
        Public Function TableExist(con As MySqlConnection, dirName As String, dbName As String, tableName As String, Optional create As Boolean = False) As Boolean
            If create AndAlso Not TableExists(dbName, tableName) Then TableCreate(con, "", dbName, tableName)
            Return TableExists(dbName, tableName)
        End Function

        Public Function TableExists(db As String, tableName As String) As Boolean
            Return DpQueryFirst(Of Long)(myCon, "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = @Db AND table_name = @Tbl",
                                         New With {.Db = db, .Tbl = tableName}) > 0
        End Function

        ''' <summary>Reads yyyyMMdd, yyyyMMddHHmmss or any date text; gives defaultValue when it is not a date.</summary>
        Public Function getDate(ymd As String, defaultValue As Date) As Date
            Dim s As String = Trim(ymd & "")
            Dim d As Date
            For Each fmt In {"yyyyMMdd", "yyyyMMddHHmmss", "yyyyMMddHHmm", "yyyyMMddHHmmssfff"}
                If Date.TryParseExact(s, fmt, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
            Next
            If Date.TryParse(s, d) Then Return d
            Return defaultValue
        End Function

        ''' <summary>Age in full years on ymd for a yyyyMMdd birthday, as "45세"; "" when either date is unreadable.</summary>
        Public Function AgeCalculate(ymd As String, birthDay As String) As String
            Dim today As Date = getDate(ymd, Nothing), birth As Date = getDate(birthDay, Nothing)
            If today = Nothing OrElse birth = Nothing Then Return ""
            Dim age As Integer = today.Year - birth.Year
            If today.Month * 100 + today.Day < birth.Month * 100 + birth.Day Then age -= 1
            Return age & "세"
        End Function

        ''' <summary>Digits of a date: a Date gives yyyyMMdd, text keeps only its digits ("2026-12-01" gives "20261201").</summary>
        Public Function Mtrim(value As Object) As String
            If TypeOf value Is Date Then Return Format(CDate(value), "yyyyMMdd")
            Return New String((value & "").ToString().Where(Function(c) Char.IsDigit(c)).ToArray())
        End Function

        ''' <summary>A yyyyMMdd date as "yyyy-MM-dd"; other text comes back as it is.</summary>
        Public Function Dtrim(ymd As String) As String
            Dim s As String = Mtrim(ymd)
            If s.Length < 8 Then Return Trim(ymd & "")
            Return Mid(s, 1, 4) & "-" & Mid(s, 5, 2) & "-" & Mid(s, 7, 2)
        End Function

        ''' <summary>Text made safe inside a quoted SQL literal (gu 0: quotes and backslashes escaped).</summary>
        Public Function GetStr(text As String, gu As Integer) As String
            Return MySqlHelper.EscapeString(text & "")
        End Function

        ''' <summary>The values as a list of quoted SQL literals, for an IN (...) that callers build as text.</summary>
        Public Function QuotedList(values As IEnumerable(Of String)) As String
            Return String.Join(",", values.Select(Function(v) "'" & MySqlHelper.EscapeString(v & "") & "'"))
        End Function

        ''' <summary>Key of the resident-number encryption that the *_jumin columns are stored with.</summary>
        Private Const CryptKey As String = "pelnodex"

        ''' <summary>The SQL expression of an encrypted resident number, to compare with a stored *_jumin column.</summary>
        Public Function Encryptsql(value As String) As String
            Return "TO_BASE64(AES_ENCRYPT('" & MySqlHelper.EscapeString(value & "") & "', '" & CryptKey & "'))"
        End Function

        ''' <summary>True when every doctor of unit saup is an oriental-medicine one (doctor_kwamok 80 and up).</summary>
        Public Function GetHanbangBySaup(saup As String) As Boolean
            Dim dt As DataTable = My_SELECT(myCon, "SELECT SUM(doctor_kwamok >= '80') AS han, SUM(doctor_kwamok < '80') AS yang FROM doctor " &
                                                   "WHERE doctor_saup = @Saup", WSREC.DBDir, New With {.Saup = saup & ""})
            If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("han")) Then Return False
            Return CLng(dt.Rows(0)("han")) > 0 AndAlso CLng(dt.Rows(0)("yang")) = 0
        End Function

        ''' <summary>
        ''' Loads the rights of user on program from userauth into the record (ua_auth "111111": all,
        ''' select, insert, update, delete, print). When WSREC.Setup121 does not turn per-program rights
        ''' on, the user gets all rights. No row or no select right refuses the program.
        ''' </summary>
        Public Function authReadFromID(user As pelnodexVarSetup.clsVarSetup.userRecord, program As String, Optional showMsg As Boolean = False) As Boolean
            Dim auth As String = "111111"
            Select Case UCase(Trim(WSREC.Setup121 & ""))
                Case "Y", "A", "M"
                    Dim dt As DataTable = My_SELECT(myCon, "SELECT ua_auth FROM userauth WHERE ua_id = @Id AND ua_program = @Program", WSREC.DBDir,
                                                    New With {.Id = user.ID & "", .Program = program & ""})
                    auth = If(dt.Rows.Count = 0, "000000", Left(Trim(dt.Rows(0)("ua_auth") & "") & "000000", 6))
            End Select
            With user
                .All = Mid(auth, 1, 1)
                .aSelect = Mid(auth, 2, 1)
                .aInsert = Mid(auth, 3, 1)
                .aUpdate = Mid(auth, 4, 1)
                .aDelete = Mid(auth, 5, 1)
                .aPrint = Mid(auth, 6, 1)
                .authIndex = auth
            End With
            If user.All = "1" OrElse user.aSelect = "1" Then Return True
            If showMsg Then Msg("사용자 '" & user.ID & "'는 " & program & " 사용권한이 없습니다.!!", MessageBoxButtons.OK, 1, "")
            Return False
        End Function

        ''' <summary>
        ''' Loads dll from the program's folder (where this library is) and creates its class cls,
        ''' found by name in any namespace.
        ''' </summary>
        Public Function DllReflection(dll As String, cls As String) As Object
            Dim path As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(modCommon).Assembly.Location), dll)
            If Not IO.File.Exists(path) Then Throw New IO.FileNotFoundException(dll & " is not in the program's folder.", path)
            Dim asm As Reflection.Assembly = Reflection.Assembly.LoadFrom(path)
            Dim t As Type = asm.GetTypes().FirstOrDefault(Function(x) String.Equals(x.Name, cls, StringComparison.OrdinalIgnoreCase))
            If t Is Nothing Then Throw New TypeLoadException(cls & " is not in " & dll & ".")
            Return Activator.CreateInstance(t)
        End Function

        ''' <summary>
        ''' Shows a MessageBox. icon: 1 information, 2 question, 3 warning, 4 error, else none.
        ''' </summary>
        Public Function Msg(text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As Integer = 1, Optional title As String = "") As DialogResult
            Dim mbIcon As MessageBoxIcon
            Select Case icon
                Case 1 : mbIcon = MessageBoxIcon.Information
                Case 2 : mbIcon = MessageBoxIcon.Question
                Case 3 : mbIcon = MessageBoxIcon.Warning
                Case 4 : mbIcon = MessageBoxIcon.Error
                Case Else : mbIcon = MessageBoxIcon.None
            End Select
            Return MessageBox.Show(text, title, buttons, mbIcon)
        End Function

        ''' <summary>
        ''' Msg with the buttons named: one name gives OK, two Yes/No, three Yes/No/Cancel. Returns the
        ''' number (1-3) of the button pressed.
        ''' </summary>
        Public Function MyMsg(text As String, button1 As String, button2 As String, button3 As String, Optional icon As Integer = 1, Optional title As String = "") As Integer
            Dim buttons As MessageBoxButtons = If(button3 <> "", MessageBoxButtons.YesNoCancel, If(button2 <> "", MessageBoxButtons.YesNo, MessageBoxButtons.OK))
            Select Case Msg(text, buttons, icon, title)
                Case DialogResult.No : Return 2
                Case DialogResult.Cancel : Return 3
                Case Else : Return 1
            End Select
        End Function

        ''' <summary>True when a form named formName is open; with bringToFront it is restored and activated.</summary>
        Public Function FormActing(formName As String, Optional bringToFront As Boolean = False) As Boolean
            Dim frm As Form = Application.OpenForms(formName)
            If frm Is Nothing Then Return False
            If bringToFront Then
                If frm.WindowState = FormWindowState.Minimized Then frm.WindowState = FormWindowState.Normal
                frm.Activate()
            End If
            Return True
        End Function

    End Module

End Namespace
