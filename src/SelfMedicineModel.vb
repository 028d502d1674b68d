Public Class SelfMedicineModel

    Public Property Saup As String
    Public Property Weibgu As String
    Public Property Chart As String
    Public Property Yuhyung As String
    Public Property Jinchal As String
    Public Property Ymd As String
    Public Property ysCode As String
    Public Property ysMyung As String
    ''' <summary>
    ''' Ilto is a Double while Haesu and Chongto are Integers, so only Ilto can hold a fractional
    ''' value.
    ''' </summary>
    Public Property Ilto As Double
    Public Property Haesu As Integer
    Public Property Chongto As Integer
    Public Property Yongbup As String
    Public Property Chamgo As String

    ' 아래 필드는 신규입력 후 INSERT 및 종일약 수정, 복사, 삭제시 사용
    ' 약물 처방의 경우 입력후 select 해와야함 - 전일약의 내용 복사에 사용됨
    Public Property inKey As String = ""       ' in_key
    ''' <summary>
    ''' inKey and svKey start as "" rather than Nothing, so an entry not yet saved carries empty
    ''' keys.
    ''' </summary>
    Public Property svKey As String = ""       ' sv_key - Save Completed Time
    ''' <summary>
    ''' hCode and mCode have no default and stay Nothing until assigned.
    ''' </summary>
    Public Property hCode As String            ' Hcode
    Public Property mCode As String            ' Mcode

    Public Property SmhName As String                   ' 약명
    Public Property SmhYoyangkiho As String             ' 복용일
    Public Property SmhBigo As String                   ' 비고
    Public Property SmhOrderNumber As String            ' 자가약관리번호
    Public Property SmhSymd As String                   ' 약복용시작일
    Public Property smhEymd As String                   ' 복용종료일
    Public Property smhUser As String                   ' 자가약 입력자ID

End Class
