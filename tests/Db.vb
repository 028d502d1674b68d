Imports System.Runtime.CompilerServices

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Opens myCon and fills WSREC as the host does, against the database that db.sh starts.</summary>
Public Module Db

    Public Sub Open()
        If myCon Is Nothing Then
            myCon = New MySqlConnection("server=127.0.0.1;port=3307;user id=calbelor;password=calbelor;database=cs2002;charset=utf8mb4;Allow User Variables=True")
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
