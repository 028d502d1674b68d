Imports System.ComponentModel.DataAnnotations.Schema

''' <summary>
''' One joined query row; SubData receives the BsCode and Jinchal columns by Column name.
''' </summary>
Class NsReadModel

    Public Property Ns As pelnodexModels.Cs2002.Ns
    Public Property Wj As pelnodexModels.Cs2002.Wj
    Public Property SubData As SubQueryData

    Public Class SubQueryData
        <Column("BsCode")>
        Public Property BsCode As String
        <Column("Jinchal")>
        Public Property Jinchal As String
    End Class

End Class
