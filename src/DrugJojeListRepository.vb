Imports pelnodexModCommon

''' <summary>
''' The pharmacy's dispensing list of narcotics (drugjojelist): one row per dispensed line, with
''' djl_bogo '1' once its dispensing is reported to the narcotics system (마약류통합관리시스템).
''' </summary>
Public Class DrugJojeListRepository

    ''' <summary>
    ''' True when any live dispensing of chart (unit saup, weibgu) from symd to eymd is already
    ''' reported (조제보고).
    ''' </summary>
    Public Shared Function IsTermBogoExists(saup As String, chart As String, symd As String, eymd As String, weibgu As String) As Boolean
        Dim sql As String =
"SELECT COUNT(*) FROM drugjojelist
WHERE djl_saup = @Saup
AND djl_weibgu = @Weibgu
AND djl_chart = @Chart
AND djl_ymd >= @Symd
AND djl_ymd <= @Eymd
AND djl_bogo = '1'
AND djl_dc <> '1' "
        Return DpQueryFirst(Of Long)(myCon, sql, New With {.Saup = saup & "", .Weibgu = weibgu & "", .Chart = chart & "", .Symd = symd & "", .Eymd = eymd & ""}, WSREC.DBDir) > 0
    End Function

End Class
