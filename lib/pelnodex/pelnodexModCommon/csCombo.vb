' The maker's combo-box helpers (items that carry a value beside their text), written from how calbeLor calls them.
Namespace pelnodexModCommon

    Public Class CsCombo

        ''' <summary>What a combo item holds: the Text shown and the Value carried (one value or an array of values).</summary>
        Public Class ComboStructure
            Public Property Text As String
            Public Property Value As Object

            Public Overrides Function ToString() As String
                Return Text
            End Function
        End Class

        ''' <summary>Adds an item showing text that carries one value, or the array of values when more are given.</summary>
        Public Shared Sub ItemsAdd(cmb As ComboBox, text As String, ParamArray values As Object())
            cmb.Items.Add(New ComboStructure With {.Text = text, .Value = If(values.Length = 1, values(0), values)})
        End Sub

        ''' <summary>Every item of cmb as text and value (an item added as plain text carries its text).</summary>
        Public Shared Function GetItemList(cmb As ComboBox) As List(Of ComboStructure)
            Return cmb.Items.Cast(Of Object)().Select(Function(o) If(TryCast(o, ComboStructure), New ComboStructure With {.Text = o.ToString(), .Value = o.ToString()})).ToList()
        End Function

        Private Shared Function ValueOf(item As Object, col As Integer) As String
            If Not TypeOf item Is ComboStructure Then Return item.ToString()
            Dim v As Object = DirectCast(item, ComboStructure).Value
            If TypeOf v Is Array Then
                Dim arr As Array = DirectCast(v, Array)
                Return If(col < arr.Length, arr.GetValue(col) & "", "")
            End If
            Return v & ""
        End Function

        ''' <summary>
        ''' The value of the selected item (element col when it carries an array); "" when nothing
        ''' is selected. An item added as plain text gives its text. Setting it selects the first item
        ''' whose element col is the value (nothing selected when none is).
        ''' </summary>
        Public Shared Property SelectedValue(cmb As ComboBox, Optional col As Integer = 0) As String
            Get
                If cmb.SelectedItem Is Nothing Then Return ""
                Return ValueOf(cmb.SelectedItem, col)
            End Get
            Set(value As String)
                For i As Integer = 0 To cmb.Items.Count - 1
                    If ValueOf(cmb.Items(i), col) = (value & "") Then cmb.SelectedIndex = i : Exit Property
                Next
                cmb.SelectedIndex = -1
            End Set
        End Property

    End Class

End Namespace
