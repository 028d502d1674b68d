' The maker's helpers for saving and cleaning up orders (transactions, month terms, the pharmacy's
' dispensing rows), written from how calbeLor calls them.
Namespace pelnodexModCommon

    Partial Public Module modCommon

        ''' <summary>
        ''' Runs work inside one transaction on con: committed when it ends, rolled back (and the error
        ''' shown) when it throws. Gives whether it was committed.
        ''' </summary>
        Public Function Transaction(con As MySqlConnection, work As Action) As Boolean
            If con.State <> ConnectionState.Open Then con.Open()
            Using tr As MySqlTransaction = con.BeginTransaction()
                Try
                    work()
                    tr.Commit()
                    Return True
                Catch ex As Exception
                    tr.Rollback()
                    Msg(ex.Message, MessageBoxButtons.OK, 4)
                    Return False
                End Try
            End Using
        End Function

    End Module

    ''' <summary>The maker's data-lookup module, called by its name.</summary>
    Public NotInheritable Class modDataSeek
        Private Sub New()
        End Sub

        ''' <summary>The wards of nursing station as a quoted list for SQL IN ( ); see modCommon.stationSeek.</summary>
        Public Shared Function stationSeek(station As Object) As String
            Return modCommon.stationSeek(station)
        End Function
    End Class

    ''' <summary>Date terms of the order calculation.</summary>
    Public NotInheritable Class clsCalcModule
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The part of symd..eymd that falls in month yyyyMM: fymd is the later of symd and the 1st,
        ''' lymd the earlier of eymd and the month's last day (eymd "" runs to the month's end).
        ''' </summary>
        Public Shared Sub monthTermSeek(yyyyMM As String, symd As String, eymd As String, ByRef fymd As String, ByRef lymd As String)
            Dim first As String = Left(yyyyMM, 6) & "01"
            Dim last As String = Left(yyyyMM, 6) & NalsuGaesan2(CInt(Val(Left(yyyyMM, 4))), CInt(Val(Mid(yyyyMM, 5, 2))))
            fymd = If(Trim(symd & "") > first, Trim(symd), first)
            lymd = If(Trim(eymd & "") <> "" AndAlso Trim(eymd) < last, Trim(eymd), last)
        End Sub
    End Class

    ''' <summary>Support (지원) departments.</summary>
    Public Class clsJiwon

        ''' <summary>
        ''' The pharmacy: the dispensing rows (chYYYYMM of the main database, ch_gubun '01') made from
        ''' order lines. A returned row has ch_outage '2' and the returned quantities.
        ''' </summary>
        Public NotInheritable Class YakGuk
            Private Sub New()
            End Sub

            ''' <summary>ch_auto of the live row of kind bCode made from order line jyAuto of visit jrAuto; 0 when there is none.</summary>
            Public Shared Function GetChAutoFromJoje(chTbl As String, jrAuto As Double, jyAuto As Double, bCode As String, Optional hanbang As Boolean = False) As Double
                If Not TableExists(WSREC.DBDir, chTbl) Then Return 0
                Dim dt As DataTable = My_SELECT(myCon, "SELECT ch_auto FROM " & chTbl & " WHERE ch_jrauto = @JrAuto AND ch_jyauto = @JyAuto AND ch_gubun = @Gubun AND ch_dc <> '1' ORDER BY ch_auto DESC LIMIT 1",
                                                WSREC.DBDir, New With {.JrAuto = CLng(jrAuto), .JyAuto = CLng(jyAuto), .Gubun = bCode & ""})
                Return If(dt.Rows.Count = 0, 0, CDbl(dt.Rows(0)(0)))
            End Function

            ''' <summary>
            ''' Marks dispensing row chAuto as returned to the pharmacy (ch_outage '2') for reason kind
            ''' ("DC": the order was voided), with the quantities returned and when.
            ''' </summary>
            Public Shared Sub DCOutageSetting(chTbl As String, chAuto As Double, kind As String, ilto As Double, haesu As Integer, chongto As Integer)
                DpExecute(myCon, "UPDATE " & chTbl & " SET ch_outage = '2', ch_outgubun = @Kind, ch_outilto = @Ilto, ch_outhaesu = @Haesu, ch_outchongto = @Chongto, " &
                                 "ch_outdate = DATE_FORMAT(NOW(), '%Y%m%d%H%i%s') WHERE ch_auto = @Auto",
                          New With {.Kind = kind & "", .Ilto = ilto, .Haesu = haesu, .Chongto = chongto, .Auto = CLng(chAuto)}, WSREC.DBDir)
            End Sub
        End Class

    End Class

End Namespace
