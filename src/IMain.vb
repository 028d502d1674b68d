''' <summary>
''' A value-type record of one order line: patient, order, dose and price fields. JyRepository reads
''' saup, Chart, yuhyung, Jinchal, ysCode and orderNumber from it to build its order lookups.
''' Because it is a Structure, callers receive a copy when it is passed by value.
''' </summary>
Public Structure DataRecord
    Dim Auto As Double
    Dim Ymd As String
    Dim Chart As String
    Dim Suname As String
    Dim bsCode As String

    Dim Sex As String
    Dim Age As String
    Dim birthDay As String

    Dim ysCode As String
    Dim Myung As String
    Dim ilto As Double
    Dim Haesu As Integer
    Dim Chongto As Integer


    Dim Gu As String
    Dim Yongbup As String
    Dim Chamgo As String

    Dim OrderDay As String
    Dim Jinchal As String
    Dim Eymd As String

    Dim Time As String
    Dim User As String
    Dim inDate As String


    Dim jyGubun As String
    Dim saup As String
    Dim yuhyung As String
    Dim orderNumber As String
    Dim weibgu As String
    Dim dup As String
    Dim dpGubun As String

    Dim dpCode As String
    Dim hCode As String
    Dim mCode As String
    Dim danga As Double
    Dim Kumak As Double

    Dim oneDose As String
    Dim Interval As String
    Dim maxHaesu As String

    Dim nsEtc4 As String
    Dim GanhoProblem As String
    Dim GanhoAction As String
    Dim Damdang As String

End Structure

''' <summary>
''' Implementers supply three separate clearing routines, and this interface enforces no order among
''' them.
''' </summary>
Public Interface IMain
    Sub Clear_IB()
    Sub Clear_Sub()
    Sub Clear_Data()
End Interface
