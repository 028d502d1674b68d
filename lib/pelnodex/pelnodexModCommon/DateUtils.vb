' The maker's date helpers, written from how calbeLor calls them.
Namespace pelnodexModCommon

    Public Class DateUtils

        ''' <summary>The first day of each month from fromDate's month up to toDate's month.</summary>
        Public Shared Iterator Function LoopMonthRange(fromDate As Date, toDate As Date) As IEnumerable(Of Date)
            Dim d As New Date(fromDate.Year, fromDate.Month, 1)
            While d <= toDate
                Yield d
                d = d.AddMonths(1)
            End While
        End Function

        ''' <summary>The first day of each month from fromDate's month back to toDate's month.</summary>
        Public Shared Iterator Function LoopMonthRangeDesc(fromDate As Date, toDate As Date) As IEnumerable(Of Date)
            Dim d As New Date(fromDate.Year, fromDate.Month, 1)
            Dim last As New Date(toDate.Year, toDate.Month, 1)
            While d >= last
                Yield d
                d = d.AddMonths(-1)
            End While
        End Function

        ''' <summary>Each day from fromDate to toDate.</summary>
        Public Shared Iterator Function LoopDayRange(fromDate As Date, toDate As Date) As IEnumerable(Of Date)
            Dim d As Date = fromDate.Date
            While d <= toDate.Date
                Yield d
                d = d.AddDays(1)
            End While
        End Function

    End Class

End Namespace
