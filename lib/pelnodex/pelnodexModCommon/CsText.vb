' The maker's code-to-text helpers, written from how calbeLor calls them.
Namespace pelnodexModCommon

    Public Class CsText

        ''' <summary>
        ''' The name of a visit's 진료구분 code (jr_etc1) from the code table kt: group 45 holds the
        ''' inpatient codes, group 46 the outpatient ones, with the code padded to two characters
        ''' (outpatient code 1 is kt_code 4601, code A is 460A). "" when the code has no name.
        ''' </summary>
        Public Shared Function GetJinryoGubun(inpatient As Boolean, code As String) As String
            Dim ktCode As String = If(inpatient, "45", "46") & Right("0" & Trim(code & ""), 2)
            Dim dt As DataTable = modCommon.My_SELECT(modCommon.myCon, "SELECT kt_myung FROM kt WHERE kt_code = @Code",
                                                      modCommon.WSREC.DBDir, New With {.Code = ktCode})
            Return If(dt.Rows.Count = 0, "", Trim(dt.Rows(0)("kt_myung") & ""))
        End Function

    End Class

End Namespace
