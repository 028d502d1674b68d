' The maker's helpers for a patient and a visit (resident number, stay, doctor, visit numbers, order text), written from how calbeLor calls them.
Namespace pelnodexModCommon

    ''' <summary>Modal choices.</summary>
    Public Class myDialog
        ''' <summary>Lists the items (key, text shown) and gives the key the user picks; "" when the dialog is closed without a pick.</summary>
        Public Shared Function ShowList(items As Dictionary(Of String, String), prompt As String) As String
            Using frm As New Form With {.Text = prompt, .StartPosition = FormStartPosition.CenterParent, .Size = New Size(420, 320),
                                        .MinimizeBox = False, .MaximizeBox = False, .ShowInTaskbar = False}
                Dim lbl As New Label With {.Text = prompt, .Dock = DockStyle.Top, .Height = 24}
                Dim list As New ListBox With {.Dock = DockStyle.Fill, .DisplayMember = "Value", .ValueMember = "Key"}
                For Each kv In items
                    list.Items.Add(kv)
                Next
                If list.Items.Count > 0 Then list.SelectedIndex = 0
                Dim ok As New Button With {.Text = "선택", .Dock = DockStyle.Bottom, .DialogResult = DialogResult.OK}
                AddHandler list.DoubleClick, Sub() frm.DialogResult = DialogResult.OK
                frm.Controls.Add(list)
                frm.Controls.Add(lbl)
                frm.Controls.Add(ok)
                frm.AcceptButton = ok
                If frm.ShowDialog() <> DialogResult.OK OrElse list.SelectedItem Is Nothing Then Return ""
                Return CType(list.SelectedItem, KeyValuePair(Of String, String)).Key
            End Using
        End Function
    End Class

    Partial Public Module modCommon

        ''' <summary>The digits of a resident number (no dash).</summary>
        Private Function JuminDigits(jumin As String) As String
            Return New String((jumin & "").Where(Function(c) Char.IsDigit(c)).ToArray())
        End Function

        ''' <summary>The birthday (yyyyMMdd) in a resident number: YYMMDD and the century from the 7th digit (1,2,5,6 1900s; 3,4,7,8 2000s; 9,0 1800s); "" when it has fewer than 7 digits.</summary>
        Public Function birthDaySeek(jumin As String) As String
            Dim s As String = JuminDigits(jumin)
            If s.Length < 7 Then Return ""
            Dim century As String
            Select Case s(6)
                Case "1"c, "2"c, "5"c, "6"c : century = "19"
                Case "3"c, "4"c, "7"c, "8"c : century = "20"
                Case Else : century = "18"
            End Select
            Return century & Left(s, 6)
        End Function

        ''' <summary>The sex in a resident number: "1" male (odd 7th digit), "2" female (even); "" when it has fewer than 7 digits.</summary>
        Public Function sexSeek(jumin As String) As String
            Dim s As String = JuminDigits(jumin)
            If s.Length < 7 Then Return ""
            Return If(Val(s(6)) Mod 2 = 1, "1", "2")
        End Function

        ''' <summary>The age on ymd of the holder of a resident number, as "45세"; "" when either is unreadable.</summary>
        Public Function NaiGaesan(ymd As String, jumin As String) As String
            Return AgeCalculate(ymd, birthDaySeek(jumin))
        End Function

        ''' <summary>The discharge date of chart's stay admitted on ibymd (it_teymd); "" while in hospital or when there is no such stay.</summary>
        Public Function tewonDateSeek(chart As String, ibymd As String) As String
            Dim dt As DataTable = My_SELECT(myCon, "SELECT it_teymd FROM it WHERE it_chart = @Chart AND it_ibymd = @Ibymd", WSREC.DBDir,
                                            New With {.Chart = chart & "", .Ibymd = ibymd & ""})
            Return If(dt.Rows.Count = 0, "", Trim(dt.Rows(0)(0) & ""))
        End Function

        ''' <summary>The doctor of room jinchal working on ymd: name, licence number (etc10) and department (etc11); all "" when none.</summary>
        Public Sub jinchalMyungSeek(jinchal As String, ymd As String, ByRef myung As String, ByRef etc10 As String, ByRef etc11 As String)
            Dim dt As DataTable = My_SELECT(myCon, "SELECT doctor_myung, doctor_license, doctor_kwamok FROM doctor " & DoctorData.GetWhereSql_InDoctor(ymd, "") &
                                                   " AND doctor_code = @Jinchal ORDER BY doctor_ymd DESC LIMIT 1", WSREC.DBDir, New With {.Jinchal = jinchal & ""})
            myung = "" : etc10 = "" : etc11 = ""
            If dt.Rows.Count = 0 Then Exit Sub
            myung = Trim(dt.Rows(0)("doctor_myung") & "")
            etc10 = Trim(dt.Rows(0)("doctor_license") & "")
            etc11 = Trim(dt.Rows(0)("doctor_kwamok") & "")
        End Sub

        ''' <summary>The name of workplace kiho (jh_saupmyung); no receives its discount rate (jh_dc). "" and "" when there is none.</summary>
        Public Function SaupkihoNameSeek(con As MySqlConnection, kiho As String, ByRef no As String) As String
            no = ""
            If Trim(kiho & "") = "" Then Return ""
            Dim dt As DataTable = My_SELECT(con, "SELECT jh_saupmyung, jh_dc FROM jh WHERE jh_saupkiho = @Kiho LIMIT 1", WSREC.DBDir, New With {.Kiho = kiho & ""})
            If dt.Rows.Count = 0 Then Return ""
            no = Trim(dt.Rows(0)("jh_dc") & "")
            Return Trim(dt.Rows(0)("jh_saupmyung") & "")
        End Function

        ''' <summary>The name of user id (member.user_name); "" when there is no such user.</summary>
        Public Function userNameSeek(id As String) As String
            Dim dt As DataTable = My_SELECT(myCon, "SELECT user_name FROM member WHERE user_id = @Id", WSREC.DBDir, New With {.Id = id & ""})
            Return If(dt.Rows.Count = 0, "", Trim(dt.Rows(0)(0) & ""))
        End Function

        ''' <summary>
        ''' The auto number of the live visit (jr row, not cancelled) of the patient on ymd in table jrTable of database db
        ''' &amp; saup; 0 when there is none. The visit's flags come back in etc12, etc3, etc4, etc5, etc6, etc7, etc13, etc14
        ''' and etc15; time and caltext receive jr_time and jr_caltext.
        ''' </summary>
        Public Function jrAutoSeek(db As String, jrTable As String, saup As String, weibgu As String, chart As String, yuhyung As String, jinchal As String, ymd As String,
                                   Optional ByRef etc12 As String = "", Optional ByRef etc3 As String = "", Optional ByRef etc4 As String = "",
                                   Optional ByRef etc5 As String = "", Optional ByRef etc6 As String = "", Optional ByRef etc7 As String = "",
                                   Optional ByRef etc13 As String = "", Optional ByRef etc14 As String = "", Optional ByRef etc15 As String = "",
                                   Optional ByRef time As Object = Nothing, Optional ByRef caltext As Object = Nothing) As Double
            If Not TableExists(db & saup, jrTable) Then Return 0
            Dim dt As DataTable = My_SELECT(myCon, "SELECT * FROM " & jrTable & " WHERE jr_saup = @Saup AND jr_weibgu = @Weibgu AND jr_chart = @Chart " &
                                                   "AND jr_yuhyung = @Yuhyung AND jr_jinchal = @Jinchal AND jr_ymd = @Ymd AND jr_dc <> '1' ORDER BY jr_auto LIMIT 1",
                                            db & saup, New With {.Saup = saup & "", .Weibgu = weibgu & "", .Chart = chart & "", .Yuhyung = yuhyung & "", .Jinchal = jinchal & "", .Ymd = ymd & ""})
            If dt.Rows.Count = 0 Then Return 0
            Dim r As DataRow = dt.Rows(0)
            etc12 = Trim(r("jr_etc12") & "") : etc3 = Trim(r("jr_etc3") & "") : etc4 = Trim(r("jr_etc4") & "")
            etc5 = Trim(r("jr_etc5") & "") : etc6 = Trim(r("jr_etc6") & "") : etc7 = Trim(r("jr_etc7") & "")
            etc13 = Trim(r("jr_etc13") & "") : etc14 = Trim(r("jr_etc14") & "") : etc15 = Trim(r("jr_etc15") & "")
            time = Trim(r("jr_time") & "") : caltext = Trim(r("jr_caltext") & "")
            Return CDbl(r("jr_auto"))
        End Function

        ''' <summary>The highest jy_dup of visit jrAuto in table jyTable of database db &amp; saup; 0 when it has no order.</summary>
        Public Function jyMaxDupSeek(db As String, jyTable As String, saup As String, jrAuto As Double) As Long
            Return JyMax("jy_dup", db, jyTable, saup, jrAuto)
        End Function

        ''' <summary>The highest order sequence (jy_milto) of visit jrAuto in table jyTable of database db &amp; saup; 0 when it has no order.</summary>
        Public Function jyMaxSeqSeek(db As String, jyTable As String, saup As String, jrAuto As Double) As Long
            Return JyMax("jy_milto", db, jyTable, saup, jrAuto)
        End Function

        Private Function JyMax(column As String, db As String, jyTable As String, saup As String, jrAuto As Double) As Long
            If Not TableExists(db & saup, jyTable) Then Return 0
            Dim dt As DataTable = My_SELECT(myCon, "SELECT IFNULL(MAX(" & column & "), 0) FROM " & jyTable & " WHERE jy_jrauto = @JrAuto", db & saup, New With {.JrAuto = jrAuto})
            Return CLng(Val(dt.Rows(0)(0) & ""))
        End Function

        ''' <summary>
        ''' Writes the order text of visit jr into its jr row (jr_caltext in jrTable of db &amp; saup): the codes of its live
        ''' order lines of ymd (jyTable) in order, tab-separated.
        ''' </summary>
        Public Sub CalTextUpdate(db As String, hanbang As Boolean, jr As pelnodexCalculateStructure.clsCalculateStructure.jrRecord, ymd As String, jrTable As String, jyTable As String)
            If jr.Auto = 0 Then Exit Sub
            Dim dt As DataTable = My_SELECT(myCon, "SELECT jy_yscode FROM " & jyTable & " WHERE jy_jrauto = @Auto AND jy_ymd = @Ymd AND jy_dc <> '1' ORDER BY jy_dup",
                                            db & jr.Saup, New With {.Auto = jr.Auto, .Ymd = ymd & ""})
            Dim text As String = String.Join(vbTab, dt.Rows.Cast(Of DataRow)().Select(Function(r) Trim(r(0) & "")))
            DpExecute(myCon, "UPDATE " & jrTable & " SET jr_caltext = @Text WHERE jr_auto = @Auto", New With {.Text = text, .Auto = jr.Auto}, db & jr.Saup)
        End Sub

        ''' <summary>A value as the text that a statement stores (Nothing gives ""); the statement escapes it where it quotes it.</summary>
        Public Function SqlString(text As Object) As String
            Return text & ""
        End Function

        ''' <summary>As SqlString (gu 0: the text as it stands).</summary>
        Public Function SqlStr(text As Object, gu As Integer) As String
            Return SqlString(text)
        End Function

        ''' <summary>Switches the control's input to Hangul.</summary>
        Public Sub HanOn(ctrl As Control)
            ctrl.ImeMode = ImeMode.Hangul
        End Sub

        ''' <summary>Switches the control's input to Latin letters.</summary>
        Public Sub HanOff(ctrl As Control)
            ctrl.ImeMode = ImeMode.Alpha
        End Sub

        ''' <summary>The text of each box is all selected when the box gets the focus, so typing replaces it.</summary>
        Public Sub TxtSelectALL(ParamArray boxes As TextBoxBase())
            For Each b In boxes
                Dim box = b
                AddHandler box.Enter, Sub() box.BeginInvoke(New MethodInvoker(AddressOf box.SelectAll))
            Next
        End Sub

    End Module

End Namespace

Namespace ConvenientLib.Extensions
    ''' <summary>A method without arguments or result.</summary>
    Public Delegate Sub VoidAction()
End Namespace
