' The maker's fee calculation (pelnodexCalculate.dll), which calbeLor loads by file name; written from how calbeLor calls it.
Namespace pelnodexCalculate

    Public Class clsCalculate

        ''' <summary>
        ''' The fee code of base fee kind (e.g. "114", "251"): the code the site sets for it in baselist
        ''' group '기본코드' (bl_code the kind, bl_myung the fee code); the kind itself when none is set.
        ''' Its price (jk, by date and by the yuhyung's price column) is the rate handed back to dangaCalculate.
        ''' </summary>
        Public Function baseCodeMake(kind As String) As String
            Dim dt As DataTable = My_SELECT(myCon, "SELECT bl_myung FROM baselist WHERE bl_gubun = '기본코드' AND bl_code = @Kind", WSREC.DBDir, New With {.Kind = Trim(kind & "")})
            If dt.Rows.Count > 0 AndAlso Trim(dt.Rows(0)(0) & "") <> "" Then Return Trim(dt.Rows(0)(0) & "")
            Return Trim(kind & "")
        End Function

        ''' <summary>
        ''' The unit price (단가) of an order line, in whole won.
        ''' sDanga is the code's price for the line's yuhyung; with jumDanga (won per point) a code priced
        ''' in points (NotJumsu not "1") is turned into won, without it the price is taken as won.
        ''' A fee code marked for surcharge (Gasan above 0) that is neither a drug (Yakgu set) nor a
        ''' no-points code takes the 가산 rate in percent: base251, the hospital's own rate, or base114,
        ''' the rate of a line sent out to another institution (dpGubun "04" with its 요양기관기호).
        ''' Half a won and above rounds up.
        ''' </summary>
        Public Function dangaCalculate(sDanga As Double, Ymd As String, Yakgu As String, NotJumsu As String, hCode As String, mCode As String, Gasan As String,
                                       base114 As Double, base251 As Double, dpGubun As String, dpCode As String, dpYoyangKiho As String,
                                       Optional jumDanga As Object = Nothing) As Double
            If sDanga = 0 Then Return 0

            Dim byPoints As Boolean = Trim(NotJumsu & "") <> "1"
            Dim danga As Double = sDanga
            If byPoints AndAlso Val(jumDanga & "") > 0 Then danga = sDanga * Val(jumDanga & "")

            If byPoints AndAlso Trim(Yakgu & "") = "" AndAlso Val(Gasan & "") > 0 Then
                Dim sentOut As Boolean = Trim(dpGubun & "") = "04" AndAlso Trim(dpYoyangKiho & "") <> ""
                danga += danga * If(sentOut, base114, base251) / 100
            End If

            Return Math.Round(danga, 0, MidpointRounding.AwayFromZero)
        End Function

    End Class

End Namespace
