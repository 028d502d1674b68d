' Stand-in for the main program that loads calbeLor: reads host.ini, opens myCon, fills WSREC and
' WKSREC, reads the user from member, hands in Ref.PelnodexKicho and calls the clsDaysOrder method
' named on the command line, then runs until its screens close.
'   Host.exe <method> [user=admin] [chart=...] [ymd=yyyyMMdd] [ibymd=...] [teymd=...] [saup=01]
'            [weibgu=1] [jinchal=..] [yuhyung=..] [hanbang=False] [yscode=..] [ysmyung=..] [gubun=..] [actcheck=False]
'            [certIndex=0] [certYes=False]
Imports pelnodexCalculateStructure.clsCalculateStructure

Module Program

    Private Arg As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    Private Function A(key As String, Optional def As String = "") As String
        Return If(Arg.ContainsKey(key), Arg(key), def)
    End Function

    <STAThread>
    Sub Main(args As String())
        If args.Length = 0 Then Console.WriteLine("Host.exe <clsDaysOrder method> [key=value ...]") : Exit Sub
        For Each s In args.Skip(1)
            Dim p = s.IndexOf("="c)
            If p > 0 Then Arg(s.Substring(0, p)) = s.Substring(p + 1)
        Next
        Application.EnableVisualStyles()
        ' The screens run under the Korean culture the program is made for (a short date reads yyyy-MM-dd).
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("ko-KR")
        Dim ini As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each line In IO.File.ReadAllLines(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "host.ini"))
            Dim p = line.IndexOf("="c)
            If p > 0 AndAlso Not line.StartsWith(";") Then ini(line.Substring(0, p).Trim()) = line.Substring(p + 1).Trim()
        Next
        myCon = New MySqlConnection($"server={ini("server")};port={ini("port")};user id={ini("user")};password={ini("password")};database={ini("DBDir")};charset=utf8mb4;Allow User Variables=True")
        myCon.Open()
        For Each kv In ini
            Dim f = GetType(WSRECord).GetField(kv.Key)
            If f IsNot Nothing Then f.SetValue(WSREC, Convert.ChangeType(kv.Value, f.FieldType))
            Dim m = Text.RegularExpressions.Regex.Match(kv.Key, "^WKSREC(\d+)\.(\w+)$")
            If m.Success Then
                Dim unit As ValueType = WKSREC(CInt(m.Groups(1).Value))
                GetType(WKSRECord).GetField(m.Groups(2).Value).SetValue(unit, kv.Value)
                WKSREC(CInt(m.Groups(1).Value)) = CType(unit, WKSRECord)
            End If
        Next
        Dim user = ReadUser(A("user", "admin"))
        If user Is Nothing Then MessageBox.Show("사용자 '" & A("user", "admin") & "'가 없습니다.") : Exit Sub
        USERNAME = user.ID
        Ref.PelnodexKicho = New Kicho
        Try
            CallMethod(args(0), user)
        Catch ex As Exception
            Console.Error.WriteLine(ex)
            MessageBox.Show(ex.ToString(), args(0))
        End Try
        ' A message loop of its own until the last screen closes (Mono's DoEvents hands no dialog keys, such as Enter, to the screens).
        Dim screens As New ApplicationContext
        Dim closed As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler closed.Tick, Sub() If Application.OpenForms.Count = 0 Then screens.ExitThread()
        Application.Run(screens)
    End Sub

    Private Function ReadUser(id As String) As userRecord
        Dim dt = modCommon.My_SELECT(myCon, "SELECT * FROM member WHERE user_id = @Id", WSREC.DBDir, New With {.Id = id})
        If dt.Rows.Count = 0 Then Return Nothing
        Dim r = dt.Rows(0)
        Dim u As New userRecord
        For Each f In GetType(userRecord).GetFields()
            Dim col = "user_" & f.Name.ToLower()
            If f.FieldType Is GetType(String) AndAlso dt.Columns.Contains(col) Then f.SetValue(u, Trim(r(col) & ""))
        Next
        u.SeBu = u.Jinchal
        ' The certificate program the user signs with and whether the certificate login was done at the start.
        u.certIndex = CInt(A("certIndex", "0"))
        u.certYes = CBool(A("certYes", "False"))
        Return u
    End Function

    ''' <summary>The visit the main program has open: the jr row of chart on ymd.</summary>
    Private Function ReadVisit() As jrRecord
        Dim db = If(CBool(A("hanbang", "False")), WSREC.MisDir, WSREC.JinryoDir) & A("saup", "01")
        Dim table = "jr" & Left(A("ymd"), 6)
        If Not TableExist(myCon, "", db, table, False) Then Return New jrRecord With {.Saup = A("saup", "01"), .Chart = A("chart"), .Ymd = A("ymd"), .Weibgu = A("weibgu", "1")}
        Dim dt = modCommon.My_SELECT(myCon, "SELECT * FROM " & table & " WHERE jr_chart = @Chart AND jr_ymd = @Ymd AND jr_weibgu = @Weibgu", db,
                                     New With {.Chart = A("chart"), .Ymd = A("ymd"), .Weibgu = A("weibgu", "1")})
        If dt.Rows.Count = 0 Then Return New jrRecord With {.Saup = A("saup", "01"), .Chart = A("chart"), .Ymd = A("ymd"), .Weibgu = A("weibgu", "1")}
        Return New jrRecord(dt.Rows(0))
    End Function

    Private Sub CallMethod(method As String, user As userRecord)
        Dim c As New calbeLor.clsDaysOrder
        Dim hanbang = CBool(A("hanbang", "False"))
        Dim jinchal = A("jinchal", user.Jinchal)
        Dim ymd = A("ymd", Format(Date.Now, "yyyyMMdd"))
        Select Case method.ToLower()
            Case "orderdaylist" : c.orderDayList(myCon, Nothing, Nothing, jinchal, user, "", hanbang)
            Case "ordermonthlist" : c.orderMonthList(A("saup", "01"), jinchal, user, hanbang)
            Case "dayswardrecord" : c.daysWardRecord(myCon, Nothing, Nothing, jinchal, user, "", hanbang)
            Case "batchorder" : c.BatchOrder(A("saup", "01"), hanbang, user, certYes:=False, tPJinchal:=jinchal, tWeibgu:=A("weibgu", "1"), CalYmd:=A("ymd"))
            Case "batchverbalorder" : c.BatchVerbalOrder(myCon, Nothing, Nothing, jinchal, user, Hanbang:=hanbang)
            Case "codelist" : c.codeList(myCon, Nothing, Nothing, ReadVisit(), A("yscode"), A("ysmyung"), A("gubun"), tUser:=user, tHanBang:=hanbang, ActCheck:=CBool(A("actcheck", "False")))
            Case "codehistory" : c.codeHistory(myCon, Nothing, Nothing, ReadVisit(), A("yscode"), A("ysmyung"), tUser:=user, tHanBang:=hanbang)
            Case "selfmedicineadd"
                Dim v = ReadVisit()
                c.selfMedicineAdd(myCon, Nothing, Nothing, v.Auto, v.Saup, v.Weibgu, v.Chart, If(v.Yuhyung, A("yuhyung")), If(v.Jinchal, jinchal), ymd, A("ibymd"), A("teymd"), user, PJinchal:=jinchal)
            Case "batchcertlist" : c.batchCertList(jinchal, user, hanbang)
            Case "specificprescription" : c.SpecificPrescription(user, ymd, hanbang, A("chart"), A("weibgu", "1"), A("ibymd"), A("suname"))
            Case "batchbase" : c.batchBase(A("gubun", "B"), user)
            Case "makecode_selfmed" : Console.WriteLine(c.MakeCode_SelfMed(user, A("ycode"), A("ysmyung"), ymd, A("toyeo", "내복")))
            Case "jrbatchload" : c.JrBatchLoad(hanbang, A("chart", Nothing), A("weibgu", "1"))
            Case "certverification" : c.certVerification(A("chart"), ymd, user)
            Case "jabosanjaeload" : c.JaboSanjaeLoad(user, If(Arg.ContainsKey("hanbang"), If(hanbang, 1, 0), -1))
            Case "dischargeorderarrange" : c.dischargeOrderArrange(A("chart"), A("ibymd"), user)
            Case Else : MessageBox.Show("clsDaysOrder has no method " & method)
        End Select
    End Sub

End Module
