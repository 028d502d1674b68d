Imports pelnodexVarSetup.clsVarSetup

''' <summary>Jobs of 일괄전자서명, 전자인증 내역 and 퇴원환자 데이터 정리, run through clsDaysOrder on rows the test writes.</summary>
Public Class JobTests_EMRCert

    ''' <summary>
    ''' Today is yyyyMMdd; Ym, its first six characters, and Yyyy, its first four, choose the month
    ''' jr table and the year emrcert table that the rows go into.
    ''' </summary>
    Private Shared ReadOnly Today As String = Format(Date.Today, "yyyyMMdd")
    Private Shared ReadOnly Ym As String = Left(Today, 6)
    Private Shared ReadOnly Yyyy As String = Left(Today, 4)

    Private Shared Function Signer() As userRecord
        ' Each call builds a new record, so a screen that changes the signer cannot affect the
        ' next test.
        Return New userRecord With {.ID = "admin", .Name = "관리자", .Bu = "01", .certID = "admin", .certDN = "cn=관리자", .certIndex = 2, .certYes = True}
    End Function

    ''' <summary>Opens 일괄전자서명 for doctor room 14 (every section when jinchal is ""), hands it to use and closes it.</summary>
    Private Shared Sub CertList(jinchal As String, use As Action(Of frmEMRCertList))
        ' REPLACE keeps a single doctor 14 row however often this runs.
        Db.Exec("REPLACE INTO cs2002.doctor (doctor_code, doctor_myung, doctor_kwamok, doctor_saup, doctor_ymd, doctor_jungji) VALUES ('14', '서명의사', '01', '01', '20000101', '')")
        ' The next line takes the form from OpenForms, so the call returns with it still open;
        ' Using disposes it after use.
        Call New clsDaysOrder().batchCertList(jinchal, Signer(), False)
        Using frm = CType(Application.OpenForms("frmEMRCertList"), frmEMRCertList)
            use(frm)
        End Using
    End Sub

    ''' <summary>SQL that drops the requests of chart (and makes this year's table).</summary>
    Private Shared Function Requests(chart As String) As String
        ' LIKE lets callers pass a pattern such as J14S% to clear several charts at once, and the
        ' trailing semicolon lets further SQL follow directly.
        Return $"CREATE TABLE IF NOT EXISTS cs2002.emrcert{Yyyy} LIKE cs2002.emrcert; DELETE FROM cs2002.emrcert{Yyyy} WHERE ec_chart LIKE '{chart}';"
    End Function

    ''' <summary>Registers the requests of today's visits J14S1..J14S3 in 일괄전자서명 and batch-signs the rows of the ticked charts.</summary>
    Private Shared Sub SignVisits(ParamArray ticked As String())
        ' All three visits fall today, in room 14 with weibgu 2 and an empty jr_dc, so a room-14
        ' search lists each one; J14S3 stays unticked as the control.
        Db.Exec($"CREATE TABLE IF NOT EXISTS jinryo01.jr{Ym} LIKE jinryo01.jr;
                 DELETE FROM jinryo01.jr{Ym} WHERE jr_chart LIKE 'J14S%'; {Requests("J14S%")}
                 INSERT INTO jinryo01.jr{Ym} (jr_saup, jr_weibgu, jr_chart, jr_suname, jr_jinchal, jr_ymd, jr_dc) VALUES
                   ('01', '2', 'J14S1', '가서명', '14', '{Today}', ''), ('01', '2', 'J14S2', '나서명', '14', '{Today}', ''), ('01', '2', 'J14S3', '다서명', '14', '{Today}', '')")
        CertList("14",
                 Sub(frm)
                     frm.cmdSeek.PerformClick()
                     Assert.True(frm.cmdCert.Enabled)
                     Dim sv = frm.sprList.ActiveSheet
                     For r As Integer = 0 To sv.RowCount - 1
                         ' Only rows whose 차트번호 is among ticked get C set; the other rows keep
                         ' their value.
                         If ticked.Contains(sv.Cells(r, sv.Columns("차트번호").Index).Text) Then sv.Cells(r, sv.Columns("C").Index).Value = True
                     Next
                     Using Screens.AnswerMessages()
                         frm.cmdCert.PerformClick()
                     End Using
                 End Sub)
    End Sub

    <Fact>
    Public Sub BatchSignSignsTheTwoTickedRequestsOnly()
        SignVisits("J14S1", "J14S2")
        ' Signed requests read ec_check 2, while the unticked J14S3 stays at 0.
        Assert.Equal("2", CStr(Db.Scalar($"SELECT ec_check FROM cs2002.emrcert{Yyyy} WHERE ec_chart = 'J14S1'")))
        Assert.Equal("2", CStr(Db.Scalar($"SELECT ec_check FROM cs2002.emrcert{Yyyy} WHERE ec_chart = 'J14S2'")))
        Assert.Equal("0", CStr(Db.Scalar($"SELECT ec_check FROM cs2002.emrcert{Yyyy} WHERE ec_chart = 'J14S3'")))
    End Sub

    <Fact>
    Public Sub VerificationShowsTheSignedTextAndFailsOnceItIsChanged()
        SignVisits("J14S1")
        ' Each call opens a new verification screen, starts it, double-clicks row 0 and returns 내용
        ' of the first listed signature; the Return inside Using disposes the screen before the
        ' next call.
        Dim shown = Function() As String
                        Call New clsDaysOrder().certVerification("J14S1", Today, Signer())
                        Using frm = CType(Application.OpenForms("frmEMRCertVerification"), frmEMRCertVerification)
                            frm.cmdStart.PerformClick()
                            Screens.Mouse(frm.sprList, 0, 0, MouseButtons.Left, "OnCellMouseDoubleClick")
                            Dim sv = frm.sprCertList.ActiveSheet
                            Return sv.Cells(0, sv.Columns("내용").Index).Text
                        End Using
                    End Function
        Assert.StartsWith("<jinryo index=""01"" code=""01"" chart=""J14S1""", shown())
        ' Replacing 가서명, the jr_suname of J14S1, changes the stored text after signing, so the
        ' second call shows the failure message instead of the text.
        Db.Exec($"UPDATE cs2002.emrcert{Yyyy} SET ec_decryption = REPLACE(ec_decryption, '가서명', '고친이름') WHERE ec_chart = 'J14S1'")
        Assert.Equal("검증할 수 없는 전자서명입니다.", shown())
    End Sub

    <Fact>
    Public Sub ReadingRequestCarriesTheReadingsText()
        Db.Exec($"{Requests("J14R1")}DELETE FROM cs2002.breport WHERE bre_chart = 'J14R1';
                  INSERT INTO cs2002.breport (bre_saup, bre_weibgu, bre_chart, bre_suname, bre_ymd, bre_myung, bre_result, bre_docname, bre_dc, bre_etc5)
                    VALUES ('01', '1', 'J14R1', '라판독', '{Today}', '흉부 촬영', '특이 소견 없음', '판독의', '', '')")
        ' Setup30 is shared state; it is set to Y only around the search and restored in Finally.
        Dim setup30 As String = WSREC.Setup30
        WSREC.Setup30 = "Y"
        Try
            CertList("", Sub(frm) frm.btnPdSearch.PerformClick())
        Finally
            WSREC.Setup30 = setup30
        End Try
        ' bre_etc5 goes from empty to 1, and the request with ec_index 05 carries bre_result and
        ' bre_myung as XML elements.
        Assert.Equal("1", CStr(Db.Scalar("SELECT bre_etc5 FROM cs2002.breport WHERE bre_chart = 'J14R1'")))
        Dim text As String = CStr(Db.Scalar($"SELECT ec_decryption FROM cs2002.emrcert{Yyyy} WHERE ec_chart = 'J14R1' AND ec_index = '05'"))
        Assert.Contains("<Result>특이 소견 없음</Result>", text)
        Assert.Contains("<Myung>흉부 촬영</Myung>", text)
    End Sub

    <Fact>
    Public Sub ProgressNoteRequestShowsThePatientsNameSexAndAge()
        ' The wj row supplies the name, sex and birthday that the list is expected to show for the
        ' room-14 progress note of today.
        Db.Exec($"{Requests("J14P1")}REPLACE INTO cs2002.wj (wj_chart, wj_suname, wj_sex, wj_birthday) VALUES ('J14P1', '마경과', 'F', '19800101');
                  DELETE FROM cs2002.progressnote WHERE prog_chart = 'J14P1';
                  INSERT INTO cs2002.progressnote (prog_saup, prog_weibgu, prog_chart, prog_jinchal, prog_ymd, prog_gubun, prog_dc) VALUES ('01', '2', 'J14P1', '14', '{Today}', 'A', '')")
        CertList("14",
                 Sub(frm)
                     frm.cmdSeek.PerformClick()
                     Dim sv = frm.sprList.ActiveSheet
                     Dim r As Integer = Enumerable.Range(0, sv.RowCount).First(Function(i) sv.Cells(i, sv.Columns("차트번호").Index).Text = "J14P1")
                     ' Val reduces whatever AgeCalculate returns to its number, so the expected
                     ' age compares with the cell's digits.
                     Assert.Equal({"마경과", "F", Val(AgeCalculate(Today, "19800101")).ToString()},
                                  {"수진자", "성", "나이"}.Select(Function(c) sv.Cells(r, sv.Columns(c).Index).Text))
                 End Sub)
    End Sub

    <Fact>
    Public Sub PsychotherapyRequestShowsItsAgeNotTheChart()
        ' No wj row is written for J14Y1, so an ec_age of 61 can only come from ps_age.
        Db.Exec($"{Requests("J14Y1")}DELETE FROM cs2002.psysingletherapy WHERE ps_chart = 'J14Y1';
                  INSERT INTO cs2002.psysingletherapy (ps_saup, ps_weibgu, ps_chart, ps_ymd, ps_gubun, ps_suname, ps_sex, ps_age, ps_username, ps_cancel)
                    VALUES ('01', '1', 'J14Y1', '{Today}', '01', '바요법', 'M', '61', 'admin', '')")
        CertList("", Sub(frm) frm.cmdSeek.PerformClick())
        Assert.Equal("61", CStr(Db.Scalar($"SELECT ec_age FROM cs2002.emrcert{Yyyy} WHERE ec_chart = 'J14Y1'")))
    End Sub

    <Fact>
    Public Sub DischargeCleanUpWritesTheSignatureMadeOnOk()
        ' The it rows give two admissions, the first with a discharge and the second still open;
        ' the April visit rows fall inside the first. Each LAST_INSERT_ID takes the id of the
        ' insert just before it, linking jy to jr, sy to jy and ptprogress to the ch row, so the
        ' order of the statements matters.
        Db.Exec("REPLACE INTO cs2002.it (it_chart, it_ibymd, it_teymd, it_tetime) VALUES ('J14D1', '20260401', '20260410', '1000'), ('J14D1', '20260420', '', '');
                 DELETE FROM cs2002.ich WHERE ch_chart = 'J14D1'; INSERT INTO cs2002.ich (ch_saup, ch_chart, ch_ibymd, ch_kwamok) VALUES ('01', 'J14D1', '20260401', '01');
                 CREATE TABLE IF NOT EXISTS jinryo01.jr202604 LIKE jinryo01.jr; CREATE TABLE IF NOT EXISTS jinryo01.jy202604 LIKE jinryo01.jy;
                 CREATE TABLE IF NOT EXISTS jinryo01.sy202604 LIKE jinryo01.sy; CREATE TABLE IF NOT EXISTS cs2002.ch202604 LIKE cs2002.ch;
                 DELETE FROM jinryo01.jr202604 WHERE jr_chart = 'J14D1'; DELETE FROM jinryo01.jy202604 WHERE jy_chart = 'J14D1';
                 DELETE FROM jinryo01.sy202604 WHERE sy_chart = 'J14D1'; DELETE FROM cs2002.ch202604 WHERE ch_chart = 'J14D1';
                 DELETE FROM cs2002.ptprogress WHERE pp_chart = 'J14D1';
                 INSERT INTO jinryo01.jr202604 (jr_saup, jr_weibgu, jr_chart, jr_ymd, jr_dc) VALUES ('01', '1', 'J14D1', '20260412', '');
                 INSERT INTO jinryo01.jy202604 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_ymd, jy_yscode, jy_dc) VALUES (LAST_INSERT_ID(), '01', '1', 'J14D1', '20260412', 'A001', '');
                 INSERT INTO jinryo01.sy202604 (sy_jyauto, sy_saup, sy_weibgu, sy_chart, sy_ymd) VALUES (LAST_INSERT_ID(), '01', '1', 'J14D1', '20260412');
                 INSERT INTO cs2002.ch202604 (ch_saup, ch_weibgu, ch_chart, ch_ymd, ch_gubun, ch_yscode, ch_dc) VALUES ('01', '1', 'J14D1', '20260412', '04', 'P001', '');
                 INSERT INTO cs2002.ptprogress (pp_chart, pp_ymd, pp_chauto) VALUES ('J14D1', '20260412', LAST_INSERT_ID());
                 CREATE TABLE IF NOT EXISTS jinryo01.jr202605 LIKE jinryo01.jr; DELETE FROM jinryo01.jr202605 WHERE jr_chart = 'J14D1';
                 INSERT INTO jinryo01.jr202605 (jr_saup, jr_weibgu, jr_chart, jr_ymd, jr_dc) VALUES ('01', '1', 'J14D1', '20260505', '')")
        Dim setup240 As String = WSREC.Setup240
        WSREC.Setup240 = "Y"
        Try
            ' The test fails unless WhenShown's result is True; the admission day passed is the
            ' first it_ibymd.
            Assert.True(Screens.WhenShown("frmDischargeOrderArrange", Sub() Call New clsDaysOrder().dischargeOrderArrange("J14D1", "20260401", Signer()),
                                          Sub(f)
                                              Dim frm = CType(f, frmDischargeOrderArrange)
                                              ' Row -1 addresses the column header, so this is a
                                              ' click on the 선택 header rather than on a row.
                                              Screens.Mouse(frm.sprList, -1, frm.sprList.ActiveSheet.Columns("선택").Index, MouseButtons.Left, "OnColumnHeaderMouseClick")
                                              Using Screens.AnswerMessages()
                                                  frm.btnOk.PerformClick()
                                              End Using
                                          End Sub))
        Finally
            WSREC.Setup240 = setup240
        End Try
        ' sign appends the chart condition to SQL that ends in a chart column and returns the
        ' value as text.
        Dim sign = Function(sql As String) CStr(Db.Scalar(sql & " = 'J14D1'"))
        Dim jr As String = sign("SELECT jr_dcsign FROM jinryo01.jr202604 WHERE jr_chart")
        ' The signature is 14 digits, and the jy, sy and ptprogress rows carry the very same value
        ' as jr.
        Assert.Matches("^\d{14}$", jr)
        Assert.Equal({jr, jr, jr}, {sign("SELECT jy_dcsign FROM jinryo01.jy202604 WHERE jy_chart"), sign("SELECT sy_dcsign FROM jinryo01.sy202604 WHERE sy_chart"),
                                    sign("SELECT pp_dcsign FROM cs2002.ptprogress WHERE pp_chart")})
        ' The visit of the next admission (from 2026-04-20) stays.
        Assert.Equal("", sign("SELECT jr_dc FROM jinryo01.jr202605 WHERE jr_chart"))
    End Sub

End Class
