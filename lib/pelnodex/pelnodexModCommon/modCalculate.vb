' The maker's rounding helpers and small converters, written from how calbeLor calls them.
Namespace pelnodexModCommon

    Public Module modCalculate

        ''' <summary>value rounded to digits places, halves away from zero (2.345 gives 2.35 at 2 places).</summary>
        Public Function Round(value As Double, digits As Integer) As Double
            Return Math.Round(value, digits, MidpointRounding.AwayFromZero)
        End Function

        ''' <summary>
        ''' value at digits places: halves away from zero, or cut off when truncate is set. mode "U" rounds
        ''' up and "D" down instead (at that place, away from or toward zero).
        ''' </summary>
        Public Function RoundD(value As Double, digits As Integer, Optional truncate As Boolean = False, Optional mode As String = "") As Double
            Dim scale As Double = Math.Pow(10, digits)
            Select Case UCase(Trim(mode & ""))
                Case "U" : Return Math.Sign(value) * Math.Ceiling(Math.Round(Math.Abs(value) * scale, 6)) / scale
                Case "D" : Return Math.Truncate(Math.Round(value * scale, 6)) / scale
            End Select
            If truncate Then Return Math.Truncate(Math.Round(value * scale, 6)) / scale
            Return Math.Round(value, digits, MidpointRounding.AwayFromZero)
        End Function

    End Module

    ''' <summary>Gives a value for a key through the function it was made with (e.g. a column's index from its tag).</summary>
    Public Class TagConverter(Of TKey, TValue)
        Private ReadOnly _convert As Func(Of TKey, TValue)

        Public Sub New(convert As Func(Of TKey, TValue))
            _convert = convert
        End Sub

        Default Public ReadOnly Property Item(key As TKey) As TValue
            Get
                Return _convert(key)
            End Get
        End Property
    End Class

End Namespace
