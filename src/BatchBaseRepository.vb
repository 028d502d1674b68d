' Reads and writes rows of the batchcode table in the "cs2002" database through the shared helpers
' DpQuery, DpQueryFirst and DpExecute on the shared connection myCon. The lookups filter by index,
' by yscode, or by gubun plus yscode. Save writes a whole row in one statement. No state is kept
' between calls beyond that connection.
Imports pelnodexModels
Imports pelnodexModCommon

Public Class BatchBaseRepository
    Public Shared Function Find(parent)
        Dim sql As String = "SELECT bc_index,bc_yscode,bc_ysmyung,bc_myung FROM batchcode
              WHERE bc_index = @Index
              ORDER BY bc_index ASC, bc_yscode ASC  "

        ' The index is characters 2 to 4 of the late-bound parent's Tag. For example, Tag "X123"
        ' gives "123". The results are returned lazily and are not materialised into a list.
        Return DpQuery(Of Cs2002.BatchCode)(myCon, sql, New With {.Index = Mid(parent.Tag, 2, 3)}, "cs2002")
    End Function

    Public Shared Function FindByYscode(ysCode As String) As Cs2002.BatchCode
        Dim sql As String = "SELECT bc_index,bc_yscode,bc_ysmyung,bc_myung FROM batchcode
              WHERE bc_yscode = @YsCode
              ORDER BY bc_index ASC, bc_yscode ASC  "

        Return DpQueryFirst(Of Cs2002.BatchCode)(myCon, sql, New With {.YsCode = ysCode}, "cs2002")
    End Function

    Public Shared Function FindList(ysCode As String, bcGubun As String, Optional ysMyung As String = "", Optional comboGubun As String = "") As List(Of Cs2002.BatchCode)
        Dim sql As String = " 
SELECT * FROM batchcode 
WHERE bc_gubun = @BcGubun 
AND bc_yscode = @YsCode "

        ' When comboGubun is empty, the index filter is left out, but the parameter is still
        ' passed and simply goes unused by the SQL.
        If Not String.IsNullOrEmpty(comboGubun) Then
            sql = sql & " AND bc_index = @comboGubun "
        End If

        Return DpQuery(Of Cs2002.BatchCode)(myCon, sql, New With {
                                                        .BcGubun = bcGubun,
                                                         .YsCode = ysCode,
                                                         .comboGubun = comboGubun}, "cs2002").ToList()
    End Function

    Public Shared Function FindBybcGubun(bcGubun As String)
        Dim sql As String = " 
SELECT * FROM batchcode 
WHERE bc_gubun = @BcGubun
ORDER BY bc_index ASC, bc_yscode ASC "

        Return DpQuery(Of Cs2002.BatchCode)(myCon, sql, New With {.BcGubun = bcGubun}, "cs2002").ToList()
    End Function

    Public Shared Function Save(bc As Cs2002.BatchCode) As Boolean
        Dim SQL As String
        ' REPLACE INTO removes any row that clashes on a unique key and then inserts, so every
        ' save resets bc_etc1 to bc_etc3 to empty strings. The function returns True whenever
        ' DpExecute returns without throwing.
        SQL = "
            REPLACE INTO batchcode 
            (bc_gubun, bc_index, bc_yscode, bc_ysmyung, bc_myung, bc_etc1, bc_etc2, bc_etc3)
            VALUES
            (@Gubun, @Index, @YsCode, @YsMyung, @Myung, '', '', '')"

        DpExecute(myCon, SQL, bc, "cs2002")
        Save = True

    End Function

End Class
