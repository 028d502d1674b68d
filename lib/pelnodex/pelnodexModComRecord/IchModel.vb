' The maker's record of one ich row (an inpatient's insurance period), written from how calbeLor uses it.
Namespace pelnodexModComRecord

    Public Class IchModel
        Public auto As String = ""
        Public saup As String = ""
        Public chart As String = ""
        Public yuhyung As String = ""
        Public ibymd As String = ""
        Public startymd As String = ""
        Public endymd As String = ""
        ''' <summary>Flat-rate kind (정액).</summary>
        Public etc4 As String = ""
        Public jabo As String = ""
        ''' <summary>Special-case kind (특정구분).</summary>
        Public etc9 As String = ""

        Public Sub New()
        End Sub

        ''' <summary>Fills from a row with ch_* columns; absent columns stay blank.</summary>
        Public Sub New(dr As DataRow)
            Dim col = Function(name As String) If(dr.Table.Columns.Contains(name), Trim(dr(name) & ""), "")
            auto = col("ch_auto") : saup = col("ch_saup") : chart = col("ch_chart") : yuhyung = col("ch_yuhyung")
            ibymd = col("ch_ibymd") : startymd = col("ch_startymd") : endymd = col("ch_endymd")
            etc4 = col("ch_etc4") : jabo = col("ch_jabo") : etc9 = col("ch_etc9")
        End Sub
    End Class

End Namespace
