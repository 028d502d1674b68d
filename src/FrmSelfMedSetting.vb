' Registers a self-defined medication item by writing matching rows into the jk, ys and yj tables
' over the shared connection myCon, then hands the new code back through rtysCode. Make_ysCode
' proposes the next free code of the form YY plus six digits. The Add handler reads the input
' controls, escapes text with MySqlHelper.EscapeString and runs three REPLACE INTO statements in a
' fixed order before closing. Toyeo and mUsrR are read at Add time, so they need to be set before
' then.
Imports ComPublic.clsRawQuery
Imports pelnodexModCommon.modCommon
Imports pelnodexVarSetup.clsVarSetup
Imports MySql.Data.MySqlClient

Public Class frmSelfMedSetting
    Inherits DevComponents.DotNetBar.OfficeForm

    Friend mUsrR As userRecord
    ''' <summary>
    ''' Stays empty unless Add completes, so an empty value after closing means nothing was saved.
    ''' </summary>
    Friend rtysCode As String = ""
    ''' <summary>
    ''' When equal to "주사", the saved rows get grouping "04" instead of "03".
    ''' </summary>
    Friend Toyeo As String = ""
    Public Sub New()

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()
        ' Each item starts with a digit that btnAdd_Click takes as the yakgubun value.
        cmbYakgubun.Items.AddRange({"0 일반", "1 향정", "2 마약", "3 향결핵약제"})
        cmbYakgubun.SelectedIndex = 0

    End Sub
    ''' <summary>
    ''' Takes the highest YY code of length eight in ys and increments its numeric tail, for example
    ''' YY000041 gives Val("000041")+1 = 42 and so "YY000042"; with no matching rows it returns
    ''' YY000001. Descending string order finds the highest because the codes are fixed-length and
    ''' zero-padded.
    ''' </summary>
    Friend Function Make_ysCode() As String
        Dim sQuery As String
        Dim dt As DataTable
        Dim retStr As String = "YY000001"

        sQuery = " SELECT ys_code FROM ys "
        sQuery += " WHERE ys_code LIKE 'YY%'"
        sQuery += " AND LENGTH(ys_code) = 8"
        sQuery += " AND CONVERT(SUBSTRING(ys_code, 3) , INTEGER) "
        sQuery += " ORDER BY ys_code DESC "
        dt = My_SELECT(myCon, sQuery, WSREC.DBDir)
        If dt.Rows.Count > 0 Then
            retStr = Trim(dt.Rows(0)("ys_code") & "")
            Dim ind As Integer = Val(Mid(retStr, 3)) + 1
            retStr = "YY" & Format(ind, "000000")
        End If
        Return retStr
    End Function
    ''' <summary>
    ''' Opens a search dialog loaded by reflection; a non-empty result is comma-separated and its
    ''' second field becomes the usage text.
    ''' </summary>
    Private Sub btnYongbupSearch_Click(sender As Object, e As EventArgs) Handles btnYongbupSearch.Click
        Dim T = DllReflection("pelnodexSeek.dll", "clsSeek")
        Dim Code As String = ""
        Call T.BrSearch(WSREC, myCon, "Y", Code, "04", Cursor.Position)
        If Trim(Code) <> "" Then
            txtYongbup.Text = Trim(Code).Split(",")(1)
        End If
        txtYongbup.Focus()

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        Dim Query As String
        Dim Ycode As String = MySqlHelper.EscapeString(Trim(txtycode.Text))
        Dim mMyung As String = MySqlHelper.EscapeString(Trim(txtMyung.Text))
        Dim ysCode As String = MySqlHelper.EscapeString(Trim(txtysCode.Text))
        Dim userId As String = MySqlHelper.EscapeString(mUsrR.ID & "")
        Dim ilto As Double = Math.Round(diIlto.Value, 4)
        ' Zero or negative inputs fall back to 1 here and in the next checks; chongto comes from
        ' iiHaesu and goes to ys_haesu, chodoilsu comes from iiChongto and goes to ys_day.
        If ilto <= 0 Then ilto = 1
        Dim chongto As Integer = iiHaesu.Value
        If chongto <= 0 Then chongto = 1
        Dim chodoilsu As Integer = iiChongto.Value
        If chodoilsu <= 0 Then chodoilsu = 1
        Dim yongbup As String = MySqlHelper.EscapeString(Trim(txtYongbup.Text))
        ' Only the leading digit is used, for example "2 마약" gives "2".
        Dim yakgubun As String = Val(Strings.Left(cmbYakgubun.Text, 1))
        Dim mYmd As String = Format(dtiYmd.Value, "yyyyMMdd")
        Dim cGubun As String = IIf(Toyeo = "주사", "04", "03")
        ' Code "91" is used only for an injection with the insulin box checked, otherwise "90"; ys
        ' stores it joined to cGubun, such as "0491".
        Dim insulin As String = IIf(cGubun = "04" AndAlso chkInsulin.Checked = True, "91", "90")

        ' REPLACE INTO deletes any row with the same key and inserts anew, so saving an existing
        ' ysCode overwrites it; the name fills both the Korean and English columns.
        Query = " REPLACE INTO jk("
        Query += " jk_code, jk_ymd, jk_ycode, jk_kormyung, jk_engmyung, jk_tejang, "
        Query += " jk_bogu, jk_bogasan, jk_jbgu, jk_jbgasan, jk_sjgu, jk_sjgasan, "
        Query += " jk_gHcheck, jk_smcheck, jk_naicheck, jk_xraycheck, jk_macheck, jk_ycodecheck, "
        Query += " jk_bodanga, jk_bokdanga, jk_bosdanga, jk_jbdanga, jk_jbkdanga, jk_jbsdanga, "
        Query += " jk_ildanga, jk_noincheck, jk_extend, jk_daeche, jk_username, jk_addPct, "
        Query += " jk_minusPct, jk_dur, jk_age, jk_agedanwi, jk_etc1, jk_etc2, "
        Query += " jk_etc3, jk_multiple, jk_etc4, jk_etc5, jk_etc6, jk_etc7, "
        Query += " jk_etc8, jk_etc9, jk_etc10 "
        Query += " ) VALUES ( "
        Query += " '" & ysCode & "', '" & mYmd & "', '" & Ycode & "', '" & mMyung & "', '" & mMyung & "', '', "
        Query += " '8', '1', '3', '1', '3', '1', "
        Query += " '', '', '', '', '', '', "
        Query += " '', '', '', '', '', '', "
        Query += " '', '', '', '', '" & userId & "', '', "
        Query += " '', '', '', '', '0', '', "
        Query += " '', '0', '', '', '', '', "
        Query += " '', '', '' "
        Query += " )"
        My_EXECUTE(myCon, Query, WSREC.DBDir)

        Query = " REPLACE INTO ys("
        Query += " ys_code, ys_hmcode, ys_yakgu, ys_sutakgu, ys_yoyangno, ys_bunryu, "
        Query += " ys_danwi, ys_dcode, ys_haesu, ys_ilto, ys_day, ys_bucode, "
        Query += " ys_skcode, ys_jungji, ys_yewe, ys_gmcode, ys_amp, ys_daycheck, "
        Query += " ys_haesucheck, ys_yongbup, ys_jobang, ys_chamgo, ys_sungbun, ys_username, "
        Query += " ys_minwg, ys_maxwg, ys_addwg, ys_minilto, ys_addilto, ys_wechk, "
        Query += " ys_etc1, ys_etc2, ys_etc3, ys_jinchal, ys_maxilto, ys_etc4, "
        Query += " ys_etc5, ys_etc6, ys_acctdept, ys_acctmyung, ys_etc7, ys_etc8, "
        Query += " ys_etc9, ys_etc10, ys_productcode, ys_special, ys_notbatch, ys_etc11, "
        Query += " ys_etc12, ys_etc13, ys_etc14, ys_etc15 "
        Query += " ) VALUES ( "
        Query += " '" & ysCode & "' , '" & cGubun & insulin & "', '3', '', '', '', "
        Query += " '', '', '" & chongto & "', '" & ilto & "', '" & chodoilsu & "', '', "
        Query += " '', '', '', '', '0', '', "
        Query += " '', '" & yongbup & "', '', '', '', '" & userId & "', "
        Query += " '', '', '', '', '','', "
        Query += " '', '" & yakgubun & "', '0000000000', '', 0, '', "
        Query += " '', '', '', '', '', '', "
        Query += " '', '', '', '0', '0', '', "
        Query += " '', '', '', '' "
        Query += " ) "


        My_EXECUTE(myCon, Query, WSREC.DBDir)

        ' Repeats key fields from jk and ys, keeping cGubun and the insulin code in separate
        ' columns.
        Query = " REPLACE INTO yj( "
        Query += " ys_code, jk_ycode, jk_kormyung, ys_hcode, ys_mcode, jk_bodanga, "
        Query += " jk_tejang, ys_yewe, jk_bogu, jk_bogasan, jk_ymd, ys_jungji, "
        Query += " ys_bunryu, ys_yakgu, ys_wechk, ys_etc1, ys_etc2, ys_jinchal, "
        Query += " ys_etc3, ys_etc4 "
        Query += " ) VALUES ( "
        Query += " '" & ysCode & "', '" & Ycode & "', '" & mMyung & "', '" & cGubun & "', '" & insulin & "', '', "
        Query += " '', '', '3', '1', '" & mYmd & "','', "
        Query += " '', '3', '', '" & yakgubun & "', '','', "
        Query += " '0000000000', '' "
        Query += " ) "

        My_EXECUTE(myCon, Query, WSREC.DBDir)

        ' Set only after all three statements have run, using the unescaped trimmed text.
        rtysCode = Trim(txtysCode.Text)
        Me.Close()
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub frmSelfMedSetting_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
End Class
