' The maker's support-department (지원부서) helpers for the pharmacy (약국), written from how calbeLor calls them.
Namespace pelnodexModCommon

    Public Class clsJiwon

        ''' <summary>
        ''' The pharmacy's part of an order. Department rows live in the month tables ch yyyyMM of the main
        ''' database (한방: hch): ch_gubun is the department, ch_chk '1' once it has dispensed (조제) the order,
        ''' ch_outage '1' (감량) or '2' (DC) while dispensed medicine is to come back, ch_out* the kind, amounts and time.
        ''' </summary>
        Public Class YakGuk

            ''' <summary>
            ''' True when department Gwa has dispensed order jyAuto (code ysCode) of visit jrAuto on Ymd.
            ''' With tableCheck a month without a ch table counts as not dispensed.
            ''' </summary>
            Public Shared Function JojeChk(ysCode As String, jrAuto As Long, jyAuto As Long, Chart As String, Ymd As String, tableCheck As Boolean, Gwa As String) As Boolean
                Dim chTbl As String = "ch" & Strings.Left(Ymd, 6)
                If tableCheck AndAlso Not TableExists(WSREC.DBDir, chTbl) Then Return False
                Return DpQueryFirst(Of Long)(myCon, $"SELECT COUNT(*) FROM {chTbl} WHERE ch_jrauto = @JrAuto AND ch_jyauto = @JyAuto AND ch_yscode = @YsCode
 AND ch_chart = @Chart AND ch_gubun = @Gwa AND ch_chk = '1' AND ch_dc <> '1'",
                                             New With {.JrAuto = jrAuto, .JyAuto = jyAuto, .YsCode = ysCode & "", .Chart = Chart & "", .Gwa = Gwa & ""}, WSREC.DBDir) > 0
            End Function

            ''' <summary>ch_auto of the row of chTbl in which department bCode dispensed order jyAuto of visit jrAuto; 0 when it has not.</summary>
            Public Shared Function GetChAutoFromJoje(chTbl As String, jrAuto As Double, jyAuto As Double, bCode As String, Optional Hanbang As Boolean = False) As Double
                Return DpQueryFirst(Of Long)(myCon, $"SELECT IFNULL(MAX(ch_auto), 0) FROM {chTbl} WHERE ch_jrauto = @JrAuto AND ch_jyauto = @JyAuto
 AND ch_gubun = @Gubun AND ch_chk = '1' AND ch_dc <> '1'", New With {.JrAuto = CLng(jrAuto), .JyAuto = CLng(jyAuto), .Gubun = bCode & ""}, WSREC.DBDir)
            End Function

            ''' <summary>
            ''' Marks dispensed row chAuto for return, with the kind and when: "DC" returns all of it (Ilto,
            ''' Haesu, Chongto; ch_outage '2'), "감량" what the new amounts take off the previous ones (pIlto,
            ''' pHaesu, pChongto; ch_outage '1').
            ''' </summary>
            Public Shared Sub DCOutageSetting(chTbl As String, chAuto As Double, kind As String, Ilto As Double, Haesu As Integer, Chongto As Integer,
                                              Optional pIlto As Double = 0, Optional pHaesu As Integer = 0, Optional pChongto As Integer = 0)
                Dim dc As Boolean = kind = "DC"
                DpExecute(myCon, $"UPDATE {chTbl} SET ch_outage = @Outage, ch_outgubun = @Kind, ch_outilto = @OutIlto, ch_outhaesu = @OutHaesu, ch_outchongto = @OutChongto,
 ch_outdate = DATE_FORMAT(now(), '%Y%m%d%H%i%s') WHERE ch_auto = @ChAuto",
                          New With {.Outage = If(dc, "2", "1"), .Kind = kind & "", .OutIlto = If(dc, Ilto, Math.Max(0, pIlto - Ilto)),
                                    .OutHaesu = If(dc, Haesu, Math.Max(0, pHaesu - Haesu)), .OutChongto = If(dc, Chongto, Math.Max(0, pChongto - Chongto)),
                                    .ChAuto = CLng(chAuto)}, WSREC.DBDir)
            End Sub

        End Class

    End Class

End Namespace
