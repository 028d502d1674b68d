' The maker's contract between its embedded order screens (ComPublic.dll) and the screen that hosts them, written from how calbeLor implements and calls it.
Imports FarPoint.Win.Spread
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports ComPublic.Prescription.Models

Namespace ComPublic

    ''' <summary>A code picked in a code list, handed to the host.</summary>
    Public Class CallVariableModel
        Public Property code As String = ""
        Public Property myung As String = ""
        Public Property chamgo As String = ""
    End Class

    ''' <summary>
    ''' What the embedded screens (frmYscodes, frmPrescriptions, frmSkCodes) ask of their host: the
    ''' visit being ordered, the order sheet in use, and where a picked code goes.
    ''' </summary>
    Public Interface IPublicMain
        ''' <summary>A code group was picked.</summary>
        Sub Read_Mc(var As CallVariableModel)
        ''' <summary>A code was picked from a general code list.</summary>
        Sub Read_Code(var As CallVariableModel)
        ''' <summary>A diagnosis group was picked.</summary>
        Sub Read_McSk(var As CallVariableModel)
        ''' <summary>A drug or fee code was picked (frmYscodes).</summary>
        Sub Read_YakCode(var As CallVariableModel)
        ''' <summary>Brings the host's symptom tab forward.</summary>
        Sub SetSelectedTab_당일증상()
        ''' <summary>The host's symptom text, or Nothing.</summary>
        ReadOnly Property TxtJungsang As RichTextBox
        ''' <summary>The doctor room ordering.</summary>
        ReadOnly Property JinchalX As String
        Property JrX As jrRecord
        Property WjX As wjtRecord
        ''' <summary>The order date.</summary>
        Property ScheduleX As Date
        ''' <summary>The order sheet in use.</summary>
        ReadOnly Property CbSpread As FpSpread
        ReadOnly Property SetSelected_Consult답변일시 As Object
        ''' <summary>Puts a code line on the order sheet in use; gives the code's record.</summary>
        Function SprInputX(dto As SprInputDto) As wysRecord
        ''' <summary>Puts a diagnosis on the diagnosis sheet.</summary>
        Sub CbSkX(dto As CBSKDto)
        ''' <summary>The order sheet's row was left: completes it; tewonYakTrue tells whether the sheet holds discharge medication.</summary>
        Sub LeaveRowX(jrR As jrRecord, NotGaesan As Boolean, ByRef tewonYakTrue As Boolean)
    End Interface

End Namespace

Namespace ComPublic.Prescription.Models

    ''' <summary>A code line for an order sheet: Row -1 puts it on the first empty row.</summary>
    Public Class SprInputDto
        Public Property Row As Integer = -1
        Public Property Code As String = ""
        ''' <summary>The name shown; "" takes the code's own name.</summary>
        Public Property Myung As String = ""
        Public Property Ilto As Double = 1
        Public Property Haesu As Integer = 1
        Public Property Chongto As Integer = 1
        Public Property Yongbup As String = ""
        Public Property Chamgo As String = ""
    End Class

    ''' <summary>A diagnosis for the diagnosis sheet: Row -1 adds it unless it is there.</summary>
    Public Class CBSKDto
        Public Property Code As String = ""
        Public Property Row As Integer = -1
        ''' <summary>주상병 (the main diagnosis).</summary>
        Public Property JuSang As Boolean
        ''' <summary>의증 (suspected).</summary>
        Public Property UiJeung As Boolean
        ''' <summary>배제 (ruled out).</summary>
        Public Property BaeJe As Boolean
        Public Property KorMyung As String = ""
        Public Property Bigo As String = ""
    End Class

End Namespace
