Imports System.ComponentModel.DataAnnotations.Schema

''' <summary>
''' Optional extra query columns; callers treat a Nothing BsCode as empty.
''' </summary>
Public Class JinryoWardRecordOtherData

    ''' <remarks>buffer 변환 위함 </remarks>
    <Column("lastday")>
    Public Property Lastday As Date

    ''' <remarks>Day sort 하기 위한 용도</remarks>
    <Column("bsCode")>
    Public Property BsCode As String


End Class
