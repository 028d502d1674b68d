Imports System.ComponentModel.DataAnnotations.Schema

''' <summary>
''' One joined query row; SubData receives the BsCode and Jinchal columns by Column name.
''' </summary>
Class NsReadModel

    Public Property Ns As pelnodexModels.Cs2002.Ns
    Public Property Wj As pelnodexModels.Cs2002.Wj
    Public Property SubData As SubQueryData

    ''' <summary>True when the doctor room of the patient on the record date (SubData.Jinchal) is jinchal.</summary>
    Public Function IsChoiceJinChal(jinchal As String) As Boolean
        Return SubData IsNot Nothing AndAlso Trim(SubData.Jinchal & "") = Trim(jinchal & "")
    End Function

    ''' <summary>True when the ward of the bed on the record date (first 3 characters of SubData.BsCode) is one of wardList.</summary>
    Public Function FilterStation(wardList As IEnumerable(Of String)) As Boolean
        If SubData Is Nothing OrElse wardList Is Nothing Then Return False
        Return wardList.Contains(Strings.Left(Trim(SubData.BsCode & ""), 3))
    End Function

    Public Class SubQueryData
        <Column("BsCode")>
        Public Property BsCode As String
        <Column("Jinchal")>
        Public Property Jinchal As String
    End Class

End Class
