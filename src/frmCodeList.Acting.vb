' Part of frmCodeList that reloads the list when a checkbox changes and recalculates one row of
' sprList from its six time slots. T_Chk reads each slot's checkbox and time columns and builds a
' six-character slot code. It then either copies the dotted source columns back into 일투, D and 용법,
' or writes a total scaled by the number of open slots. For rows whose 항 is "03" it also picks a
' new 용법 by searching _branchTable. codeListRecord is a value type holding one order's fields,
' filled from a JinryoOrder by SetByJy.
Imports pelnodexCalculateStructure.clsCalculateStructure
Imports pelnodexCalculateStructure.JinryoCode.Code
Imports pelnodexModCommon.clsFilter
Imports pelnodexModCommon.Spread
Imports ConvenientLib.CommonLib
Imports ConvenientLib.ObjectCheckLib

Imports pelnodexModCommon.modCommon
Imports pelnodexModCommon

Partial Public Class frmCodeList
    Inherits DevComponents.DotNetBar.OfficeForm

    ''' <summary>
    ''' Stores the checkbox state in JrActCheck before calling ListLoad, so the flag is already
    ''' updated when the list is rebuilt.
    ''' </summary>
    Private Sub chkJrActChk_CheckedChanged(sender As Object, e As EventArgs) Handles chkJrActChk.CheckedChanged
        If chkJrActChk.Checked = True Then
            JrActCheck = True
        Else
            JrActCheck = False
        End If
        Call ListLoad()
    End Sub


    Private Sub T_Chk(Row As Integer)
        Dim Tcode As String
        Dim TimeStr As String
        Dim Bool As Boolean
        Dim j As Integer
        Dim YongBup As String
        Dim strBCode As String
        Dim DBool As Boolean
        Dim isTCheck As Boolean
        Dim 일투 As Double
        Dim 일수 As Integer
        Dim D As Double
        Dim Res As Integer
        Dim API1 As Double

        ' A negative row index leaves the sheet untouched.
        If Row < 0 Then Exit Sub

        Tcode = ""
        With sprList.Sheets(0)
            strBCode = Trim(.Cells(Row, .Columns("항").Index).Value)
            isTCheck = False
            DBool = True
            ' Tcode gets "1" for a slot only when its T is unchecked and its Time is filled.
            ' isTCheck becomes true if any T is checked, and DBool becomes false if any filled
            ' time is unchecked. Example: T1 checked with Time1 to Time3 filled and the rest empty
            ' gives "011000".
            For j = 1 To 6
                TimeStr = Trim(.Cells(Row, .Columns("Time" & j).Index).Value)
                Bool = .Cells(Row, .Columns("T" & j).Index).Value

                If Bool Then
                    isTCheck = True
                End If
                If Not Bool And TimeStr <> "" Then
                    DBool = False
                End If
                Tcode = Tcode & IIf(Bool Or TimeStr = "", "0", "1")
            Next

            YongBup = Trim(.Cells(Row, .Columns("용법.").Index).Value)
            일투 = NumericV(.Cells(Row, .Columns("일투.").Index), 1)
            일수 = NumericV(.Cells(Row, .Columns("D.").Index), 1)

            ' The per-slot dose is 일투 divided by 일수, passed to RoundD with 4. 총량 is that dose
            ' times the count of "1" slots, with a floor of one. Example: 일투 6, 일수 3 and Tcode
            ' "011000" give 2 × 2 = 4.
            D = 일투 / 일수
            API1 = RoundD(D, 4, False, "")
            Res = 0
            For Each TChar As Char In Tcode
                If TChar = "1" Then Res += 1
            Next
            If Res = 0 Then Res = 1
            Dim 총량 As Double

            총량 = Res * API1

            ' When no slot is checked, or every filled time is checked, the row is reset from the
            ' dotted columns and C takes DBool. Otherwise the row has some T checked and some
            ' filled time unchecked, and it gets the scaled total and the open-slot count.
            If Not isTCheck Or DBool Then
                .Cells(Row, .Columns("일투").Index).Value = 일투
                .Cells(Row, .Columns("D").Index).Value = 일수
                .Cells(Row, .Columns("용법").Index).Value = YongBup
                .Cells(Row, .Columns("C").Index).Value = DBool
            Else
                .Cells(Row, .Columns("C").Index).Value = False
                .Cells(Row, .Columns("일투").Index).Value = 총량
                .Cells(Row, .Columns("D").Index).Value = Res
                If strBCode = "03" Then
                    Dim br_code As String
                    Dim NewYongBup As String
                    Dim NewUserName As String
                    Dim 기존용법 As String
                    Dim DR() As DataRow

                    기존용법 = Trim(.Cells(Row, .Columns("용법").Index).Value)

                    ' The default candidate is "13" plus the current 용법. If no lookup below finds
                    ' a row, Mid from position 3 returns the current 용법 unchanged.
                    br_code = "13" & 기존용법
                    NewYongBup = ""
                    If isTCheck Then
                        ' With an empty source 용법 the user name is "2". Otherwise it comes from
                        ' the branch row matching the default code, and stays unset when none
                        ' matches.
                        If YongBup = "" Then
                            NewUserName = "2"   '마지막 넘겨준거.
                        Else
                            DR = _branchTable.Select("br_code = '" & Replace(br_code, "'", "''") & "' ")
                            If DR.Length > 0 Then
                                NewUserName = Trim(CStr(DR(0)("br_username") & ""))
                            End If
                        End If

                        Dim NewTocode As String
                        ' Only the first four slots are matched against br_toyak. A row that also
                        ' matches br_username wins; otherwise the first row with that toyak value
                        ' is used.
                        NewTocode = Microsoft.VisualBasic.Left(Tcode, 4)
                        DR = _branchTable.Select("br_toyak = '" & NewTocode & "' AND br_username = '" & Replace(NewUserName & "", "'", "''") & "' ")
                        If DR.Length > 0 Then
                            '반환
                            br_code = Trim(CStr(DR(0)("br_code") & ""))
                        Else
                            DR = _branchTable.Select("br_toyak = '" & NewTocode & "' ")
                            If DR.Length > 0 Then
                                br_code = Trim(CStr(DR(0)("br_code") & ""))
                            End If
                        End If

                        ' Drops the two-character prefix of br_code to get the 용법 written back to
                        ' the row.
                        NewYongBup = Mid(br_code, 3)

                    Else
                        NewYongBup = YongBup
                    End If

                    .Cells(Row, .Columns("용법").Index).Value = NewYongBup

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' One code-list entry: order fields, p-prefixed fields paired by name with Gu through Chamgo,
    ''' index flags and display strings.
    ''' </summary>
    Private Structure codeListRecord
        Public jrAuto As Double
        Public jyAuto As Double
        Public Ymd As String
        Public ysCode As String
        Public ysMyung As String
        Public jyDup As Integer
        Public Gu As String
        Public Wecode As String
        Public Ilto As Double
        Public Haesu As Integer
        Public Chongto As Integer
        Public hToyak As Double
        Public Yongbup As String
        Public Chamgo As String
        Public hCode As String
        Public mCode As String
        Public bCode As String
        Public jCode As String

        '바뀔떄..
        Public dayGubun As String
        Public pGu As String
        Public pWecode As String
        Public pIlto As Double
        Public pHaesu As Integer
        Public pChongto As Integer
        Public phToyak As Double
        Public pYongbup As String
        Public pChamgo As String

        Public deleteIndex As String
        Public changeIndex As String
        Public jiwonIndex As String

        Public OutageCheck As Boolean
        Public User As String
        Public gubunIndex As String
        Public notPulv As String
        Public 따로포장 As String
        Public giwang As String
        Public OrderListStr As String
        Public etc3 As String
        Public Jy5 As String

        ''' <summary>
        ''' Sets the three index flags to "0".
        ''' </summary>
        Private Sub init()
            deleteIndex = "0"
            changeIndex = "0"
            jiwonIndex = "0"
        End Sub

        ''' <summary>
        ''' Copies only quantities, name, 용법 and three extra text fields from the order. Jy5 takes
        ''' Etc2 and OrderListStr takes Etc22, and every other field keeps its prior value.
        ''' </summary>
        Public Sub SetByJy(ByVal jy As pelnodexModels.Jinryo.JinryoOrder)
            Ilto = jy.Ilto
            Haesu = jy.Haesu
            Chongto = jy.Chongto
            ysMyung = jy.Myung
            Yongbup = jy.Yongbup
            etc3 = jy.Etc3
            Jy5 = jy.Etc2
            OrderListStr = jy.Etc22

        End Sub
    End Structure

End Class
