Imports System.Runtime.CompilerServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Opens myCon and fills WSREC as the host does, against the database that db.sh starts (port 3307, or $CALBELOR_DB_PORT).</summary>
Public Module Db

    Public Sub Open()
        If myCon Is Nothing Then
            myCon = New MySqlConnection($"server=127.0.0.1;port={If(Environment.GetEnvironmentVariable("CALBELOR_DB_PORT"), "3307")};user id=calbelor;password=calbelor;database=cs2002;charset=utf8mb4;Allow User Variables=True")
            WSREC.DBDir = "cs2002"
            WSREC.JinryoDir = "jinryo"
            WSREC.MisDir = "han"
        End If
        If myCon.State <> ConnectionState.Open Then myCon.Open()
    End Sub

    ''' <summary>Runs statements separated by ';' on myCon.</summary>
    Public Sub Exec(sql As String)
        Open()
        Using cmd As New MySqlCommand(sql, myCon)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function Scalar(sql As String) As Object
        Open()
        Using cmd As New MySqlCommand(sql, myCon)
            Return cmd.ExecuteScalar()
        End Using
    End Function

End Module

''' <summary>Screens as the host opens them through clsDaysOrder.</summary>
Public Module Screens

    ''' <summary>
    ''' Calls open (a clsDaysOrder method) and, once the form named formName shows (a dialog shows from
    ''' inside the call), runs read on it and closes it; what read throws comes out after the call. False when the form never showed.
    ''' </summary>
    Public Function WhenShown(formName As String, open As Action, read As Action(Of Form)) As Boolean
        Dim shown As Boolean = False
        Dim failed As Exception = Nothing
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms(formName)
                               If f Is Nothing OrElse Not f.Visible Then Return
                               t.Stop()
                               shown = True
                               Try
                                   read(f)
                               Catch ex As Exception
                                   failed = ex
                               Finally
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
        open()
        For i As Integer = 1 To 50
            If shown Then Exit For
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Next
        t.Dispose()
        If failed IsNot Nothing Then Throw failed
        Return shown
    End Function

    ''' <summary>Raises the control's protected On&lt;event&gt; method as the user's click or key does; for a spread, that of the grid that shows it.</summary>
    Public Sub Raise(c As Control, method As String, e As EventArgs)
        If TypeOf c Is FarPoint.Win.Spread.FpSpread Then c = c.Controls.OfType(Of DataGridView)().First()
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>The user's mouse button on a cell of the spread (row or column -1: a header), raised by its grid through each method in turn.</summary>
    Public Sub Mouse(spread As Control, row As Integer, column As Integer, button As MouseButtons, ParamArray methods As String())
        Dim e As New DataGridViewCellMouseEventArgs(column, row, 5, 5, New MouseEventArgs(button, 1, 5, 5, 0))
        For Each m In methods
            Raise(spread, m, e)
        Next
    End Sub

    ''' <summary>Types text into the cell of row and column tag of the spread's active sheet, as a user edits it.</summary>
    Public Sub TypeIn(spread As FarPoint.Win.Spread.FpSpread, row As Integer, tag As String, text As String)
        Dim grid = spread.Controls.OfType(Of DataGridView)().First()
        grid.CurrentCell = grid(spread.ActiveSheet.Columns(tag).Index, row)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    ''' <summary>A started timer that answers every message box as it shows: Yes where it asks, else OK. Dispose it when done.</summary>
    Public Function AnswerMessages() As Timer
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each box In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name.Contains("MessageBox")).ToList()
                                   box.DialogResult = If(box.Controls.OfType(Of Button)().Count() > 1, DialogResult.Yes, DialogResult.OK)
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

End Module
