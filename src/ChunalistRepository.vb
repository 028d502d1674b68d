Imports pelnodexModCommon

''' <summary>
''' Chuna (추나요법) treatments of oriental-medicine orders and whether their records have been
''' submitted (chunalist, main database).
''' </summary>
Public Class ChunalistRepository

    ''' <summary>
    ''' True when the chuna record of order jyAuto of visit jrAuto on ymd has been submitted
    ''' (cl_submit '1'). An empty saup leaves the unit out of the match.
    ''' </summary>
    Public Shared Function IsSubmit(jrAuto As Long, jyAuto As Long, saup As String, ymd As String) As Boolean
        Dim sql As String = "
SELECT COUNT(*) FROM chunalist
  WHERE cl_jrauto = @Jrauto
  AND cl_jyauto = @Jyauto
  AND cl_ymd = @Ymd
  AND (@Saup = '' OR cl_saup = @Saup)
  AND cl_submit = '1'
  AND cl_dc <> '1' "

        Return DpQueryFirst(Of Long)(myCon, sql, New With {.Jrauto = jrAuto, .Jyauto = jyAuto, .Ymd = ymd & "", .Saup = saup & ""}, WSREC.DBDir) > 0
    End Function
End Class
