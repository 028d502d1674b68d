' Lets the user pick a medical institution from a grid. The constructor loads institution codes
' and names from the dp table into sprList. Choosing a row with btnChoice or by double-clicking
' copies that row's cells into hpCode, hpName and Bigo, then closes the form. A caller reads those
' public fields after the form closes. btnExit closes the form without setting them.
Imports pelnodexModComSpread
Imports pelnodexModCommon
Public Class frmSelfMedicineHistoryAdd
    Public Public_Main As Object

    Public hpCode As String
    Public hpName As String
    Public Bigo As String
    Public ListRow As List(Of Integer)

    Public Sub New()
        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        Call modComSpread.SpreadSetCursor(Me)
        Call ListLoad()
    End Sub

    Private Sub ListLoad()
        Dim strSql As String = ""
        Dim iRow As Integer = 0

        ' Only rows with dp_gubun '04' are read, and code '00' is skipped. CAST sorts the codes
        ' numerically, so '10' comes after '9' rather than after '1'.
        strSql = " SELECT dp_yoyangkiho, dp_myung FROM dp WHERE dp_gubun = '04' AND dp_code <> '00' 
             ORDER BY CAST(dp_code AS UNSIGNED) 
"

        Dim dbList = modCommon.DpQuery(Of pelnodexModels.Cs2002.Dp)(modCommon.myCon, strSql, Nothing, "cs2002")

        ' When the query returns no rows, the grid keeps its designer row count.
        If dbList.Count = 0 Then Exit Sub

        With sprList.Sheets(0)
            .RowCount = dbList.Count
            For Each item In dbList
                CellX(sprList.Sheets(0), iRow, "요양기호").Value = item.Yoyangkiho
                CellX(sprList.Sheets(0), iRow, "요양기관명칭").Value = item.Myung
                iRow += 1
            Next
            ' Shrinks RowCount to the last row that holds data, which drops any trailing rows
            ' whose cells stayed empty.
            .RowCount = .GetLastNonEmptyRow(FarPoint.Win.Spread.NonEmptyItemFlag.Data) + 1
        End With

    End Sub

    Private Sub btnChoice_Click(sender As Object, e As EventArgs) Handles btnChoice.Click
        With sprList.Sheets(0)
            With sprList.Sheets(0)
                hpCode = modComSpread.CellX(sprList.Sheets(0), .ActiveRowIndex, "요양기호").Value
                hpName = modComSpread.CellX(sprList.Sheets(0), .ActiveRowIndex, "요양기관명칭").Value
                Bigo = modComSpread.CellX(sprList.Sheets(0), .ActiveRowIndex, "비고").Value
            End With
        End With
        Me.Close()
    End Sub


    Private Sub sprList_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprList.CellDoubleClick
        ' Double-clicks on the row header are ignored, and the form stays open.
        If e.RowHeader = True Then
        Else
            With sprList.Sheets(0)
                hpCode = modComSpread.CellX(sprList.Sheets(0), e.Row, "요양기호").Value
                hpName = modComSpread.CellX(sprList.Sheets(0), e.Row, "요양기관명칭").Value
                Bigo = modComSpread.CellX(sprList.Sheets(0), e.Row, "비고").Value
            End With
            Me.Close()
        End If
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub
End Class
