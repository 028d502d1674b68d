Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexCalculateStructure.clsCalculateStructure.jrRecord
Imports pelnodexModels.jrModel
Imports pelnodexModels.pcBaseModels
Imports pelnodexModels.pcBaseModels.JyJubsuModel
Imports ConvenientLib

Partial Public Class frmCodeList
    ''' <summary>
    ''' The repository reference stays Nothing until something in the class assigns it.
    ''' </summary>
    Private _jyRepository As JyRepository

    ''' <summary>
    ''' Friend fields such as this one can be set from any code in the same assembly, so other forms
    ''' can fill them before this form opens.
    ''' </summary>
    Friend CurrentUser As pelnodexVarSetup.clsVarSetup.userRecord

    Friend EMRSIGN As Integer
    Friend EMRSIGNAUTO As String
    Friend EMRSIGNFILE As String
    Friend ysCode As String
    Friend ysMyung As String
    ''' <summary>
    ''' JINSU starts as False.
    ''' </summary>
    Friend JINSU As Boolean
    Friend EMRJINSU As Integer  '0:EMR검사실 진수사진,5:EMR검사실 혈액도말사진

    Friend bsCode As String     '부서코드
    Friend ddTable As String
    Friend Hanbang As Boolean
    Friend JinDB As String

    Private _calcRecord As jrRecord

    Private _branchTable As DataTable

End Class
