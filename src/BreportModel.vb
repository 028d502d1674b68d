''' <summary>
''' Holds one report row as plain settable properties with no logic of its own: four Long fields
''' (Auto, Gdauto, Jrauto, Jyauto), one Integer field (Dup) and strings for the rest. Nothing
''' validates or links the values, so each property keeps its type's default, Nothing for strings
''' and zero for numbers, until a caller assigns it.
''' </summary>
Public Class BreportModel
    Public Property Auto As Long
    Public Property Gdauto As Long
    Public Property Jrauto As Long
    Public Property Jyauto As Long
    Public Property Num As String
    Public Property Saup As String
    Public Property Weibgu As String
    Public Property Chart As String
    Public Property Yuhyung As String
    Public Property Jinchal As String
    Public Property Ymd As String
    Public Property Gubun As String
    Public Property Sebugubun As String
    Public Property Dup As Integer
    Public Property Yscode As String
    Public Property Myung As String
    Public Property Suname As String
    Public Property Jumin As String
    Public Property Tel As String
    Public Property Post As String
    Public Property Juso As String
    Public Property Result As String
    Public Property Balhangymd As String
    Public Property Pandokjinchal As String
    Public Property Meonheo As String
    Public Property Docname As String
    Public Property Username As String
    Public Property Etc1 As String
    Public Property Etc2 As String
    Public Property Etc3 As String
    Public Property Etc4 As String
    Public Property Etc5 As String
End Class
