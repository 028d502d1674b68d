' The maker's diagnosis sheet (ComPublic.dll), embedded in order screens, written from how calbeLor uses it.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports ComPublic.Prescription.Models

Namespace ComPublic

    ''' <summary>
    ''' The diagnoses of the visit being ordered: code, name, 주 (main), 의증 (suspected), 배제 (ruled out)
    ''' and 참고. DBNAME, JITEM and the table stems say where the host keeps its visits (JRTABLE), their
    ''' diagnoses (SKTABLE) and its symptoms (JSTABLE).
    ''' </summary>
    Public Class frmSkCodes
        Inherits UserControl

        Public Public_Main As IPublicMain
        Public DBNAME As String = ""
        Public JITEM As String = ""
        Public JRTABLE As String = ""
        Public JSTABLE As String = ""
        Public SKTABLE As String = ""
        Public WithEvents sprSk As New FpSpread With {.Dock = DockStyle.Fill}

        Public Sub New()
            sprSk.Sheets.Add(CodeSheets.NewSheet("상병", 0, "코드", "명칭", "주", "의증", "배제", "참고"))
            For Each checkTag In {"주", "의증", "배제"}
                sprSk.Sheets(0).Columns(checkTag).CellType = New CheckBoxCellType
            Next
            Controls.Add(sprSk)
        End Sub

        ''' <summary>Empties the diagnosis sheet.</summary>
        Public Sub mCancel()
            sprSk.Sheets(0).RowCount = 0
        End Sub

        Public Sub CBSK(dto As CBSKDto)
            CBSK(dto.Code, dto.Row, dto.JuSang, dto.UiJeung, dto.BaeJe, dto.KorMyung, dto.Bigo)
        End Sub

        ''' <summary>
        ''' Puts a diagnosis on row, or with row -1 adds it (a code already listed is only updated). The
        ''' first diagnosis of the sheet becomes the main one; a new main one takes that mark from the others.
        ''' </summary>
        Public Sub CBSK(skCode As String, row As Integer, juSang As Boolean, uiJeung As Boolean, baeJe As Boolean, korMyung As String, bigo As String)
            If Trim(skCode & "") = "" Then Return
            With sprSk.Sheets(0)
                Dim codeCol As Integer = .Columns("코드").Index
                If row < 0 Then
                    For r As Integer = 0 To .RowCount - 1
                        If .Cells(r, codeCol).Text = Trim(skCode) Then row = r : Exit For
                    Next
                    If row < 0 Then
                        row = .RowCount
                        .RowCount += 1
                    End If
                ElseIf row >= .RowCount Then
                    .RowCount = row + 1
                End If
                If row = 0 AndAlso .RowCount = 1 Then juSang = True
                If juSang Then
                    For r As Integer = 0 To .RowCount - 1
                        .Cells(r, .Columns("주").Index).Value = False
                    Next
                End If
                .Cells(row, codeCol).Value = Trim(skCode)
                .Cells(row, .Columns("명칭").Index).Value = korMyung
                .Cells(row, .Columns("주").Index).Value = juSang
                .Cells(row, .Columns("의증").Index).Value = uiJeung
                .Cells(row, .Columns("배제").Index).Value = baeJe
                .Cells(row, .Columns("참고").Index).Value = bigo
            End With
        End Sub

    End Class

End Namespace
