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

End Namespace
