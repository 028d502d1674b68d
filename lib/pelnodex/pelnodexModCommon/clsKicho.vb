' The maker's code-table lookups, written from how calbeLor calls them.
Namespace pelnodexModCommon

    Public Class clsKicho

        ''' <summary>
        ''' The 목 code that usage Yongbup gives an order of 항 hCode: 투약 (03) and 주사 (04) usages name
        ''' theirs in br_mcode of their br (한방: hbr) row, group 13 or 14. mCode is left as it is when the
        ''' usage names none.
        ''' </summary>
        Public Shared Sub mCodeSeek(Hanbang As Boolean, Yongbup As String, hCode As String, ByRef mCode As String)
            Dim group As String
            Select Case Trim(hCode & "")
                Case "03" : group = "13"
                Case "04" : group = "14"
                Case Else : Exit Sub
            End Select
            If Trim(Yongbup & "") = "" Then Exit Sub
            Dim dt As DataTable = My_SELECT(myCon, "SELECT br_mcode FROM " & If(Hanbang, "hbr", "br") & " WHERE br_code = @Code", WSREC.DBDir,
                                            New With {.Code = group & Trim(Yongbup)})
            If dt.Rows.Count > 0 AndAlso Trim(dt.Rows(0)("br_mcode") & "") <> "" Then mCode = Trim(dt.Rows(0)("br_mcode") & "")
        End Sub

    End Class

End Namespace
