' Maintains rows of the batchcode table for one of four groups chosen by bcGubun. A caller must
' set bcGubun before the form loads, because Load calls Environment_Setting, which maps it to a
' two-digit kt prefix (ktGubun) and fills the index combo from that group. YScode fills the item
' grid from the yj table, optionally filtered by a name fragment taken from the clicked tab's
' caption. mSave and mDelete build SQL from the text boxes and the first two characters of the
' index combo, escaping each value through SqlText. mSave first checks that index against kt
' through GubunNameSeek.
Imports pelnodexModCommon

Public Class frmBatchBase
    ''' <summary>
    ''' Read case-insensitively by Environment_Setting, where "B", "C" and "D" pick a group and any
    ''' other value, including empty, falls to group 61. It is also written as bc_gubun on save and
    ''' delete.
    ''' </summary>
    Public bcGubun As String = ""
    Public mUsrR As pelnodexVarSetup.clsVarSetup.userRecord
    Dim TabClicked As Boolean
    ''' <summary>
    ''' Two-digit kt_code prefix set by Environment_Setting; GubunNameSeek appends the index code to
    ''' it, so "61" plus "03" looks up kt_code "6103".
    ''' </summary>
    Dim ktGubun As String = ""
    Dim GubunName As String = ""
    Private Sub frmBatchBase_Load(sender As Object, e As EventArgs) Handles Me.Load
        '폼정보
        Me.DesktopLocation = New Point(0, 0)
        Me.Size = New Size(947, 631)

        Call TableExist(myCon, "", WSREC.DBDir, "besiklist", True)
        Call TableExist(myCon, "", WSREC.DBDir, "besikcode", True)

        Call TableExist(myCon, "", WSREC.DBDir, "bs", True)
        Call TableExist(myCon, "", WSREC.DBDir, "bsbase", True)

        ' Environment_Setting runs here so that ktGubun is set before any save looks it up.
        Environment_Setting()
        YScode()
    End Sub

    Public Sub mNew()

    End Sub

    Public Sub mSearch()

    End Sub

    ''' <summary>
    ''' Doubles backslashes first, then single quotes, so a value can sit inside a quoted SQL
    ''' literal: O'N\x becomes O''N\\x. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        If Value Is Nothing Then Return ""
        Return Value.Replace("\", "\\").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Lists items with ys_yakgu '3' whose stop date is empty or later than today. Both are
    ''' compared as eight-digit yyyyMMdd text, so string order matches date order.
    ''' </summary>
    Public Sub YScode(Optional ByVal Value As String = "")

        Dim RtnDt As New DataTable
        Dim SqlStr As String = ""

        SqlStr = ""
        SqlStr &= vbLf & "SELECT ys_code, jk_ycode, jk_kormyung"
        SqlStr &= vbLf & "FROM yj"
        SqlStr &= vbLf & "WHERE (ys_jungji = '' OR ys_jungji > '" & Format(Date.Now, "yyyyMMdd") & "')"
        SqlStr &= vbLf & "AND ys_yakgu = '3'"
        If chk_wechk.Checked = True Then
            SqlStr &= vbLf & "AND ys_wechk = '1'"
        End If

        ' An empty Value adds no name filter; otherwise the name must contain Value anywhere,
        ' through the surrounding % wildcards.
        If Value <> "" Then
            SqlStr &= vbLf & "AND jk_kormyung like '%" & SqlText(Value) & "%'"
        End If

        SqlStr &= vbLf & "order by ys_code"

        RtnDt = My_SELECT(myCon, SqlStr, WSREC.DBDir)
        ' The grid is resized to the result count, so an empty result leaves it with zero rows
        ' rather than stale ones.
        If RtnDt.Rows.Count > 0 Then
            spr_yscode.Sheets(0).RowCount = RtnDt.Rows.Count
            For i = 0 To RtnDt.Rows.Count - 1
                spr_yscode.Sheets(0).Cells(i, 0).Value = RtnDt.Rows(i)("ys_code")
                spr_yscode.Sheets(0).Cells(i, 1).Value = RtnDt.Rows(i)("jk_ycode")
                spr_yscode.Sheets(0).Cells(i, 2).Value = RtnDt.Rows(i)("jk_kormyung")
            Next
        Else
            spr_yscode.Sheets(0).RowCount = 0
        End If

    End Sub

    Public Sub mCancel()

    End Sub

    ''' <summary>
    ''' Each check stops at the first failure with a message and writes nothing. REPLACE INTO
    ''' inserts the row, or replaces an existing row with the same unique key.
    ''' </summary>
    Public Sub mSave()
        Dim Code As String = ""
        Dim Myung As String = ""
        Dim YakCode As String = ""
        Dim IndexCode As String = ""
        Dim IndexMyung As String = ""


        Code = Trim(txt_Code.Text)
        If Trim(Code) = "" Then
            MsgBox("코드를 입력하세요.!!", vbInformation, "예 제 상 사 (주)")
            Exit Sub
        End If

        Myung = Trim(txt_Myung.Text)
        If Trim(Myung) = "" Then
            MsgBox("명칭을 입력하세요.!!", vbInformation, "예 제 상 사 (주)")
            Exit Sub
        End If

        YakCode = Trim(txt_YakMyung.Text)
        If Trim(YakCode) = "" Then
            MsgBox("코드를 입력하세요.!!", vbInformation, "예 제 상 사 (주)")
            Exit Sub
        End If

        ' Takes the code part of an item such as "03 name", giving "03"; an empty combo gives ""
        ' and fails the check below.
        IndexCode = Mid(com_Index.Text, 1, 2)
        IndexMyung = GubunNameSeek(ktGubun, IndexCode)
        ' GubunNameSeek returns the not-registered marker when kt has no such code, so this
        ' rejects indexes missing from the current group.
        If Trim(IndexCode) = "" Or Trim(IndexMyung) = "미등록" Then
            MsgBox("구분선택이 잘 못 되었습니다.!!", vbInformation, "예 제 상 사 (주)")
            Exit Sub
        End If
        Dim SqlStr As String = ""
        SqlStr = ""
        SqlStr &= vbLf & "REPLACE INTO batchcode "
        SqlStr &= vbLf & " ( bc_gubun, bc_index, bc_yscode, bc_ysmyung, bc_myung, bc_etc1, bc_etc2, bc_etc3 ) "
        SqlStr &= vbLf & "VALUES ( "
        SqlStr &= vbLf & " '" & SqlText(bcGubun) & "', '" & SqlText(IndexCode) & "', '" & SqlText(Code) & "', '" & SqlText(YakCode) & "', '" & SqlText(Myung) & "', '', '', '' ) "

        My_EXECUTE(myCon, SqlStr, WSREC.DBDir)


    End Sub

    ''' <summary>
    ''' Returns the trimmed kt_myung of the first matching row. Appending "" turns a DBNull name
    ''' into an empty string; no match returns the not-registered marker.
    ''' </summary>
    Private Function GubunNameSeek(ByVal kGubun As String, tGubun As String) As String
        Dim RtnDt As New DataTable
        Dim SqlStr = ""
        SqlStr &= vbLf & "SELECT kt_myung FROM kt "
        SqlStr &= vbLf & "WHERE kt_code = '" & SqlText(kGubun & tGubun) & "' "

        RtnDt = My_SELECT(myCon, SqlStr, WSREC.DBDir)
        If RtnDt.Rows.Count = 0 Then
            GubunNameSeek = "미등록"
        Else
            GubunNameSeek = Trim(RtnDt.Rows(0).Item("kt_myung") & "")
        End If
        RtnDt = Nothing
    End Function

    ''' <summary>
    ''' Deletes the batchcode row keyed by bcGubun, the index code and the code text box, after a
    ''' Yes/No confirmation.
    ''' </summary>
    Public Sub mDelete()
        Dim Code As String = ""
        Dim Myung As String = ""

        Code = Trim(txt_Code.Text)
        If Trim(Code) = "" Then
            MsgBox("코드를 입력하세요.!!", vbInformation, "예 제 상 사 (주)")
            Exit Sub
        End If

        Dim yakcode As String = Trim(txt_Myung.Text)
        Dim Index As String = Mid(com_Index.Text, 1, 2)


        ' vbDefaultButton2 makes No the default button, so pressing Enter cancels the delete.
        If MsgBox(yakcode & "(" & Code & ")를 삭제하시겠습니까?", vbYesNo + vbDefaultButton2, "예 제 상 사 (주)") = MsgBoxResult.No Then Exit Sub
        Dim SqlStr As String = ""
        SqlStr = ""
        SqlStr &= vbLf & "DELETE FROM batchcode "
        SqlStr &= vbLf & "WHERE bc_gubun = '" & SqlText(bcGubun) & "' "
        SqlStr &= vbLf & "  AND bc_index = '" & SqlText(Index) & "' "
        SqlStr &= vbLf & "  AND bc_yscode = '" & SqlText(Code) & "' "


        My_EXECUTE(myCon, SqlStr, WSREC.DBDir)

    End Sub

    Public Sub mPrint()

    End Sub

    Public Sub Environment_Setting()
        Call MCombox_Saup(com_saup, lab_saup, False)

        Dim dt As New DataTable
        Dim SqlStr As String
        Dim Caption As String = ""

        ' UCase lets lowercase group letters select the same branch.
        Select Case UCase(bcGubun)
            Case "B"
                Caption = "집단정신치료 코드등록"
                ktGubun = "62"
                GubunName = "집단정신치료구분"
            Case "C"
                Caption = "작업치료 코드등록"
                ktGubun = "63"
                GubunName = "작업치료구분"
            Case "D"
                Caption = "가족치료 코드등록"
                GubunName = "가족치료구분"
                ktGubun = "64"
            Case Else
                Caption = "처방일괄 코드등록"
                GubunName = "일괄처방구분"
                ktGubun = "61"
        End Select
        Me.Text = Caption

        '구분 
        com_gubun.Items.Clear()
        com_gubun.Items.Add("전체")
        com_gubun.Items.Add("진료")
        com_gubun.SelectedIndex = 0

        '코드
        com_Hcode.Items.Clear()
        com_Hcode.Items.Add("전체")

        SqlStr = ""
        ' Top-level kt entries have a prefix from 01 to 15 and "00" in positions 3–4. Kt_code
        ' "0500" appears as "05 name".
        SqlStr &= vbLf & "SELECT LEFT(kt_code, 2) AS hcode, kt_myung FROM kt"
        SqlStr &= vbLf & "WHERE LEFT(kt_code, 2) >= '01'"
        SqlStr &= vbLf & "AND LEFT(kt_code, 2) <= '15'"
        SqlStr &= vbLf & "AND MID(kt_code, 3, 2) = '00'"
        SqlStr &= vbLf & "ORDER BY kt_code ASC "

        dt = My_SELECT(myCon, SqlStr, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                com_Hcode.Items.Add(dt.Rows(i)("hcode") & " " & dt.Rows(i)("kt_myung"))
            Next
        End If
        dt = Nothing

        com_Hcode.SelectedIndex = 0

        '인덱스
        com_Index.Items.Clear()
        ' Equal lower and upper bounds restrict rows to prefix ktGubun, and excluding "00" drops
        ' the group header row.
        SqlStr = "
SELECT kt_code , kt_myung FROM cs2002.kt
WHERE LEFT(kt_code, 2) >= '" & SqlText(ktGubun) & "'
AND LEFT(kt_code, 2) <= '" & SqlText(ktGubun) & "'
AND MID(kt_code, 3, 2) <> '00'
ORDER BY kt_code ASC "
        dt = My_SELECT(myCon, SqlStr, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Strips the two-digit prefix, "6103" becoming "03". This is the same two
                ' characters mSave and mDelete read back from the combo.
                Dim MyCode As String = Mid(dt.Rows(i)("kt_code"), 3)
                com_Index.Items.Add(MyCode & " " & dt.Rows(i)("kt_myung"))
            Next
        End If
        dt = Nothing

        ' At least one row must come back from the ktGubun group, because index 0 is out of range on an
        ' empty list.
        com_Index.SelectedIndex = 0

        '건강보험
        com_Gasan.Items.Clear()
        com_Gasan.Items.Add("전체")
        com_Gasan.Items.Add("1 보험100%")
        com_Gasan.Items.Add("3 비급여")
        com_Gasan.Items.Add("4 100/100")
        com_Gasan.Items.Add("5 삭제")
        com_Gasan.Items.Add("6 공상제외")

        com_Gasan.SelectedIndex = 0

    End Sub

    Private Sub SuperTabStrip1_ItemClick(sender As Object, e As EventArgs) Handles SuperTabStrip1.ItemClick
        Dim SearchValue As String = ""
        ' The tab caption is passed as the name fragment for YScode's substring filter.
        SearchValue = SuperTabStrip1.SelectedTab.Text

        YScode(SearchValue)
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

    Private Sub LabelX3_DoubleClick(sender As Object, e As EventArgs) Handles LabelX3.DoubleClick
        ' The first two characters of the site combo decide "H" or "Y" through GetHanbangBySaup.
        ' Group "61" is passed whatever ktGubun holds.
        Dim bangKubun As String = If(GetHanbangBySaup(Microsoft.VisualBasic.Left(com_saup.Text, 2)), "H", "Y")
        Ref.PelnodexKicho.Kt(mUsrR, "61", bangKubun, True)
    End Sub
End Class
