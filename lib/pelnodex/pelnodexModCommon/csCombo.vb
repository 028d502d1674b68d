' The maker's combo-box helpers (items that carry a value beside their text), written from how calbeLor calls them.
Namespace pelnodexModCommon

    Public Class CsCombo

        ''' <summary>A combo item: shows Text, carries Value (one value or an array of values).</summary>
        Public Class Item
            Public Property Text As String
            Public Property Value As Object

            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        ''' <summary>Adds an item showing text that carries value.</summary>
        Public Shared Sub ItemsAdd(cmb As ComboBox, text As String, value As Object)
            cmb.Items.Add(New Item With {.Text = text, .Value = value})
        End Sub

        ''' <summary>
        ''' The value of the selected item (element col when it carries an array); "" when nothing
        ''' is selected. An item added as plain text gives its text.
        ''' </summary>
        Public Shared Function SelectedValue(cmb As ComboBox, Optional col As Integer = 0) As String
            Dim sel As Object = cmb.SelectedItem
            If sel Is Nothing Then Return ""
            If Not TypeOf sel Is Item Then Return sel.ToString()
            Dim v As Object = DirectCast(sel, Item).Value
            If TypeOf v Is Array Then
                Dim arr As Array = DirectCast(v, Array)
                Return If(col < arr.Length, arr.GetValue(col) & "", "")
            End If
            Return v & ""
        End Function

    End Class

End Namespace
