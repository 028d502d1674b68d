' Row state of the order list (jyRead): one visit's rows carried from the row before.

''' <summary>
''' The acting state of one order line in jyRead, linked to the line before it (Previous) so the
''' lines of a visit form a chain in list order.
''' </summary>
Friend Class RowContext

    ''' <summary>The line before this one; Nothing for the first.</summary>
    Public ReadOnly Property Previous As RowContext

    ''' <summary>jy_bilto of the line: 1 once the order has been acted on (액팅), else 0.</summary>
    Public Property bilto As Double

    Public Sub New(previous As RowContext)
        Me.Previous = previous
    End Sub

    ''' <summary>The 액팅여부 cell: "Y" for a line acted on (shown shaded), "" otherwise.</summary>
    Public Function 음영처리() As String
        Return If(bilto = 1, "Y", "")
    End Function

End Class
