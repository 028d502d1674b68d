' The maker's acting (투약 시행) and pick-up helpers, written from how calbeLor calls them.
Imports pelnodexCalculateStructure.clsCalculateStructure

Namespace pelnodexModCommon

    Public Class clsPA

        ''' <summary>
        ''' Lays the order's acting times (ActingTime, "0800,1300,1800") into the daily slots ts(1), ts(2), ...:
        ''' one slot per time a day (Haesu), at most 6, each as "HH:mm". Slots without a time are left blank.
        ''' </summary>
        Public Shared Sub TimeStamp(ts() As TimeStampRecord, hCode As String, Haesu As Integer, Yongbup As String, Hanbang As Boolean, ActingTime As String,
                                    ysCode As String, Optional a As Object = Nothing, Optional b As Object = Nothing, Optional c As Object = Nothing)
            For i As Integer = 0 To ts.Length - 1
                ts(i) = New TimeStampRecord With {.tTime = "", .Chk = ""}
            Next
            Dim times = Split(Trim(ActingTime & ""), ",").Select(Function(t) Trim(t)).Where(Function(t) t <> "").ToList()
            Dim slots As Integer = Math.Min(Math.Min(6, ts.Length - 1), If(Haesu > 0, Haesu, times.Count))
            For i As Integer = 1 To Math.Min(slots, times.Count)
                Dim t As String = times(i - 1).Replace(":", "")
                ts(i).tTime = If(t.Length = 4 AndAlso IsNumeric(t), Mid(t, 1, 2) & ":" & Mid(t, 3, 2), times(i - 1))
            Next
        End Sub

        ''' <summary>
        ''' Reads the administration record (md; 한방 hmd) of order Auto on Ymd: its sequence, kind (sa), count a
        ''' day, usage count, unit and extra-record flag, and marks each slot of ts by its acting state
        ''' (md_act, one character a slot: "1" acted, "2" skipped). False when the order has no record.
        ''' </summary>
        Public Shared Function MdRead(Auto As Long, Saup As String, Haesu As Integer, Yongbup As String, ts() As TimeStampRecord, Chart As String, Ymd As String,
                                      ByRef seq As Integer, ByRef sa As String, ByRef mdHaesu As Integer, ByRef yb As Integer, ByRef mm As String,
                                      ByRef boogi As Boolean, Hanbang As Boolean) As Boolean
            Dim dt As DataTable = My_SELECT(myCon, "SELECT md_seq, md_sa, md_haesu, md_yb, md_mm, md_boogi, md_act FROM " & If(Hanbang, "hmd", "md") &
                                            " WHERE md_saup = @Saup AND md_jyauto = @Auto AND md_chart = @Chart AND md_ymd = @Ymd AND md_dc <> '1' LIMIT 1",
                                            WSREC.DBDir, New With {.Saup = Saup & "", .Auto = Auto, .Chart = Chart & "", .Ymd = Ymd & ""})
            If dt.Rows.Count = 0 Then Return False
            Dim r As DataRow = dt.Rows(0)
            seq = CInt(Val(r("md_seq") & ""))
            sa = Trim(r("md_sa") & "")
            mdHaesu = CInt(Val(r("md_haesu") & ""))
            yb = CInt(Val(r("md_yb") & ""))
            mm = Trim(r("md_mm") & "")
            boogi = Trim(r("md_boogi") & "") = "1"
            Dim act As String = Trim(r("md_act") & "")
            For i As Integer = 1 To Math.Min(act.Length, ts.Length - 1)
                ts(i).Chk = Mid(act, i, 1)
            Next
            Return True
        End Function

        ''' <summary>True when visit jrAuto still has an order in jyTbl (database db) that is not DC'd.</summary>
        Public Shared Function jyExistExceptDCFROMjrauto(jyTbl As String, jrAuto As Long, db As String) As Boolean
            Return DpQueryFirst(Of Long)(myCon, $"SELECT COUNT(*) FROM {jyTbl} WHERE jy_jrauto = @JrAuto AND jy_dc <> '1'", New With {.JrAuto = jrAuto}, db) > 0
        End Function

        ''' <summary>
        ''' The orders of visit jrAuto (month of Ymd, database db) that were DC'd after their medicine was
        ''' picked up (jy_bs above 0), as a list of jy_auto ("12,15"); "" when there are none.
        ''' </summary>
        Public Shared Function jrDCPickupedSeek(Hanbang As Boolean, db As String, jrAuto As Long, Ymd As String) As String
            Dim jyTbl As String = "jy" & Strings.Left(Ymd, 6)
            Dim autos = DpQuery(Of Long)(myCon, $"SELECT jy_auto FROM {jyTbl} WHERE jy_jrauto = @JrAuto AND jy_dc = '1' AND jy_bs + 0 > 0 ORDER BY jy_auto",
                                         New With {.JrAuto = jrAuto}, db)
            Return String.Join(",", autos)
        End Function

        ''' <summary>Keeps on the visit (jr_dcpickup) the picked-up orders that were DC'd, for the pharmacy to take back.</summary>
        Public Shared Sub JrDCPickUpSave(jrAuto As Long, dcPickuped As String, jrTbl As String, db As String)
            DpExecute(myCon, $"UPDATE {jrTbl} SET jr_dcpickup = @List WHERE jr_auto = @JrAuto", New With {.List = dcPickuped & "", .JrAuto = jrAuto}, db)
        End Sub

    End Class

End Namespace
