' The maker's progress-bar helper, written from how calbeLor calls it.
Namespace pelnodexModCommon

    ''' <summary>Shows the progress of a loop on a bar: percent as value, a text beside it.</summary>
    Public Class CsBarController
        Private ReadOnly _bar As ProgressBar

        Public Sub New(bar As ProgressBar)
            _bar = bar
        End Sub

        ''' <summary>Step index of count: the bar shows index/count in percent and text (or "n %" when text is empty).</summary>
        Public Sub Progress(index As Integer, count As Integer, Optional text As String = "")
            Dim percent As Integer = If(count <= 0, 0, CInt(Math.Min(100, Math.Floor(index * 100.0 / count))))
            _bar.Value = Math.Max(_bar.Minimum, Math.Min(_bar.Maximum, percent))
            _bar.Text = If(text = "", percent & " %", text)
            _bar.Refresh()
        End Sub
    End Class

End Namespace
