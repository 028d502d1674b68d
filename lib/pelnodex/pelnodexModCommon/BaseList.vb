' The maker's site settings from the base list and the bill state of a patient, written from how calbeLor calls them.
Namespace pelnodexModCommon

    ''' <summary>The site's base-list settings; the host fills them at start.</summary>
    Public Class BaseListRecord
        ''' <summary>Closing of the bill (수납마감): while 사용, closed patients' orders are not changed by ward staff.</summary>
        Public Class 수납마감Setting
            Public 사용 As Boolean
        End Class
        ''' <summary>Settings of the doctor's room (진료실).</summary>
        Public Class 진료실Setting
            ''' <summary>Days an as-needed (PRN) order runs, counting its first day; 0 when not set.</summary>
            Public PRN종료일수 As Integer
        End Class
        Public 수납마감 As New 수납마감Setting
        Public 진료실 As New 진료실Setting
    End Class

    ''' <summary>State of a patient's bill.</summary>
    Public Class PStatusData
        ''' <summary>
        ''' Why the orders of chart's stay (admitted ibymd) in unit saup may not be changed on ymd: a
        ''' message when the bill of kind gubun ("1" inpatient) was closed (pstatus row) on or before ymd, else "".
        ''' </summary>
        Public Shared Function GetCheckMsg(user As pelnodexVarSetup.clsVarSetup.userRecord, saup As String, chart As String, gubun As String, ymd As String, ibymd As String) As String
            Dim dt As DataTable = My_SELECT(myCon, "SELECT ps_ymd FROM pstatus WHERE ps_saup = @Saup AND ps_chart = @Chart AND ps_gubun = @Gubun AND ps_ibymd = @Ibymd " &
                                                   "AND ps_ymd <> '' AND ps_ymd <= @Ymd ORDER BY ps_ymd LIMIT 1", WSREC.DBDir,
                                            New With {.Saup = saup & "", .Chart = chart & "", .Gubun = gubun & "", .Ibymd = ibymd & "", .Ymd = ymd & ""})
            If dt.Rows.Count = 0 Then Return ""
            Return Dtrim(dt.Rows(0)("ps_ymd") & "") & " 수납마감된 환자입니다."
        End Function
    End Class

    Partial Public Module modCommon
        Public BaseListR As New BaseListRecord
    End Module

End Namespace
