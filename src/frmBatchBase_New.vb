' Maintains batch prescription codes for one treatment category, chosen by bcGubun, which must be
' set before the form loads. Environment_Setting maps the category to a two-character kt prefix,
' fills the index combo from kt, and embeds a frmYscodes child that gets the user record and
' program name. The second tab lists stored codes in sprSeek as collapsible groups keyed by index,
' and double-clicking a detail row loads it into the edit fields. Read_YakCode is public and fills
' the same fields from a tab-separated YakCodeString that must be set first. Save, delete and
' cancel all end in Clear, which refills the combo and reloads the list.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports DevComponents.DotNetBar.Controls
Imports MySql.Data.MySqlClient
Imports pelnodexVarSetup
Imports System.ComponentModel

Imports pelnodexModels
Imports pelnodexModCommon
Imports pelnodexModComSpread
Imports pelnodexModels.Cs2002
Imports ComPublic

Public Class frmBatchBase_New
    ''' <summary>
    ''' Category letter: B, C and D select group, occupational and family therapy, and anything else
    ''' selects the batch prescription set. It is also the bc_gubun key for saved and deleted rows.
    ''' </summary>
    Public bcGubun As String = ""
    ''' <summary>
    ''' User record passed on to the embedded frmYscodes and to the kt category call in
    ''' lblGubun_Click.
    ''' </summary>
    Public mUsrR As clsVarSetup.userRecord
    Private TabClicked As Boolean
    ''' <summary>
    ''' Two-character kt_code prefix chosen from bcGubun ("61" to "64"). Index names are looked up
    ''' as this prefix plus a two-character index.
    ''' </summary>
    Dim ktGubun As String = ""
    ''' <summary>
    ''' Holds the category label used in the lblGubun prompt, but mSave overwrites it with the
    ''' looked-up index name.
    ''' </summary>
    Dim GubunName As String = ""
    Private ReadOnly Property STabIndex As Integer
        Get
            ' ListLoad fills the grid only when this is 1.
            Return sTabSeek.SelectedTabIndex
        End Get
    End Property

    Public frmYscode As frmYscodes = New frmYscodes

    Public HANBANG As Boolean = False
    Public Schedule As Date = Nothing
    Public PGNAME As String = "처방일괄코드등록"
    Public Weibgu As String = "1"
    ''' <summary>
    ''' Tab-separated record read by Read_YakCode: field 0 is the code and field 2 the name.
    ''' </summary>
    Public YakCodeString As String = ""
    Public com_jinchal As ComboBoxEx = New ComboBoxEx
    Private Sub frmBatchBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SpreadSetCursor(Me)

        Me.DesktopLocation = New Point(0, 0)
        Me.Size = New Size(947, 631)

        '병원DB필드 체크
        TableExist(myCon, "", WSREC.DBDir, "besiklist", True)
        TableExist(myCon, "", WSREC.DBDir, "besikcode", True)
        TableExist(myCon, "", WSREC.DBDir, "bs", True)
        TableExist(myCon, "", WSREC.DBDir, "bsbase", True)

        ' Environment_Setting must run before ListLoad because it sets ktGubun, and the group
        ' names in the grid depend on it.
        Environment_Setting()
        ListLoad()
    End Sub

    Private Sub BatchCodeList()
        ' Starts as a value that normal indexes don't match, so the first record opens a header
        ' row.
        Dim old_index As String = "'"
        Dim tmpBatchCodes As Object
        Dim i As Integer
        '치료구분

        With sprSeek.Sheets(0)
            If .RowCount > 0 Then
                ' Empties the grid before refilling so repeated loads do not stack rows.
                .ClearRange(0, 0, .RowCount, .ColumnCount, True)
            End If
            .RowCount = 0
        End With

        tmpBatchCodes = (BatchBaseRepository.FindBybcGubun(bcGubun))
        ' With no stored codes the grid stays empty.
        If tmpBatchCodes.count = 0 Then Exit Sub

        With sprSeek.Sheets(0)
            i = 0
            .RowCount = 0

            ' A header row is inserted whenever the index differs from the previous record's. For
            ' indexes 01, 01, 02 the rows are: 0 header 01, 1 and 2 details, 3 header 02, 4
            ' detail, so RowCount ends at 5.
            For Each It As BatchCode In tmpBatchCodes

                .RowCount += 1

                If Trim(old_index) <> Trim(It.Index) Then
                    Dim cbt As New CheckBoxCellType
                    cbt.Caption = ""
                    cbt.Picture.False = My.Resources.out_minuscol
                    cbt.Picture.True = My.Resources.out_pluscol
                    ' The header checkbox starts True while its detail rows start hidden.
                    ' sprSeek_ButtonClicked shows the rows when the cell reads False.
                    .Cells(i, .Columns("c").Index).CellType = cbt
                    .Cells(i, .Columns("c").Index).Value = True

                    ' Merges three columns from column 1 so the group name fits in one cell.
                    .AddSpanCell(i, 1, 1, 3)
                    .Cells(i, .Columns("코드").Index).HorizontalAlignment = CellHorizontalAlignment.General

                    .Cells(i, .Columns("코드").Index).Value = GubunNameSeek(ktGubun, It.Index)
                    .Cells(i, .Columns("구분").Index).Value = It.Index
                    ' 구분1 = 1 marks a header row, and sprSeek_CellDoubleClick ignores such rows.
                    .Cells(i, .Columns("구분1").Index).Value = 1

                    i += 1
                    .RowCount += 1
                    old_index = Trim(It.Index)
                End If

                ' Detail rows start collapsed.
                .Rows(i).Visible = False

                .Cells(i, .Columns("코드").Index).Value = It.Yscode
                .Cells(i, .Columns("명칭").Index).Value = It.Myung
                .Cells(i, .Columns("약수가명칭").Index).Value = It.Ysmyung
                .Cells(i, .Columns("구분").Index).Value = It.Index
                .Cells(i, .Columns("구분1").Index).Value = 0
                i += 1
            Next
        End With

    End Sub

    Sub mCancel()

    End Sub


    ''' <summary>
    ''' Index takes the first two characters of the combo text, matching the "code name" items built
    ''' by ComboSet. The Etc fields are always blank.
    ''' </summary>
    Private Function SetBcData() As BatchCode
        Return New BatchCode With {
            .Yscode = txtCode.Text,
                            .Ysmyung = txtYakMyung.Text,
                            .Myung = txtMyung.Text,
                            .Index = Mid(cmbIndex.Text, 1, 2),
                            .Gubun = bcGubun,
                            .Etc1 = "",
                            .Etc2 = "",
                            .Etc3 = ""
        }
    End Function

    Sub mSave()
        Dim bc As BatchCode


        bc = SetBcData()

        If String.IsNullOrEmpty(bc.Yscode) Then
            MsgBox("코드를 입력하세요.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
            Exit Sub
        End If

        If String.IsNullOrEmpty(bc.Myung) Then
            MsgBox("명칭을 입력하세요.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
            Exit Sub
        End If

        If String.IsNullOrEmpty(bc.Ysmyung) Then
            MsgBox("코드를 입력하세요.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
            Exit Sub
        End If

        ' An empty index is rejected. So is an index whose prefix plus index has no kt row,
        ' because the lookup then returns 미등록.
        GubunName = GubunNameSeek(ktGubun, bc.Index)
        If String.IsNullOrEmpty(bc.Index) OrElse Trim(GubunName) = "미등록" Then
            MsgBox("구분선택이 잘 못 되었습니다.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
            Exit Sub
        End If

        ' 등록이면
        If BatchBaseRepository.Save(bc) Then
            MsgBox("저장되었습니다.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
        End If
        ' Clear runs whether or not Save reports success, so the fields are reset either way.
        Clear()
    End Sub

    ''' <summary>
    ''' Looks up kt_myung for the kt_code formed by joining the two arguments, e.g. "62" and "03"
    ''' give "6203". Returns 미등록 when no row matches.
    ''' </summary>
    Private Function GubunNameSeek(kGubun As String, tGubun As String) As String
        Dim sRtn As String
        Dim SqlString As String

        Dim DT As DataTable = New DataTable

        SqlString = ""
        SqlString += vbLf & "SELECT kt_myung FROM kt "
        SqlString += vbLf & "WHERE kt_code = '" & MySqlHelper.EscapeString(kGubun & tGubun) & "' "

        DT = My_SELECT(myCon, SqlString, WSREC.DBDir)

        If DT.Rows.Count = 0 Then
            sRtn = "미등록"
        Else
            sRtn = Trim(DT.Rows(0)("kt_myung") & "")
        End If
        DT = Nothing

        Return sRtn

    End Function

    Sub mDelete()
        Dim Yscode As String = ""
        Dim Index As String = ""

        Yscode = Trim(txtCode.Text)
        If Trim(Yscode) = "" Then
            MsgBox("코드를 입력하세요.!!", MsgBoxStyle.Information, "예 제 상 사 (주)")
            Exit Sub
        End If
        Dim ysMyung = Trim(txtMyung.Text)
        Index = Mid(cmbIndex.Text, 1, 2)

        ' DefaultButton2 makes No the default. Only a Yes answer goes on to delete.
        Dim rtn As MsgBoxResult = MsgBox(ysMyung & "(" & Yscode & ")를 삭제하시겠습니까?",
                MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2,
                "예 제 상 사 (주)")

        If rtn <> MsgBoxResult.No Then
            Dim sqlString As String = ""

            ' Deletes only the row matching category, index and code, so the same code under
            ' another index stays.
            sqlString += vbLf & "DELETE FROM batchcode "
            sqlString += vbLf & "WHERE bc_gubun = '" & MySqlHelper.EscapeString(bcGubun & "") & "' "
            sqlString += vbLf & "  AND bc_index = '" & MySqlHelper.EscapeString(Index) & "' "
            sqlString += vbLf & "  AND bc_yscode = '" & MySqlHelper.EscapeString(Yscode) & "' "

            My_EXECUTE(myCon, sqlString, WSREC.DBDir)

            Clear()
        End If
    End Sub

    Public Sub Environment_Setting()
        Call MCombox_Saup(com_saup, lab_saup, False)
        Dim title As String = ""
        '   1,집단정신치료, 2.작업 3.가족 4. 일괄처방 구분
        Select Case UCase(bcGubun)
            Case "B"
                title = "집단정신치료 코드등록"
                ktGubun = "62"
                GubunName = "집단정신치료구분"
            Case "C"
                title = "작업치료 코드등록"
                ktGubun = "63"
                GubunName = "작업치료구분"
            Case "D"
                title = "가족치료 코드등록"
                GubunName = "가족치료구분"
                ktGubun = "64"
            Case Else
                title = "처방일괄 코드등록"
                GubunName = "일괄처방구분"
                ktGubun = "61"
        End Select
        Me.Text = title

        Schedule = Now()

        ComboSet()

        ' Hosts frmYscodes inside stabPnl as a borderless child that fills the panel. It receives
        ' this form and bcGubun before Show.
        frmYscode.TopLevel = False
        frmYscode.FormBorderStyle = FormBorderStyle.None
        frmYscode.Dock = DockStyle.Fill
        frmYscode.Public_Main = Me
        frmYscode.bcGubun = bcGubun
        frmYscode.Show()

        stabPnl.Controls.Add(frmYscode)

        With frmYscode
            .mUsrR = mUsrR
            .Weibgu = "1"
            .Jinchal = ""
            .Ymd = Format(Date.Now, "yyyyMMdd")
            .PGName = PGNAME
            ' Saup is the first two characters of the business combo text.
            .Saup = Microsoft.VisualBasic.Left(com_saup.Text, 2)
        End With
        frmYscode.Tab_Click()
    End Sub

    Private Sub ListLoad()
        ' Tab 0 is not reloaded here. Only tab 1 rebuilds the grid.
        Select Case STabIndex
            Case 0 ' 약수가
            Case 1
                Call BatchCodeList()    '일괄묶음
        End Select
    End Sub

    Private Sub btn_mExit_Click(sender As Object, e As EventArgs) Handles btn_mExit.Click
        Me.Close()
    End Sub

    Private Sub btn_mSave_Click(sender As Object, e As EventArgs) Handles btn_mSave.Click

        Call mSave()
    End Sub

    Private Sub btn_mDelete_Click(sender As Object, e As EventArgs) Handles btn_mDelete.Click
        Call mDelete()
    End Sub

    Private Sub btn_mSearch_Click(sender As Object, e As EventArgs) Handles btn_mSearch.Click
        Call ListLoad()
    End Sub

    Private Sub sTabSeek_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.SuperTabStripSelectedTabChangedEventArgs) Handles sTabSeek.SelectedTabChanged
        Dim Schedule As String = Format(Now(), "yyyyMMdd")

        ListLoad()

    End Sub

    Private Sub sprSeek_ButtonClicked(sender As Object, e As EditorNotifyEventArgs) Handles sprSeek.ButtonClicked

        With sprSeek.Sheets(0)
            If e.Column = .Columns("c").Index Then

                ' Detail rows are shown when the header cell reads False and hidden when it reads
                ' True.
                Dim bCheck As Boolean = (.Cells(e.Row, .Columns("c").Index).Value = False)
                Dim sGubun As String = Trim(.Cells(e.Row, .Columns("구분").Index).Value)

                GubunChecked(bCheck, sGubun, e.Row)

            End If
        End With

    End Sub
    Private Sub GubunChecked(inChecked As Boolean, inGubun As String, inRow As Long)
        Dim sGubun As String
        Dim fGubun As String

        With sprSeek.Sheets(0)
            ' Walks down from the header and stops at the first row with a different 구분, which is
            ' the next group's header, so only this group's rows change.
            For i As Integer = inRow + 1 To .RowCount - 1
                sGubun = Trim(.Cells(i, .Columns("구분").Index).Value)
                fGubun = Trim(.Cells(i, .Columns("구분1").Index).Value)

                If Trim(inGubun) <> Trim(sGubun) Then Exit For

                .Rows(i).Visible = inChecked
            Next

        End With
    End Sub

    Private Sub sprSeek_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprSeek.CellDoubleClick
        With sprSeek.Sheets(0)
            Dim ysCode As String = Trim(.Cells(e.Row, .Columns("코드").Index).Value)
            Dim ysMiYung As String = Trim(.Cells(e.Row, .Columns("약수가명칭").Index).Value)
            Dim ysgubun As String = Trim(.Cells(e.Row, .Columns("구분").Index).Value)
            Dim subgubun As String = Trim(.Cells(e.Row, .Columns("구분1").Index).Value)
            ' Header rows and blank codes are ignored.
            If Trim(ysCode) = "" OrElse Trim(subgubun) = "1" Then
                Exit Sub
            End If

            ysDisplay(ysCode, ysMiYung, ysgubun)
        End With
    End Sub

    Private Sub ysDisplay(ysCode As String, Optional ysMyung As String = "", Optional comboGubun As String = "")
        Dim aaa As BatchCode
        Dim rtn As List(Of BatchCode)
        Dim indexText As String
        Dim myung As String
        ' With no match, the passed name fills both name boxes and the index is left empty.
        ' Otherwise the first match supplies the index and both names.
        rtn = BatchBaseRepository.FindList(ysCode, bcGubun, ysMyung, comboGubun)
        If rtn.Count = 0 Then
            myung = ysMyung
            indexText = ""
        Else
            aaa = rtn.FirstOrDefault

            indexText = Trim(aaa.Index)
            ysMyung = Trim(aaa.Ysmyung)
            myung = Trim(aaa.Myung)


            cmbIndex.FindString(indexText)

        End If

        ' Rebuilds the combo text in ComboSet's "index name" form so SetBcData can read the index
        ' back from it.
        cmbIndex.Text = indexText & " " & GubunNameSeek(ktGubun, indexText)

        txtCode.Text = ysCode
        txtMyung.Text = myung
        txtYakMyung.Text = ysMyung

    End Sub

    Private Sub btn_mCancel_Click(sender As Object, e As EventArgs) Handles btn_mCancel.Click
        Clear()
    End Sub

    Private Sub Clear()
        cmbIndex.Text = ""

        txtCode.Text = ""
        txtMyung.Text = ""
        txtYakMyung.Text = ""

        ' Refills the combo and reloads the grid so saves and deletions show at once.
        ComboSet()
        ListLoad()
    End Sub

    Private Sub ComboSet()
        Dim FirstIndex As String
        Dim lastIndex As String
        Dim SqlString As String
        Dim DT As DataTable

        ' The range runs from prefix+"00" (exclusive) to prefix+"ZZ". For prefix "62" this takes
        ' kt_code values such as "6201" up to "62ZZ" and leaves out "6200" itself.
        FirstIndex = ktGubun & "00"
        lastIndex = ktGubun & "ZZ"

        Me.cmbIndex.Items.Clear()

        ' MID(kt_code, 3, 2) keeps the two-character index that follows the prefix.
        SqlString = " SELECT MID(kt_code, 3, 2) AS code, kt_myung FROM kt "
        SqlString += " WHERE kt_code > '" & FirstIndex & "' "
        SqlString += " AND kt_code <= '" & lastIndex & "' "
        SqlString += " ORDER BY kt_code ASC "

        DT = My_SELECT(myCon, SqlString, "")

        If DT.Rows.Count > 0 Then
            For Each Rw As DataRow In DT.Rows
                Me.cmbIndex.Items.Add(
                    Trim(Rw("Code") & "") & " " & Trim(Rw("kt_myung") & "")
                    )
            Next
        End If

        DT = Nothing
    End Sub

    Public Sub Read_YakCode()
        Dim tmpArray As String()
        Dim YakCode As String
        Dim YakMyung As String
        ' Field 1 is skipped. With fewer than three fields the name is blank.
        tmpArray = YakCodeString.Split(vbTab)

        YakCode = tmpArray(0)
        YakMyung = If(UBound(tmpArray) >= 2, tmpArray(2), "")

        ysDisplay(YakCode, ysMyung:=YakMyung)

    End Sub
    Private Sub lblGubun_Click(sender As Object, e As EventArgs) Handles lblGubun.Click
        Dim rtn As DialogResult
        rtn = Msg(GubunName & "을 등록하시겠습니까?", MessageBoxButtons.YesNo, 2, "")
        If rtn = DialogResult.No Then Exit Sub
        ' H is passed when GetHanbangBySaup returns True for the business code, otherwise Y.
        Dim hanbangGubun As String = If(GetHanbangBySaup(Microsoft.VisualBasic.Left(com_saup.Text, 2)), "H", "Y")

        Ref.PelnodexKicho.Kt(mUsrR, ktGubun, hanbangGubun, True)

    End Sub


End Class
