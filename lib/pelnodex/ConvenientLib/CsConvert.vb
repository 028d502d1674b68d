' The maker's small conversion helpers (ConvenientLib), written from how calbeLor calls them.
Imports System.Reflection

Namespace ConvenientLib

    Public Class CsConvert
        ''' <summary>
        ''' A new T whose fields and properties take the values of the same-named (any case) fields and
        ''' properties of source, converted to their types; the others keep their defaults.
        ''' </summary>
        Public Shared Function StructToStruct(Of T As Structure)(source As Object) As T
            ' Held as ValueType, not Object: VB copies a boxed structure each time an Object is passed on, so SetValue would fill a copy.
            Dim target As ValueType = New T()
            Const flags As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance
            Dim values As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each f In source.GetType().GetFields(flags).Where(Function(x) Not x.Name.Contains("<"))
                values(f.Name) = f.GetValue(source)
            Next
            For Each p In source.GetType().GetProperties(flags).Where(Function(x) x.CanRead AndAlso x.GetIndexParameters().Length = 0)
                values(p.Name) = p.GetValue(source)
            Next
            Dim v As Object = Nothing
            For Each f In GetType(T).GetFields(flags).Where(Function(x) Not x.Name.Contains("<"))
                If values.TryGetValue(f.Name, v) Then f.SetValue(target, ConvertTo(v, f.FieldType))
            Next
            For Each p In GetType(T).GetProperties(flags).Where(Function(x) x.CanWrite AndAlso x.GetIndexParameters().Length = 0)
                If values.TryGetValue(p.Name, v) Then p.SetValue(target, ConvertTo(v, p.PropertyType))
            Next
            Return DirectCast(target, T)
        End Function

        Private Shared Function ConvertTo(value As Object, type As Type) As Object
            If value Is Nothing OrElse IsDBNull(value) Then Return If(type.IsValueType, Activator.CreateInstance(type), Nothing)
            If type.IsInstanceOfType(value) Then Return value
            If type Is GetType(String) Then Return value.ToString()
            Return Convert.ChangeType(value, If(Nullable.GetUnderlyingType(type), type))
        End Function
    End Class

    Public Module CommonFunctions
        ''' <summary>Element index of values; Nothing when values is Nothing or too short.</summary>
        Public Function [get](values As Object(), index As Integer) As Object
            If values Is Nothing OrElse index < 0 OrElse index >= values.Length Then Return Nothing
            Return values(index)
        End Function
    End Module

End Namespace
