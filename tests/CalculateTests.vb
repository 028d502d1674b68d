Imports pelnodexVarSetup.clsVarSetup

''' <summary>The unit price of pelnodexCalculate.dll, seen in the order tab (처방내역) of the ward record by day.</summary>
Public Class CalculateTests

    ''' <summary>
    ''' A fixed user handed to the form as mUsrR; the test relies only on the fields set here.
    ''' </summary>
    Private Shared ReadOnly User As New userRecord With {.ID = "admin", .Name = "관리자", .Part = "1", .Bu = "01"}

    ''' <summary>
    ''' Pricing rule as this test expects it: the unit price is the jk_bodanga price plus the
    ''' percentage of the matching base code. A fee line done in house gets the 251 rate (1000 + 20%
    ''' = 1,200). The same fee sent out to institution C9 (group 04) gets the 114 rate (1000 + 30% =
    ''' 1,300). The drug line (ys_yakgu '0', hcode 03) keeps its 500.
    ''' </summary>
    <Fact>
    Public Sub OrderTabShowsTheUnitPriceWithItsSurcharge()
        ' Base 251 (own rate) 20%, base 114 (sent-out rate) 30%; a fee line, the same sent out, and a drug.
        Db.Exec("REPLACE INTO cs2002.baselist (bl_gubun, bl_code, bl_myung) VALUES ('기본코드', '114', 'CALC114'), ('기본코드', '251', 'CALC251');
                 REPLACE INTO cs2002.jk (jk_code, jk_ymd, jk_bodanga, jk_bogasan) VALUES ('CALC114', '20000101', '30', ''), ('CALC251', '20000101', '20', ''),
                   ('CALCP1', '20000101', '1000', '1'), ('CALCP2', '20000101', '1000', '1'), ('CALCD1', '20000101', '500', '1');
                 REPLACE INTO cs2002.ys (ys_code, ys_yakgu) VALUES ('CALCP1', ''), ('CALCP2', ''), ('CALCD1', '0');
                 REPLACE INTO cs2002.dp (dp_gubun, dp_code, dp_myung, dp_yoyangkiho) VALUES ('04', 'C9', '칼크검사센터', '99999999');
                 CREATE TABLE IF NOT EXISTS jinryo01.jr209912 LIKE jinryo01.jr;
                 CREATE TABLE IF NOT EXISTS jinryo01.jy209912 LIKE jinryo01.jy;
                 DELETE FROM jinryo01.jy209912 WHERE jy_chart = 'CALC01';
                 REPLACE INTO jinryo01.jr209912 (jr_auto, jr_saup, jr_weibgu, jr_yuhyung, jr_ymd, jr_chart, jr_jinchal, jr_suname, jr_sex, jr_birthday)
                   VALUES (990001, '01', '1', '01', '20991201', 'CALC01', '77', '단가환자', 'M', '19800101');
                 INSERT INTO jinryo01.jy209912 (jy_jrauto, jy_chart, jy_yuhyung, jy_jinchal, jy_dup, jy_yscode, jy_myung, jy_ilto, jy_haesu, jy_chongto, jy_hcode, jy_dpgubun, jy_dpcode, jy_orderday, jy_orderchongto)
                   VALUES (990001, 'CALC01', '01', '77', 1, 'CALCP1', '검사1', 1, 1, 1, '10', '', '', '20991201', 1),
                          (990001, 'CALC01', '01', '77', 2, 'CALCP2', '검사2', 1, 1, 1, '10', '04', 'C9', '20991201', 1),
                          (990001, 'CALC01', '01', '77', 3, 'CALCD1', '내복약', 1, 1, 1, '03', '', '', '20991201', 1)")

        ' Environment_Setting runs before Show, and the search fields are filled after Show. The
        ' search then reads these values, not the form's defaults.
        Using frm As New frmDaysWardRecord
            frm.PJINCHAL = ""
            frm.HANBANG = False
            frm.mUsrR = User
            frm.Environment_Setting()
            frm.Show()
            ' Both ends of the range fall in 2099-12, so the search reads the jr209912 and
            ' jy209912 tables created above.
            frm.SearchDateInput.Value = #12/1/2099#
            frm.dt_Eymd.Value = #12/1/2099#
            frm.TxtChartH1.Text = "CALC01"

            ' mSearch gives a task that runs on the UI thread. The loop pumps messages until the
            ' task completes, and GetResult then rethrows any exception the search raised, so a
            ' failed search fails the test.
            Dim search = frm.mSearch()
            Do Until search.IsCompleted
                Application.DoEvents()
            Loop
            search.GetAwaiter().GetResult()

            With frm.spr_jyRead.Sheets(0)
                ' Maps each row's 코드 text to its 단가 text. ToDictionary throws on a repeated code,
                ' so each of the three codes must appear exactly once in the order tab.
                Dim prices = Enumerable.Range(0, .RowCount).ToDictionary(Function(r) .Cells(r, .Columns("코드").Index).Text, Function(r) .Cells(r, .Columns("단가").Index).Text)
                Assert.Equal("1,200", prices("CALCP1"))
                Assert.Equal("1,300", prices("CALCP2"))
                Assert.Equal("500", prices("CALCD1"))
            End With
        End Using
    End Sub

End Class
