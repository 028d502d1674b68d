' The maker's keyword highlighter for rich text cells, written from how calbeLor calls it.
Namespace pelnodexModCommon

    ''' <summary>Marks every occurrence of the keywords in a text and gives it back as RTF.</summary>
    Public Class clsSelectionTextColor

        ''' <summary>Plain text as RTF with the keywords marked (see ToRtf).</summary>
        Public Shared Function GetRTF_FromText(text As String, keywords As String(), color As Color?) As String
            Return ToRtf(text & "", keywords, color)
        End Function

        ''' <summary>The text of an RTF with the keywords marked (see ToRtf); text that is not RTF is read as plain text.</summary>
        Public Shared Function GetRTF_FromRTF(rtf As String, keywords As String(), color As Color?) As String
            Using rtb As New RichTextBox
                Try
                    rtb.Rtf = rtf
                Catch ex As ArgumentException
                    rtb.Text = rtf & ""
                End Try
                Return ToRtf(rtb.Text, keywords, color)
            End Using
        End Function

        ''' <summary>
        ''' The text as RTF in which each keyword (any case) is bold with color as background, or red and bold
        ''' when no color is given. Characters past ASCII are written as \uN, which every RTF reader takes back.
        ''' </summary>
        Private Shared Function ToRtf(text As String, keywords As String(), color As Color?) As String
            Dim marked(text.Length) As Boolean
            For Each k In If(keywords, {}).Where(Function(x) Trim(x & "") <> "")
                Dim pos As Integer = text.IndexOf(k, StringComparison.OrdinalIgnoreCase)
                While pos >= 0
                    For i As Integer = pos To pos + k.Length - 1
                        marked(i) = True
                    Next
                    pos = text.IndexOf(k, pos + k.Length, StringComparison.OrdinalIgnoreCase)
                End While
            Next
            Dim c As Color = If(color, Drawing.Color.Red)
            Dim rtf As New Text.StringBuilder($"{{\rtf1\ansi\deff0{{\fonttbl{{\f0\fnil\fcharset129 Gulim;}}}}{{\colortbl ;\red{c.R}\green{c.G}\blue{c.B};}}\f0 ")
            For i As Integer = 0 To text.Length - 1
                If marked(i) <> (i > 0 AndAlso marked(i - 1)) Then rtf.Append(If(marked(i), If(color.HasValue, "\highlight1\b ", "\cf1\b "), If(color.HasValue, "\highlight0\b0 ", "\cf0\b0 ")))
                Dim code As Integer = AscW(text(i))
                Select Case text(i)
                    Case "\"c, "{"c, "}"c : rtf.Append("\" & text(i))
                    Case ControlChars.Cr
                    Case ControlChars.Lf : rtf.Append("\par ")
                    Case Else : rtf.Append(If(code < 128, text(i), "\u" & If(code > 32767, code - 65536, code) & "?"))
                End Select
            Next
            Return rtf.Append("}").ToString()
        End Function

    End Class

End Namespace
