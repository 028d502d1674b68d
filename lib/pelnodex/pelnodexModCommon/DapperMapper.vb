' The maker's Dapper column mapping, written from how calbeLor calls it.
Imports System.ComponentModel.DataAnnotations.Schema
Imports System.Reflection
Imports Dapper

Namespace pelnodexModCommon

    ''' <summary>Maps a column to the property whose ColumnAttribute names it, else to the property of that name (case ignored).</summary>
    Public Class DapperMapper

        Public Shared Sub SetTypeMap(types As IEnumerable(Of Type))
            For Each t In types
                If t.IsPrimitive OrElse t Is GetType(String) OrElse t Is GetType(Decimal) OrElse t Is GetType(Object) Then Continue For
                SqlMapper.SetTypeMap(t, New CustomPropertyTypeMap(t, AddressOf FindProperty))
            Next
        End Sub

        Private Shared Function FindProperty(t As Type, column As String) As PropertyInfo
            Dim props = t.GetProperties()
            Return If(props.FirstOrDefault(Function(p) String.Equals(p.GetCustomAttribute(Of ColumnAttribute)()?.Name, column, StringComparison.OrdinalIgnoreCase)),
                      props.FirstOrDefault(Function(p) String.Equals(p.Name, column, StringComparison.OrdinalIgnoreCase)))
        End Function

    End Class

End Namespace
