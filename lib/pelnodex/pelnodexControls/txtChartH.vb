' The maker's chart-number box (a DotNetBar TextBoxX with an "ALL" and a search button), written from how calbeLor uses it.
Namespace pelnodexControls

    Public Class txtChartH
        Inherits DevComponents.DotNetBar.Controls.TextBoxX

        ''' <summary>Whether the patient's name is shown after the chart number.</summary>
        Public Property ShowSuname As Boolean

        ''' <summary>The chart number typed in: the first word of the text; "" means every chart.</summary>
        Public Function GetChart() As String
            Dim s As String = Trim(Text & "")
            If s = "" Then Return ""
            Return s.Split({" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)(0)
        End Function

    End Class

End Namespace
