' The maker's shared data-access module, written from how calbeLor calls it.
Imports Dapper

Namespace pelnodexModCommon

    ''' <summary>Database folders of the running site; the host fills it at start.</summary>
    Public Class WSRECord
        Public DBDir As String
        Public JinryoDir As String
        Public MisDir As String
    End Class

    Public Module modCommon

        ''' <summary>The one connection the host opens; every query goes through it.</summary>
        Public myCon As MySqlConnection
        Public WSREC As New WSRECord

        Private Sub UseDb(con As MySqlConnection, db As String)
            If con.State <> ConnectionState.Open Then con.Open()
            If Not String.IsNullOrEmpty(db) AndAlso Not String.Equals(con.Database, db, StringComparison.OrdinalIgnoreCase) Then con.ChangeDatabase(db)
        End Sub

        Public Function DpQuery(Of T)(con As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As IEnumerable(Of T)
            UseDb(con, db)
            DapperMapper.SetTypeMap({GetType(T)})
            Return con.Query(Of T)(sql, param)
        End Function

        Public Function DpQuery(Of T1, T2, T3, TReturn)(con As MySqlConnection, sql As String, map As Func(Of T1, T2, T3, TReturn), param As Object, db As String, splitOn As String) As IEnumerable(Of TReturn)
            UseDb(con, db)
            DapperMapper.SetTypeMap({GetType(T1), GetType(T2), GetType(T3)})
            Return con.Query(sql, map, param, splitOn:=splitOn)
        End Function

        Public Function DpQueryFirst(Of T)(con As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As T
            UseDb(con, db)
            DapperMapper.SetTypeMap({GetType(T)})
            Return con.QueryFirstOrDefault(Of T)(sql, param)
        End Function

        Public Function DpExecute(con As MySqlConnection, sql As String, Optional param As Object = Nothing, Optional db As String = "") As Integer
            UseDb(con, db)
            Return con.Execute(sql, param)
        End Function

        Public Function MyReader(con As MySqlConnection, sql As String, Optional db As String = "") As MySqlDataReader
            UseDb(con, db)
            Return New MySqlCommand(sql, con).ExecuteReader()
        End Function

        Public Function TableExists(db As String, tableName As String) As Boolean
            Return DpQueryFirst(Of Long)(myCon, "SELECT COUNT(*) FROM information_schema.tables WHERE table_schema = @Db AND table_name = @Tbl",
                                         New With {.Db = db, .Tbl = tableName}) > 0
        End Function

        ''' <summary>Reads yyyyMMdd, yyyyMMddHHmmss or any date text; gives defaultValue when it is not a date.</summary>
        Public Function getDate(ymd As String, defaultValue As Date) As Date
            Dim s As String = Trim(ymd & "")
            Dim d As Date
            For Each fmt In {"yyyyMMdd", "yyyyMMddHHmmss", "yyyyMMddHHmm", "yyyyMMddHHmmssfff"}
                If Date.TryParseExact(s, fmt, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
            Next
            If Date.TryParse(s, d) Then Return d
            Return defaultValue
        End Function

        ''' <summary>Age in full years on ymd for a yyyyMMdd birthday, as "45세"; "" when either date is unreadable.</summary>
        Public Function AgeCalculate(ymd As String, birthDay As String) As String
            Dim today As Date = getDate(ymd, Nothing), birth As Date = getDate(birthDay, Nothing)
            If today = Nothing OrElse birth = Nothing Then Return ""
            Dim age As Integer = today.Year - birth.Year
            If today.Month * 100 + today.Day < birth.Month * 100 + birth.Day Then age -= 1
            Return age & "세"
        End Function

    End Module

End Namespace
