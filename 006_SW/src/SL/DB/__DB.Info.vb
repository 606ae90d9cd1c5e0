Imports System.Data.Common

Namespace SL

    Partial Public Class __DB

        ''' <summary>Metadata of the connection (database name, tables, views, columns), read through DbConnection.GetSchema.</summary>
        Partial Public Class __Info

            Private ReadOnly _db As __DB

            Public Sub New(db As __DB)
                _db = db
            End Sub

            ''' <summary>Name of the current database.</summary>
            Public ReadOnly Property Database As String
                Get
                    If _db.Conectar() Then Return _db.Conexion.Database
                    Try
                        Dim b As New DbConnectionStringBuilder With {.ConnectionString = _db.CnxCadena}
                        For Each k In {"database", "initial catalog"}
                            If b.ContainsKey(k) Then Return b(k).ToString
                        Next
                    Catch
                    End Try
                    Return ""
                End Get
            End Property

            Public Function ServerVersion() As String
                Return If(_db.Conectar(), _db.Conexion.ServerVersion, "")
            End Function

            ''' <summary>DbConnection.GetSchema of a collection ("" gives the list of collections).</summary>
            Public Function DimeSchema(coleccion As String, Optional restricciones() As String = Nothing) As DataTable
                Try
                    If Not _db.Conectar() Then Return Nothing
                    If String.IsNullOrEmpty(coleccion) Then Return _db.Conexion.GetSchema()
                    If restricciones Is Nothing Then Return _db.Conexion.GetSchema(coleccion)
                    Return _db.Conexion.GetSchema(coleccion, restricciones)
                Catch ex As Exception
                    _db.MostrarErrorSql(ex, "GetSchema " & coleccion)
                    Return Nothing
                End Try
            End Function

            ''' <summary>Tables (GetSchema "Tables": catalog, schema, name, type), with the views when asked.</summary>
            Public Function Tablas(Optional incluirVistas As Boolean = False) As DataTable
                Dim dt As DataTable = DimeSchema("Tables")
                If dt Is Nothing Then Return Nothing
                Dim tipo As DataColumn = If(dt.Columns.Contains("TABLE_TYPE"), dt.Columns("TABLE_TYPE"), Nothing)
                If tipo IsNot Nothing Then
                    For Each r As DataRow In dt.Select()
                        Dim t As String = r(tipo).ToString.ToUpperInvariant
                        If t.Contains("SYSTEM") OrElse (Not incluirVistas AndAlso t.Contains("VIEW")) Then r.Delete()
                    Next
                    dt.AcceptChanges()
                End If
                If incluirVistas AndAlso (tipo Is Nothing OrElse dt.Select("TABLE_TYPE LIKE '%VIEW%'").Length = 0) Then
                    Dim v As DataTable = DimeSchema("Views")
                    If v IsNot Nothing AndAlso v.Columns.Contains("TABLE_NAME") Then
                        For Each r As DataRow In v.Rows
                            Dim n As DataRow = dt.NewRow()
                            n("TABLE_NAME") = r("TABLE_NAME")
                            If tipo IsNot Nothing Then n(tipo) = "VIEW"
                            dt.Rows.Add(n)
                        Next
                    End If
                End If
                Return dt
            End Function

            Public Function NumeroTablas(Optional incluirVistas As Boolean = False) As Integer
                Dim dt As DataTable = Tablas(incluirVistas)
                Return If(dt Is Nothing, 0, dt.Rows.Count)
            End Function

            Private Shared Function SinPrefijo(tabla As String) As String
                Dim t As String = If(tabla, "").Trim
                If t.Contains(".") Then t = t.Substring(t.LastIndexOf("."c) + 1)
                Return t.Trim("["c, "]"c)
            End Function

            ''' <summary>True when the table (or view) exists in the current database, or in baseDatos when it is another one.</summary>
            Public Function ExisteTabla(Optional baseDatos As String = "", Optional propietario As String = "", Optional tabla As String = "") As Boolean
                If baseDatos <> "" AndAlso Not String.Equals(baseDatos, Database, StringComparison.OrdinalIgnoreCase) Then
                    Return _db.DataTable("SELECT * FROM " & baseDatos & "." & propietario & "." & SinPrefijo(tabla) & " WHERE 1=0", Nothing, "Table", False) IsNot Nothing
                End If
                Return ExisteObjeto(SinPrefijo(tabla), True)
            End Function

            Public Function ExisteVista(baseDatos As String, Optional propietario As String = "", Optional vista As String = "") As Boolean
                If vista = "" Then vista = baseDatos : baseDatos = ""
                Return ExisteTabla(baseDatos, propietario, vista)
            End Function

            Private Function ExisteObjeto(nombre As String, incluirVistas As Boolean) As Boolean
                Dim dt As DataTable = Tablas(incluirVistas)
                If dt Is Nothing Then Return False
                For Each r As DataRow In dt.Rows
                    If String.Equals(r("TABLE_NAME").ToString, nombre, StringComparison.OrdinalIgnoreCase) Then Return True
                Next
                Return False
            End Function

            ''' <summary>The current database's name; propietario receives the default owner (dbo on SQL Server) when empty.</summary>
            Public Function IS_BaseDatosActual(Optional ByRef propietario As String = "") As String
                If propietario = "" AndAlso _db.TipoConexion = TiposConexion.SqlServer Then propietario = "dbo"
                Return Database
            End Function

            ''' <summary>Columns of a table (COLUMN_NAME first, then DATA_TYPE, CHARACTER_MAXIMUM_LENGTH, NUMERIC_PRECISION, NUMERIC_SCALE, IS_NULLABLE, COLUMN_DEFAULT), in their order.</summary>
            Public Function DimeCampos(tabla As String) As DataTable
                Dim dt As DataTable = DimeSchema("Columns", New String() {Nothing, Nothing, SinPrefijo(tabla), Nothing})
                If dt Is Nothing Then Return Nothing
                Dim cols As New List(Of String)
                For Each c In {"COLUMN_NAME", "DATA_TYPE", "CHARACTER_MAXIMUM_LENGTH", "NUMERIC_PRECISION", "NUMERIC_SCALE", "IS_NULLABLE", "COLUMN_DEFAULT"}
                    If dt.Columns.Contains(c) Then cols.Add(c)
                Next
                Dim v As New DataView(dt)
                If dt.Columns.Contains("ORDINAL_POSITION") Then v.Sort = "ORDINAL_POSITION"
                Return v.ToTable(False, cols.ToArray)
            End Function

            ''' <summary>The table's column names separated by commas, less those listed in excluir.</summary>
            Public Function DimeCamposTablaSepComas(tabla As String, Optional excluir As String = "") As String
                Dim dt As DataTable = DimeCampos(tabla)
                If dt Is Nothing Then Return ""
                Dim l As New List(Of String)
                For Each r As DataRow In dt.Rows
                    Dim n As String = r(0).ToString
                    If Not __SQL.__CampoEstaIncluidoEnListaCampos(n, excluir) Then l.Add(n)
                Next
                Return String.Join(",", l)
            End Function

            Public Function ExisteColumna(baseDatos As String, propietario As String, tabla As String, columna As String, Optional ByRef tipo As String = "", Optional ByRef tamaño As Integer = 0) As Boolean
                Dim dt As DataTable = DimeCampos(tabla)
                If dt Is Nothing Then Return False
                For Each r As DataRow In dt.Rows
                    If String.Equals(r(0).ToString, columna, StringComparison.OrdinalIgnoreCase) Then
                        tipo = r("DATA_TYPE").ToString
                        If dt.Columns.Contains("CHARACTER_MAXIMUM_LENGTH") Then tamaño = __A_Integer(r("CHARACTER_MAXIMUM_LENGTH"))
                        Return True
                    End If
                Next
                Return False
            End Function

            ''' <summary>Databases on the server (GetSchema "Databases").</summary>
            Public Function BasesDeDatos() As DataTable
                Return DimeSchema("Databases")
            End Function

            Public Function ExisteBaseDeDatos(nombre As String) As Boolean
                Dim dt As DataTable = BasesDeDatos()
                If dt Is Nothing OrElse dt.Columns.Count = 0 Then Return False
                For Each r As DataRow In dt.Rows
                    If String.Equals(r(0).ToString, nombre, StringComparison.OrdinalIgnoreCase) Then Return True
                Next
                Return False
            End Function
        End Class

    End Class

End Namespace
