' Pairs a JinryoReceipt and a JinryoOrder with optional extra data, flattens one pairing into a
' DataRecord for grid output, and supplies a list type that sorts the pairings by one of three key
' orders. ToDataRecord copies fields mostly one to one and computes the age against a caller-given
' date. The list's Sort builds a private comparer from an integer option and hands it to
' List.Sort. Other may be Nothing, but Jr and Jy are read directly and must be set before
' converting or sorting.
Imports System.ComponentModel.DataAnnotations.Schema
Imports pelnodexModels
Imports pelnodexModCommon.modCommon

Public Class JinryoWardRecordModel
    ' 기본 데이터 프로퍼티
    Public Property Jr As JinryoReceipt
    Public Property Jy As JinryoOrder

    ' 추가 데이터 프로퍼티
    Public Property Other As JinryoWardRecordOtherData

    Public Sub New(jr As JinryoReceipt, jy As JinryoOrder, other As JinryoWardRecordOtherData)
        Me.Jr = jr
        Me.Jy = jy
        Me.Other = other
    End Sub


    ''' <summary>
    ''' ymd is only the reference date for the age; every other field is taken as stored in Jr, Jy
    ''' or Other.
    ''' </summary>
    Public Function ToDataRecord(ymd As String) As DataRecord

#Region "DaysOrderMain 참고한 클래스 만들기"
        'WardStatusClass.UpdateGrid_NEW 에서 수정 제조 '그리드에 출력할 데이터 만들기

        Dim record As New DataRecord
        With record
            .saup = Me.Jr.Saup
            .yuhyung = Me.Jr.Yuhyung
            .Ymd = Me.Jr.Ymd
            .Jinchal = Me.Jy.Jinchal
            ' A missing Other or BsCode is stored as an empty string, the same fallback the
            ' default sort uses.
            .bsCode = If(Me.Other?.BsCode, "")

            .Chart = Me.Jy.Chart
            .Suname = Me.Jr.Suname
            .Sex = Me.Jr.Sex
            .birthDay = Me.Jr.Birthday
            ' Mid keeps at most the first three characters of AgeCalculate's result and Val reads
            ' their leading number, so a result beginning "45y" gives "45", while one with no
            ' leading digits gives "0".
            .Age = CStr(Val(Mid(AgeCalculate(ymd, .birthDay), 1, 3)))

            .ysCode = Me.Jy.Yscode
            .Myung = Me.Jy.Myung
            .ilto = Me.Jy.Ilto
            .Haesu = Me.Jy.Haesu

            .Chongto = Me.Jy.Chongto
            .Gu = Me.Jy.Gu
            .Yongbup = Me.Jy.Yongbup
            .Chamgo = Me.Jy.Chamgo
            .OrderDay = Me.Jy.Orderday
            .dpGubun = Me.Jy.Dpgubun
            .dpCode = Me.Jy.Dpcode
            .hCode = Me.Jy.Hcode
            .mCode = Me.Jy.Mcode
            .Kumak = Me.Jy.Kumak
            ' inDate and jyGubun come from the order's generic Etc2 and Etc25 columns rather than
            ' from named fields.
            .inDate = Me.Jy.Etc2
            .jyGubun = Me.Jy.Etc25
            .orderNumber = Me.Jy.Ordernumber

        End With

        Return record
#End Region


    End Function

End Class


''' <summary>
''' The base List Sort overloads stay callable; the added overload only selects a comparer by
''' number.
''' </summary>
Public Class JinryoWardRecordList
    Inherits List(Of JinryoWardRecordModel)

    ''' <summary>
    ''' Option 2 sorts by chart first, 3 by patient name first, and any other value by BsCode first;
    ''' all then fall through chart, Ymd, Yuhyung, Jinchal and Dup. List.Sort is not stable, so
    ''' records equal on every key may swap places.
    ''' </summary>
    Public Overloads Sub Sort(sortOption As Integer)
        Dim comparer = New CustomComparer(sortOption)

        ' List 자료 정렬
        MyBase.Sort(comparer)
    End Sub

#Region "정렬 조건 클래스"

    Private Class CustomComparer
        Implements IComparer(Of JinryoWardRecordModel)

        Private ReadOnly _sortOption As Integer

        Public Sub New(sortOption As Integer)
            _sortOption = sortOption
        End Sub

        ''' <summary>
        ''' String keys use String.CompareTo, which compares by the current culture; a Nothing key
        ''' on x throws, while a Nothing key on y makes x sort after y.
        ''' </summary>
        Public Function Compare(x As JinryoWardRecordModel, y As JinryoWardRecordModel) As Integer _
        Implements IComparer(Of JinryoWardRecordModel).Compare
            Select Case _sortOption
                Case 2                ' 1.병실순 : ORDER BY Jy.chart, Jr.ymd, Jy.yuhyung, Jy.jinchal, Jy.dup
                    Dim result1 = x.Jy.Chart.CompareTo(y.Jy.Chart)
                    If result1 <> 0 Then
                        Return result1
                    End If

                    Dim result2 = x.Jr.Ymd.CompareTo(y.Jr.Ymd)
                    If result2 <> 0 Then
                        Return result2
                    End If

                    Dim result3 = x.Jy.Yuhyung.CompareTo(y.Jy.Yuhyung)
                    If result3 <> 0 Then
                        Return result3
                    End If

                    Dim result4 = x.Jy.Jinchal.CompareTo(y.Jy.Jinchal)
                    If result4 <> 0 Then
                        Return result4
                    End If

                    ' Dup is compared as an integer, so 2 sorts before 10, unlike the string keys
                    ' where "10" precedes "2".
                    Dim Dup1 As Integer = x.Jy.Dup
                    Dim Dup2 As Integer = y.Jy.Dup
                    Dim result5 = Dup1.CompareTo(Dup2)
                    Return result5

                Case 3                ' 1.성명순 : ORDER BY Jr.suname, Jy.chart, Jr.ymd, Jy.yuhyung, Jy.jinchal, Jy.dup
                    Dim result1 = x.Jr.Suname.CompareTo(y.Jr.Suname)
                    If result1 <> 0 Then
                        Return result1
                    End If

                    Dim result2 = x.Jy.Chart.CompareTo(y.Jy.Chart)
                    If result2 <> 0 Then
                        Return result2
                    End If

                    Dim result3 = x.Jr.Ymd.CompareTo(y.Jr.Ymd)
                    If result3 <> 0 Then
                        Return result3
                    End If

                    Dim result4 = x.Jy.Yuhyung.CompareTo(y.Jy.Yuhyung)
                    If result4 <> 0 Then
                        Return result4
                    End If

                    Dim result5 = x.Jy.Jinchal.CompareTo(y.Jy.Jinchal)
                    If result5 <> 0 Then
                        Return result5
                    End If

                    Dim Dup1 As Integer = x.Jy.Dup
                    Dim Dup2 As Integer = y.Jy.Dup
                    Dim result6 = Dup1.CompareTo(Dup2)
                    Return result6
                Case Else           ' 0.과목순 : ORDER BY Ws.Other.BsCode, Jy.chart, Jr.ymd, Jy.yuhyung, Jy.jinchal, Jy.dup
                    ' A missing Other or BsCode becomes an empty string, which sorts before
                    ' non-empty codes, so records without a code come first.
                    Dim tmpVal1 As String = If(x.Other?.BsCode, "")
                    Dim tmpVal2 As String = If(y.Other?.BsCode, "")
                    Dim result1 = tmpVal1.CompareTo(tmpVal2)
                    If result1 <> 0 Then
                        Return result1
                    End If

                    Dim result2 = x.Jy.Chart.CompareTo(y.Jy.Chart)
                    If result2 <> 0 Then
                        Return result2
                    End If

                    Dim result3 = x.Jr.Ymd.CompareTo(y.Jr.Ymd)
                    If result3 <> 0 Then
                        Return result3
                    End If

                    Dim result4 = x.Jy.Yuhyung.CompareTo(y.Jy.Yuhyung)
                    If result4 <> 0 Then
                        Return result4
                    End If

                    Dim result5 = x.Jy.Jinchal.CompareTo(y.Jy.Jinchal)
                    If result5 <> 0 Then
                        Return result5
                    End If

                    Dim Dup1 As Integer = x.Jy.Dup
                    Dim Dup2 As Integer = y.Jy.Dup
                    Dim result6 = Dup1.CompareTo(Dup2)
                    Return result6
            End Select

        End Function
    End Class

#End Region

End Class
