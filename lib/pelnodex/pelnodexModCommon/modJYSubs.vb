' The maker's order-side helpers (sign log, reduction history, DC notices, support departments), written from how calbeLor calls them.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexModels.Jinryo

Namespace pelnodexModCommon

    Public Module modJYSubs

        ''' <summary>
        ''' Logs order jy in sign table syTbl of the order database (dbKind and the visit's unit, e.g.
        ''' jinryo01): logGubun "I"/"U"/"D" with the program, the doctor room, the user's sign key
        ''' (signAuto), the doctor's sign key when a doctor signs (docSign) and the user. The month table is
        ''' made when missing.
        ''' </summary>
        Public Sub syTableInsert(dbKind As String, jr As jrRecord, jy As JinryoOrder, syTbl As String, logGubun As String, program As String, jinchal As String,
                                 signAuto As String, docSign As String, userID As String, Hanbang As Boolean)
            If jy Is Nothing Then Exit Sub
            Dim db As String = dbKind & jr.Saup
            TableExist(myCon, "", db, syTbl, True)
            DpExecute(myCon, $"INSERT INTO {syTbl} (sy_jrauto, sy_jyauto, sy_saup, sy_chart, sy_ymd, sy_yscode, sy_myung, sy_ilto, sy_haesu, sy_chongto,
 sy_yongbup, sy_chamgo, sy_gubun, sy_program, sy_jinchal, sy_sign, sy_docsign, sy_user, sy_time, sy_dc)
 VALUES (@JrAuto, @JyAuto, @Saup, @Chart, @Ymd, @YsCode, @Myung, @Ilto, @Haesu, @Chongto, @Yongbup, @Chamgo, @Gubun, @Program, @Jinchal, @Sign,
 @DocSign, @User, DATE_FORMAT(now(), '%Y%m%d%H%i%s'), '')",
                      New With {.JrAuto = jy.Jrauto, .JyAuto = jy.Auto, .Saup = jy.Saup & "", .Chart = jy.Chart & "", .Ymd = jy.Ymd & "", .YsCode = jy.Yscode & "",
                                .Myung = jy.Myung & "", .Ilto = jy.Ilto, .Haesu = jy.Haesu, .Chongto = jy.Chongto, .Yongbup = jy.Yongbup & "", .Chamgo = jy.Chamgo & "",
                                .Gubun = logGubun & "", .Program = program & "", .Jinchal = jinchal & "", .Sign = signAuto & "", .DocSign = docSign & "", .User = userID & ""}, db)
        End Sub

        ''' <summary>
        ''' Keeps the amounts order jyAuto of Ymd has after a change (database db) in its history jyreduce,
        ''' with the user and the time.
        ''' </summary>
        Public Sub jyReduceInsert(jyAuto As Long, Ymd As String, db As String, userID As String)
            Dim jyTbl As String = "jy" & Strings.Left(Ymd, 6)
            DpExecute(myCon, $"INSERT INTO jyreduce (jd_jyauto, jd_jrauto, jd_ymd, jd_yscode, jd_ilto, jd_haesu, jd_chongto, jd_yongbup, jd_dc, jd_user, jd_time)
 SELECT jy_auto, jy_jrauto, jy_ymd, jy_yscode, jy_ilto, jy_haesu, jy_chongto, jy_yongbup, jy_dc, @User, DATE_FORMAT(now(), '%Y%m%d%H%i%s')
 FROM {jyTbl} WHERE jy_auto = @JyAuto", New With {.User = userID & "", .JyAuto = jyAuto}, db)
        End Sub

        ''' <summary>
        ''' Sends department bCode one notice (ordermessage) that orders of code ysCode were DC'd (deleted True)
        ''' or changed on the days ymdList (minYmd to maxYmd) for the visit's patient, from ward bsCode.
        ''' </summary>
        Public Sub DeleteMessageSending(jr As jrRecord, bsCode As String, ysCode As String, ysMyung As String, bCode As String, deleted As Boolean,
                                        minYmd As String, maxYmd As String, ymdList As List(Of String))
            DpExecute(myCon, "INSERT INTO ordermessage (om_saup, om_chart, om_suname, om_bscode, om_gwa, om_yscode, om_myung, om_gubun, om_symd, om_eymd, om_ymdlist, om_user, om_time, om_read)
 VALUES (@Saup, @Chart, @Suname, @BsCode, @Gwa, @YsCode, @Myung, @Gubun, @Symd, @Eymd, @List, @User, DATE_FORMAT(now(), '%Y%m%d%H%i%s'), '')",
                      New With {.Saup = jr.Saup & "", .Chart = jr.Chart & "", .Suname = jr.Suname & "", .BsCode = bsCode & "", .Gwa = bCode & "", .YsCode = ysCode & "",
                                .Myung = ysMyung & "", .Gubun = If(deleted, "D", "U"), .Symd = minYmd & "", .Eymd = maxYmd & "",
                                .List = String.Join(",", If(ymdList, New List(Of String))), .User = USERNAME & ""}, WSREC.DBDir)
        End Sub

        ''' <summary>
        ''' True when support department gwa (01 약국, 02 주사실, 03 물리치료실, 04 검사실, 05 방사선실, 09 판독)
        ''' has processed order jyAuto (code) of the visit's patient on Ymd; deptName is then its name.
        ''' </summary>
        Public Function JiwonExist(jr As jrRecord, Ymd As String, code As String, jyAuto As Long, gwa As String, ByRef deptName As String, Hanbang As Boolean) As Boolean
            Dim chTbl As String = If(Hanbang, "hch", "ch") & Strings.Left(Ymd, 6)
            If Not TableExists(WSREC.DBDir, chTbl) Then Return False
            Dim n As Long = DpQueryFirst(Of Long)(myCon, $"SELECT COUNT(*) FROM {chTbl} WHERE ch_chart = @Chart AND ch_ymd = @Ymd AND ch_jyauto = @JyAuto
 AND ch_yscode = @Code AND ch_gubun = @Gwa AND ch_chk = '1' AND ch_dc <> '1'",
                                                  New With {.Chart = jr.Chart & "", .Ymd = Ymd & "", .JyAuto = jyAuto, .Code = code & "", .Gwa = gwa & ""}, WSREC.DBDir)
            If n = 0 Then Return False
            Select Case Trim(gwa)
                Case "01" : deptName = "약국"
                Case "02" : deptName = "주사실"
                Case "03" : deptName = "물리치료실"
                Case "04" : deptName = "검사실"
                Case "05" : deptName = "방사선실"
                Case "09" : deptName = "판독실"
                Case Else : deptName = "지원부서"
            End Select
            Return True
        End Function

    End Module

End Namespace
