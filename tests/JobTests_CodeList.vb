Imports System.Reflection
Imports pelnodexVarSetup.clsVarSetup
Imports pelnodexCalculateStructure

''' <summary>The jobs of frmCodeList (진료코드 처방내역) through clsDaysOrder.codeList and the sheet's own cells, on one order the test writes.</summary>
Public Class JobTests_CodeList

    ''' <summary>
    ''' Its ID "admin" equals the jy_username OnOrder writes, so the order counts as this user's own
    ''' line unless a test's extra SQL changes that column.
    ''' </summary>
    Private Shared ReadOnly User As New userRecord With {.ID = "admin", .Name = "관리자", .Part = "1", .Bu = "01"}
    ''' <summary>
    ''' OnOrder's timer fills it, and the tests read it after OnOrder returns; OnOrder clears it
    ''' first, so it holds only the boxes of the latest run.
    ''' </summary>
    Private Shared ReadOnly Said As New List(Of String)

    ''' <summary>
    ''' Writes order CLDRUG13 of chart CL1301 on 2024-05-06 (3 a day at 08:00, 13:00 and 18:00, usage Q1, department 01), runs more
    ''' (SQL that changes it), opens the code list on it and runs job there; the texts of the message boxes land in Said.
    ''' </summary>
    Private Shared Sub OnOrder(job As Action(Of frmCodeList), Optional more As String = "", Optional ActCheck As Boolean = False)
        ' Month tables are made like their base tables if missing, and the chart's jy and ch rows
        ' are deleted first, so exactly one order row exists for Order to read. The kt row
        ' supplies the Q13 item the picker test chooses. more follows the last semicolon, so it
        ' runs after the insert and can alter that row.
        Db.Exec("CREATE TABLE IF NOT EXISTS jinryo01.jr202405 LIKE jinryo01.jr; CREATE TABLE IF NOT EXISTS jinryo01.jy202405 LIKE jinryo01.jy;
                 CREATE TABLE IF NOT EXISTS jinryo01.sy202405 LIKE jinryo01.sy;
                 CREATE TABLE IF NOT EXISTS cs2002.ch202405 LIKE cs2002.ch; CREATE TABLE IF NOT EXISTS cs2002.la202405 LIKE cs2002.la;
                 DELETE FROM jinryo01.jy202405 WHERE jy_chart = 'CL1301'; DELETE FROM cs2002.ch202405 WHERE ch_chart = 'CL1301';
                 REPLACE INTO cs2002.kt (kt_code, kt_myung) VALUES ('0493', 'Q13');
                 REPLACE INTO cs2002.br (br_code, br_myung, br_username, br_toyak) VALUES ('13Q1', '1일 3회', 'CL13', '1110'), ('13Q2', '1일 2회', 'CL13', '1100');
                 INSERT INTO jinryo01.jy202405 (jy_jrauto, jy_saup, jy_weibgu, jy_chart, jy_yuhyung, jy_jinchal, jy_ymd, jy_dup, jy_yscode, jy_myung,
                   jy_gu, jy_ilto, jy_haesu, jy_chongto, jy_yongbup, jy_username, jy_hcode, jy_mcode, jy_bcode, jy_etc24, jy_dc) VALUES
                 (13001, '01', '1', 'CL1301', '10', '77', '20240506', 1, 'CLDRUG13', '코드약', '1', 3, 3, 1, 'Q1', 'admin', '03', '01', '01', '08:00,13:00,18:00', '');" & more)
        Said.Clear()
        ' Its Auto and other keys repeat the inserted row's jy_jrauto 13001 and columns, so
        ' codeList opens on that very order.
        Dim jr As New clsCalculateStructure.jrRecord With {.Auto = 13001, .Saup = "01", .Weibgu = "1", .Chart = "CL1301", .Yuhyung = "10", .Jinchal = "77", .Ymd = "20240506"}
        ' A WinForms timer ticks on the UI thread even inside a modal box's message loop, so every
        ' 100 ms it records and dismisses the open boxes; without it the first box would block the
        ' job.
        Dim answer As New Timer With {.Interval = 100}
        AddHandler answer.Tick, Sub()
                                    ' DialogResult None skips a box already answered that may
                                    ' still sit in OpenForms, so no text is recorded twice; ToList
                                    ' takes a snapshot because answering closes boxes during the
                                    ' walk.
                                    For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(b) b.GetType().Name.Contains("MessageBox") AndAlso b.DialogResult = DialogResult.None).ToList()
                                        Said.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                                        box.DialogResult = DialogResult.OK
                                    Next
                                End Sub
        ' It is started before the screen opens, so it is already running when the first box
        ' appears.
        answer.Start()
        Try
            ' The code and name passed are the row's jy_yscode and jy_myung, and ActCheck goes
            ' straight through.
            Assert.True(Screens.WhenShown("frmCodeList", Sub() Call New clsDaysOrder().codeList(myCon, Nothing, Nothing, jr, "CLDRUG13", "코드약", "", tUser:=User, ActCheck:=ActCheck),
                                          Sub(f) job(CType(f, frmCodeList))))
        Finally
            ' Disposing it in Finally stops it even when job or an assertion throws, so it cannot
            ' answer a later test's boxes.
            answer.Dispose()
        End Try
    End Sub

    Private Shared Function Order(column As String) As Object
        ' column is pasted into the SQL as given, so callers pass fixed column names and convert
        ' the Object result themselves.
        Return Db.Scalar("SELECT " & column & " FROM jinryo01.jy202405 WHERE jy_chart = 'CL1301'")
    End Function

    ''' <summary>A click of the user's button on the cell of row and column tag, as the sheet's grid raises it.</summary>
    Private Shared Sub ClickCell(f As frmCodeList, row As Integer, tag As String, button As MouseButtons)
        ' The column index comes from its tag, and the down event is raised before the click.
        Screens.Mouse(f.sprList, row, f.sprList.Sheets(0).Columns(tag).Index, button, "OnCellMouseDown", "OnCellMouseClick")
    End Sub

    <Fact>
    Public Sub RaisedDailyDoseIsSaved()
        OnOrder(Sub(f)
                    Screens.TypeIn(f.sprList, 0, "일투", "5")
                    f.btnChange.PerformClick()
                End Sub)
        Assert.Empty(Said)
        Assert.Equal(5.0, CDbl(Order("jy_ilto")))
    End Sub

    <Fact>
    Public Sub RaiseOfARowItsDepartmentDispensedIsRefused()
        Dim open As Boolean
        ' The extra SQL moves the order to department 02 and adds a ch row that copies its keys,
        ' with ch_gubun 02 and ch_chk 1, which makes the line count as dispensed.
        OnOrder(Sub(f)
                    Screens.TypeIn(f.sprList, 0, "일투", "5")
                    f.btnChange.PerformClick()
                    open = f.Visible
                End Sub, "UPDATE jinryo01.jy202405 SET jy_bcode = '02' WHERE jy_chart = 'CL1301';
                         INSERT INTO cs2002.ch202405 (ch_jrauto, ch_jyauto, ch_yscode, ch_chart, ch_ymd, ch_gubun, ch_chk)
                           SELECT jy_jrauto, jy_auto, jy_yscode, jy_chart, jy_ymd, '02', '1' FROM jinryo01.jy202405 WHERE jy_chart = 'CL1301'")
        Assert.Equal({"1번째 줄은 이미 조제된 항목입니다. 증량 할 수 없습니다."}, Said)
        Assert.True(open)
        Assert.Equal(3.0, CDbl(Order("jy_ilto")))
    End Sub

    <Fact>
    Public Sub UsagePickedOnARightClickIsSaved()
        ' The right click opens 용법 선택 modally, so this timer, not the job, must answer it; it
        ' stops as soon as the list exists, so it picks only once.
        Dim pick As New Timer With {.Interval = 100}
        AddHandler pick.Tick, Sub()
                                  Dim list = Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Text = "용법 선택").SelectMany(Function(x) x.Controls.OfType(Of ListView)()).FirstOrDefault()
                                  If list Is Nothing Then Return
                                  pick.Stop()
                                  ' Q13 is the kt_myung OnOrder registers; First throws if no item
                                  ' shows it.
                                  list.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = "Q13").Selected = True
                                  Screens.Raise(list, "OnDoubleClick", EventArgs.Empty)
                              End Sub
        pick.Start()
        Try
            OnOrder(Sub(f)
                        ClickCell(f, 0, "용법", MouseButtons.Right)
                        f.btnChange.PerformClick()
                    End Sub)
        Finally
            pick.Dispose()
        End Try
        Assert.Equal("Q13", Order("jy_yongbup"))
    End Sub

    <Fact>
    Public Sub TypedUsageIsSaved()
        OnOrder(Sub(f)
                    ' Q7 is not among the registered usages, so the value is saved exactly as
                    ' typed.
                    Screens.TypeIn(f.sprList, 0, "용법", "Q7")
                    f.btnChange.PerformClick()
                End Sub)
        Assert.Equal("Q7", Order("jy_yongbup"))
    End Sub

    ''' <summary>Ticking the third acting slot leaves two of the three: 일투 and D become 2, and the usage the one of the same user with two slots.</summary>
    <Fact>
    Public Sub ActingSlotTickedForDCLowersTheOrderToTheSlotsLeft()
        Dim slots As Integer
        OnOrder(Sub(f)
                    ' Three of T1 to T6 are expected to show, one for each dose of the 3-a-day
                    ' order.
                    slots = Enumerable.Range(1, 6).Count(Function(i) f.sprList.Sheets(0).Columns("T" & i).Visible)
                    ' With ActCheck True, the 3 slots less the clicked T3 leave 2, the value
                    ' expected for both jy_ilto and jy_haesu.
                    ClickCell(f, 0, "T3", MouseButtons.Left)
                    f.btnChange.PerformClick()
                End Sub, ActCheck:=True)
        Assert.Equal(3, slots)
        Assert.Equal({"2", "2", "Q2"}, {CDbl(Order("jy_ilto")).ToString(), CStr(Order("jy_haesu")), CStr(Order("jy_yongbup"))})
    End Sub

    <Fact>
    Public Sub MarkingAnotherUsersLineForDCNamesTheLineFromOne()
        Dim marked As Object = Nothing
        ' Setup94 is shared state, so its value is kept here and restored in Finally for the tests
        ' that run later.
        Dim setup94 As String = WSREC.Setup94
        WSREC.Setup94 = "Y"
        Try
            ' The extra SQL makes the user "other" the order's owner instead of User.
            OnOrder(Sub(f)
                        ClickCell(f, 0, "C", MouseButtons.Left)
                        marked = f.sprList.Sheets(0).Cells(0, f.sprList.Sheets(0).Columns("C").Index).Value
                    End Sub, "UPDATE jinryo01.jy202405 SET jy_username = 'other' WHERE jy_chart = 'CL1301'")
        Finally
            WSREC.Setup94 = setup94
        End Try
        Assert.Equal({"1줄은 다른 사용자가 등록한 코드입니다. 삭제할수 없습니다.!!"}, Said)
        ' NotEqual(True, …) passes for False or Nothing, whichever the cell holds after the
        ' refusal.
        Assert.NotEqual(True, marked)
    End Sub

End Class
