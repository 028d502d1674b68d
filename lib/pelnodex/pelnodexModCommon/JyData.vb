' The maker's order-row reader, written from how calbeLor calls it.
Imports pelnodexModels.Jinryo

Namespace pelnodexModCommon

    Public Class JyData

        ''' <summary>The first row of order table tbl in database db matching where (conditions starting with AND), with the columns fields; Nothing when none.</summary>
        Public Shared Function GetModel(db As String, tbl As String, fields As String, where As String) As JinryoOrder
            Return DpQueryFirst(Of JinryoOrder)(myCon, $"SELECT {fields} FROM {tbl} WHERE 1 = 1 {where}", Nothing, db)
        End Function

    End Class

End Namespace
