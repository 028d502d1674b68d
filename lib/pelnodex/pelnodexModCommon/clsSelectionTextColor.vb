' The maker's keyword highlighter for rich text cells, written from how calbeLor calls it.
Namespace pelnodexModCommon

    ''' <summary>Marks every occurrence of the keywords in a text and gives it back as RTF.</summary>
    Public Class clsSelectionTextColor

        ''' <summary>Plain text as RTF with the keywords marked (see Mark).</summary>
        Public Shared Function GetRTF_FromText(text As String, keywords As String(), color As Color?) As String
            Using rtb As New RichTextBox
                rtb.Text = text & ""
                Return Mark(rtb, keywords, color)
            End Using
        End Function

        ''' <summary>RTF with the keywords marked (see Mark); text that is not RTF is read as plain text.</summary>
        Public Shared Function GetRTF_FromRTF(rtf As String, keywords As String(), color As Color?) As String
            Using rtb As New RichTextBox
                Try
                    rtb.Rtf = rtf
                Catch ex As ArgumentException
                    rtb.Text = rtf & ""
                End Try
                Return Mark(rtb, keywords, color)
            End Using
        End Function

        ''' <summary>Each keyword (any case) gets color as background and bold, or red bold text when no color is given.</summary>
        Private Shared Function Mark(rtb As RichTextBox, keywords As String(), color As Color?) As String
            If keywords IsNot Nothing Then
                For Each k In keywords.Where(Function(x) Trim(x & "") <> "")
                    Dim pos As Integer = rtb.Text.IndexOf(k, StringComparison.OrdinalIgnoreCase)
                    While pos >= 0
                        rtb.Select(pos, k.Length)
                        If color.HasValue Then rtb.SelectionBackColor = color.Value Else rtb.SelectionColor = Drawing.Color.Red
                        rtb.SelectionFont = New Font(If(rtb.SelectionFont, rtb.Font), FontStyle.Bold)
                        pos = rtb.Text.IndexOf(k, pos + k.Length, StringComparison.OrdinalIgnoreCase)
                    End While
                Next
            End If
            Return rtb.Rtf
        End Function

    End Class

End Namespace
