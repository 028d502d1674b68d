' The maker's drug and fee code list (ComPublic.dll), embedded in order screens, written from how calbeLor uses it.
Imports FarPoint.Win.Spread
Imports pelnodexModCommon

Namespace ComPublic

    ''' <summary>
    ''' The drug and fee codes in use on Ymd (yj, or hyj for 한방), by tabs of a syllable the name holds
    ''' (전체 = all) and a search text matching code or name. A double-click (or Enter) hands the code
    ''' to the host: to an IPublicMain through Read_YakCode(CallVariableModel); to any other host by
    ''' setting its YakCodeString ("code Tab insurance-code Tab name") and calling its Read_YakCode().
    ''' </summary>
    Public Class frmYscodes
        Inherits Form

        Private Shared ReadOnly Syllables As String() = {"전체", "가", "나", "다", "라", "마", "바", "사", "아", "자", "차", "카", "타", "파", "하"}

        Public mUsrR As pelnodexVarSetup.clsVarSetup.userRecord
        Public Hanbang As Boolean
        Public Weibgu As String = "1"
        Public Jinchal As String = ""
        Public Ymd As String = ""
        Public PGName As String = ""
        Public Saup As String = ""
        ''' <summary>The batch-code kind of the host (frmBatchBase_New); "" for an order screen.</summary>
        Public bcGubun As String = ""
        ''' <summary>The host the picked code goes to.</summary>
        Public Public_Main As Object

        Private ReadOnly tabYs As New TabControl With {.Dock = DockStyle.Top, .Height = 24}
        Private ReadOnly txtSearch As New TextBox With {.Dock = DockStyle.Top}
        Public WithEvents sprYs As New FpSpread With {.Dock = DockStyle.Fill}

        Public Sub New()
            Text = "약수가"
            For Each s In Syllables
                tabYs.TabPages.Add(s)
            Next
            sprYs.Sheets.Add(CodeSheets.NewSheet("약수가", 0, "코드", "명칭", "보험코드", "단가"))
            Controls.Add(sprYs)
            Controls.Add(txtSearch)
            Controls.Add(tabYs)
            AddHandler tabYs.SelectedIndexChanged, Sub() Tab_Click()
            AddHandler txtSearch.KeyDown, Sub(s, e) If e.KeyCode = Keys.Enter Then Tab_Click()
        End Sub

        ''' <summary>Lists the codes of the selected tab that match the search text.</summary>
        Public Sub Tab_Click()
            Dim day As String = If(Ymd = "", Format(Now, "yyyyMMdd"), Ymd)
            Dim syllable As String = If(tabYs.SelectedIndex > 0, Syllables(tabYs.SelectedIndex), "")
            Dim search As String = Trim(txtSearch.Text)
            Dim dt As DataTable = My_SELECT(myCon, "SELECT ys_code, jk_ycode, jk_kormyung, jk_bodanga FROM " & CodeSheets.YjTable(Hanbang) &
                                                   " WHERE (ys_jungji = '' OR ys_jungji > @Ymd)" &
                                                   " AND (@Syllable = '' OR jk_kormyung LIKE CONCAT('%', @Syllable, '%'))" &
                                                   " AND (@Search = '' OR ys_code LIKE CONCAT(@Search, '%') OR jk_kormyung LIKE CONCAT('%', @Search, '%'))" &
                                                   " ORDER BY jk_kormyung, ys_code", WSREC.DBDir,
                                            New With {.Ymd = day, .Syllable = syllable, .Search = search})
            With sprYs.Sheets(0)
                .RowCount = 0
                .RowCount = dt.Rows.Count
                For i As Integer = 0 To dt.Rows.Count - 1
                    .Cells(i, 0).Value = dt.Rows(i)("ys_code") & ""
                    .Cells(i, 1).Value = dt.Rows(i)("jk_kormyung") & ""
                    .Cells(i, 2).Value = dt.Rows(i)("jk_ycode") & ""
                    .Cells(i, 3).Value = dt.Rows(i)("jk_bodanga") & ""
                Next
            End With
        End Sub

        Private Sub sprYs_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprYs.CellDoubleClick
            If e.ColumnHeader OrElse e.Row >= sprYs.Sheets(0).RowCount Then Return
            Pick(e.Row)
        End Sub

        Private Sub sprYs_KeyDown(sender As Object, e As KeyEventArgs) Handles sprYs.KeyDown
            If e.KeyCode = Keys.Enter AndAlso sprYs.Sheets(0).RowCount > 0 Then Pick(sprYs.Sheets(0).ActiveRowIndex)
        End Sub

        ''' <summary>Hands the code of row to the host.</summary>
        Public Sub Pick(row As Integer)
            If Public_Main Is Nothing Then Return
            With sprYs.Sheets(0)
                Dim code As String = .Cells(row, 0).Text, myung As String = .Cells(row, 1).Text, ycode As String = .Cells(row, 2).Text
                If code = "" Then Return
                Dim host = TryCast(Public_Main, IPublicMain)
                If host IsNot Nothing Then
                    host.Read_YakCode(New CallVariableModel With {.code = code, .myung = myung, .chamgo = ""})
                Else
                    Public_Main.YakCodeString = code & vbTab & ycode & vbTab & myung
                    Public_Main.Read_YakCode()
                End If
            End With
        End Sub

    End Class

End Namespace
