Imports System.Reflection

Namespace SL

' What 027 calls: a table made from a list of records (a column for each public
' field or property of T, a row for each item), Nothing for no list.
Partial Public Class Datos

    Public Shared Function A_DataTable(Of T)(lista As IEnumerable(Of T), Optional nombreTabla As String = "") As DataTable
        If lista Is Nothing Then Return Nothing
        Dim dt As New DataTable(If(nombreTabla = "", GetType(T).Name, nombreTabla))
        Dim campos = GetType(T).GetFields(BindingFlags.Public Or BindingFlags.Instance)
        Dim props = GetType(T).GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(Function(p) p.CanRead AndAlso p.GetIndexParameters.Length = 0).ToArray
        For Each f In campos
            dt.Columns.Add(f.Name, If(Nullable.GetUnderlyingType(f.FieldType), f.FieldType))
        Next
        For Each p In props
            dt.Columns.Add(p.Name, If(Nullable.GetUnderlyingType(p.PropertyType), p.PropertyType))
        Next
        For Each item As T In lista
            Dim r As DataRow = dt.NewRow
            For Each f In campos
                r(f.Name) = If(f.GetValue(item), DBNull.Value)
            Next
            For Each p In props
                r(p.Name) = If(p.GetValue(item, Nothing), DBNull.Value)
            Next
            dt.Rows.Add(r)
        Next
        Return dt
    End Function

End Class

End Namespace
