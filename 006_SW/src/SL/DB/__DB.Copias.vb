Imports System.Data.Common

Namespace SL

    Partial Public Class __DB

        ''' <summary>A value already written as SQL, inserted as it stands.</summary>
        Private NotInheritable Class Literal
            Public ReadOnly Texto As String
            Public Sub New(texto As String)
                Me.Texto = texto
            End Sub
        End Class

        ''' <summary>Columns of a table filled by the database (identity), which copies leave out.</summary>
        Private Function ColumnasIdentidad(tabla As String) As List(Of String)
            Dim l As New List(Of String)
            Dim dt As DataTable = Info.EsquemaTabla(tabla)
            If dt IsNot Nothing AndAlso dt.Columns.Contains("IsAutoIncrement") Then
                For Each r As DataRow In dt.Rows
                    If __A_Boolean(r("IsAutoIncrement")) Then l.Add(r("ColumnName").ToString)
                Next
            End If
            Return l
        End Function

        ''' <summary>"CAMPO&lt;TAB&gt;valor..." pairs into a list.</summary>
        Private Shared Function Pares(texto As String, Optional tamaño As Integer = 2) As List(Of String())
            Dim l As New List(Of String())
            If String.IsNullOrEmpty(texto) Then Return l
            Dim p() As String = texto.Split(ControlChars.Tab)
            For i As Integer = 0 To p.Length - tamaño Step tamaño
                If p(i).Trim <> "" Then l.Add(p.Skip(i).Take(tamaño).ToArray)
            Next
            Return l
        End Function

        Private Shared Function SinComillas(v As String) As String
            v = If(v, "").Trim
            If v.Length >= 2 AndAlso v.StartsWith("'") AndAlso v.EndsWith("'") Then v = v.Substring(1, v.Length - 2).Replace("''", "'")
            Return v
        End Function

        ''' <summary>
        ''' Inserts a row into tabla of this database: the columns of fila (identity columns left
        ''' out), each obligado ("CAMPO&lt;TAB&gt;old&lt;TAB&gt;new SQL literal" triples) replacing
        ''' the value it matches. With camposClave, a row with the same key is replaced when
        ''' reemplazar, else the row is skipped. Returns the rows inserted.
        ''' </summary>
        Private Function InsertarFila(tabla As String, fila As DataRow, obligados As String, camposClave As String, reemplazar As Boolean) As Integer
            Dim identidad As List(Of String) = ColumnasIdentidad(tabla)
            Dim destino As DataTable = Info.EsquemaTabla(tabla)
            Dim campos As New List(Of String), valores As New List(Of Object)
            For Each c As DataColumn In fila.Table.Columns
                If identidad.Contains(c.ColumnName, StringComparer.OrdinalIgnoreCase) Then Continue For
                If destino IsNot Nothing AndAlso Not destino.AsEnumerable.Any(Function(r) String.Equals(r("ColumnName").ToString, c.ColumnName, StringComparison.OrdinalIgnoreCase)) Then Continue For
                Dim v As Object = fila(c)
                For Each o In Pares(obligados, 3)
                    If String.Equals(o(0).Trim, c.ColumnName, StringComparison.OrdinalIgnoreCase) AndAlso String.Equals(__A_Texto(v), SinComillas(o(1)), StringComparison.OrdinalIgnoreCase) Then
                        v = New Literal(o(2)) : Exit For
                    End If
                Next
                campos.Add(c.ColumnName)
                valores.Add(v)
            Next
            Using cmd As DbCommand = NuevoComando("")
                Dim vals As List(Of String) = valores.Select(Function(v) If(TypeOf v Is Literal, CType(v, Literal).Texto, ValorSql(cmd, v))).ToList
                If Not String.IsNullOrWhiteSpace(camposClave) Then
                    Dim cond As New List(Of String)
                    For Each k In camposClave.Split(","c)
                        Dim i As Integer = campos.FindIndex(Function(c) String.Equals(c, k.Trim, StringComparison.OrdinalIgnoreCase))
                        If i >= 0 Then cond.Add(campos(i) & If(vals(i) = "NULL", " IS NULL", "=" & vals(i)))
                    Next
                    If cond.Count > 0 Then
                        cmd.CommandText = "SELECT COUNT(*) FROM " & tabla & " WHERE " & String.Join(" AND ", cond)
                        If __A_Integer(cmd.ExecuteScalar()) > 0 Then
                            If Not reemplazar Then Return 0
                            cmd.CommandText = "DELETE FROM " & tabla & " WHERE " & String.Join(" AND ", cond)
                            cmd.ExecuteNonQuery()
                        End If
                    End If
                End If
                cmd.CommandText = "INSERT INTO " & tabla & " (" & String.Join(",", campos) & ") VALUES (" & String.Join(",", vals) & ")"
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>
        ''' Copies the rows of tablaOrigen that meet condicion into tablaDestino of dbDestino (this
        ''' database when Nothing), applying the obligados triples; deletes the originals when
        ''' borrarOrigen. Returns the rows copied (0 on error).
        ''' </summary>
        Public Function TraspasarDatos(campos As String, tablaOrigen As String, condicion As String, tablaDestino As String, Optional borrarOrigen As Boolean = False,
                                       Optional camposClave As String = "", Optional dbDestino As __DB = Nothing, Optional reemplazar As Boolean = False,
                                       Optional soloSiNoExiste As Boolean = False, Optional obligados As String = "", Optional log As Object = Nothing,
                                       Optional preguntar As Boolean = False, Optional mostrarError As Boolean = True, Optional usarTransaccion As Boolean = False) As Integer
            Dim sql As String = "SELECT " & If(String.IsNullOrWhiteSpace(campos), "*", campos) & " FROM " & tablaOrigen & If(String.IsNullOrWhiteSpace(condicion), "", " WHERE " & condicion)
            Try
                If dbDestino Is Nothing Then dbDestino = Me
                Dim dt As DataTable = DataTable(sql, Nothing, "Table", mostrarError)
                If dt Is Nothing Then Return 0
                Dim n As Integer = 0
                For Each r As DataRow In dt.Rows
                    n += dbDestino.InsertarFila(tablaDestino, r, obligados, camposClave, reemplazar)
                Next
                If borrarOrigen AndAlso n = dt.Rows.Count Then EjecutarSql("DELETE FROM " & tablaOrigen & If(String.IsNullOrWhiteSpace(condicion), "", " WHERE " & condicion), mostrarError)
                Return n
            Catch ex As Exception
                If mostrarError Then MostrarErrorSql(ex, sql)
                Return 0
            End Try
        End Function

        ''' <summary>The rows of tablaOrigen that meet condicion, copied into tablaDestino of dbDestino. True when all were copied.</summary>
        Public Function ExportarRegistros(dbDestino As __DB, tablaOrigen As String, condicion As String, tablaDestino As String, Optional borrarOrigen As Boolean = False,
                                          Optional reemplazar As Boolean = False, Optional timeout As Integer = 0, Optional mostrarError As Boolean = True) As Boolean
            Dim total As Integer = __A_Integer(DimeValorCampo("SELECT COUNT(*) FROM " & tablaOrigen & If(String.IsNullOrWhiteSpace(condicion), "", " WHERE " & condicion)))
            Return TraspasarDatos("*", tablaOrigen, condicion, tablaDestino, borrarOrigen, "", dbDestino, reemplazar, False, "", Nothing, False, mostrarError) = total
        End Function

        ''' <summary>
        ''' Copies one row into tablaDestino of dbDestino; with borrarOrigen the row (found by
        ''' camposClave) is deleted from tablaOrigen here. True when the row was inserted.
        ''' </summary>
        Public Function CopiarRegistro(dbDestino As __DB, tablaOrigen As String, tablaDestino As String, fila As DataRow, Optional borrarOrigen As Boolean = False,
                                       Optional reemplazar As Boolean = False, Optional camposClave As String = "", Optional obligados As String = "") As Boolean
            Try
                If dbDestino Is Nothing Then dbDestino = Me
                If dbDestino.InsertarFila(tablaDestino, fila, obligados, camposClave, reemplazar) = 0 Then Return False
                If borrarOrigen AndAlso Not String.IsNullOrWhiteSpace(camposClave) Then
                    Dim cond = camposClave.Split(","c).Select(Function(k) k.Trim & If(IsDBNull(fila(k.Trim)), " IS NULL", "=" & SQL.FormateaValor(fila(k.Trim))))
                    EjecutarSql("DELETE FROM " & tablaOrigen & " WHERE " & String.Join(" AND ", cond))
                End If
                Return True
            Catch ex As Exception
                MostrarErrorSql(ex, tablaDestino)
                Return False
            End Try
        End Function

        ''' <summary>INSERT INTO tablaDestino [(campos)] followed by a SELECT. Returns the rows copied.</summary>
        Public Function CopiarRegistros(sqlOrigen As String, tablaDestino As String, Optional campos As Object = Nothing) As Integer
            Dim lista As String = ""
            If TypeOf campos Is String() Then lista = String.Join(",", CType(campos, String())) Else If campos IsNot Nothing Then lista = campos.ToString
            Return EjecutarSql("INSERT INTO " & tablaDestino & If(lista.Trim = "", "", " (" & lista & ")") & " " & sqlOrigen)
        End Function

        ''' <summary>
        ''' Copies rows within the database (INSERT ... SELECT) with some columns replaced
        ''' ("CAMPO&lt;TAB&gt;value" pairs, each written as its column's literal, NULL as null);
        ''' campoIdentidad and identity columns are left out.
        ''' Returns the rows copied.
        ''' </summary>
        Public Function ClonarRegistros(tablaOrigen As String, tablaDestino As String, condicion As String, sustituciones As String, Optional campoIdentidad As String = "") As Integer
            Dim destino As DataTable = Info.DimeCampos(tablaDestino)
            Dim origen As DataTable = Info.DimeCampos(tablaOrigen)
            If destino Is Nothing OrElse origen Is Nothing Then Return 0
            Dim fuera As List(Of String) = ColumnasIdentidad(tablaDestino)
            If campoIdentidad <> "" Then fuera.Add(campoIdentidad)
            Dim subs = Pares(sustituciones)
            Dim cols As New List(Of String), vals As New List(Of String)
            For Each r As DataRow In destino.Rows
                Dim c As String = r(0).ToString
                If fuera.Contains(c, StringComparer.OrdinalIgnoreCase) Then Continue For
                Dim s = subs.FirstOrDefault(Function(x) String.Equals(x(0).Trim, c, StringComparison.OrdinalIgnoreCase))
                If s IsNot Nothing Then
                    cols.Add(c) : vals.Add(If(s(1).Trim.ToUpper = "NULL", "NULL", Info.FormateaValor(tablaDestino, c, s(1))))
                ElseIf origen.AsEnumerable.Any(Function(o) String.Equals(o(0).ToString, c, StringComparison.OrdinalIgnoreCase)) Then
                    cols.Add(c) : vals.Add(c)
                End If
            Next
            Return EjecutarSql("INSERT INTO " & tablaDestino & " (" & String.Join(",", cols) & ") SELECT " & String.Join(",", vals) & " FROM " & tablaOrigen &
                               If(String.IsNullOrWhiteSpace(condicion), "", " WHERE " & condicion))
        End Function

        ''' <summary>
        ''' Brings the rows of tabla that meet condicion from dbOrigen into this database, with the
        ''' columns of asignaciones ("CAMPO&lt;TAB&gt;valor" pairs) set to those values; with
        ''' reemplazar a row with the same values in those columns is replaced. True when copied.
        ''' </summary>
        Public Function ImportarRegistro(dbOrigen As __DB, tabla As String, condicion As String, Optional asignaciones As String = "", Optional tablaDestino As String = "", Optional reemplazar As Boolean = False) As Boolean
            Try
                If tablaDestino = "" Then tablaDestino = tabla
                Dim dt As DataTable = dbOrigen.DataTable("SELECT * FROM " & tabla & If(String.IsNullOrWhiteSpace(condicion), "", " WHERE " & condicion))
                If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return False
                For Each r As DataRow In dt.Rows
                    For Each a In Pares(asignaciones)
                        If dt.Columns.Contains(a(0).Trim) Then r(a(0).Trim) = If(a(1) = "", DBNull.Value, CObj(a(1)))
                    Next
                    Dim clave As String = If(reemplazar, String.Join(",", Pares(asignaciones).Select(Function(a) a(0).Trim).Where(Function(c) c <> "")), "")
                    If InsertarFila(tablaDestino, r, "", clave, reemplazar) = 0 Then Return False
                Next
                Return True
            Catch ex As Exception
                MostrarErrorSql(ex, tabla)
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Moves a document (the rows whose campoId is id) from its header, line, summary and
        ''' fourth tables to the matching destination tables, in one transaction. Empty names are
        ''' skipped. True when all moved.
        ''' </summary>
        Public Function MoverDocumentoDeTablas(id As Object, campoId As String, tablaCab As String, tablaLin As String, tablaRes As String, tabla4 As String,
                                               destinoCab As String, destinoLin As String, destinoRes As String, destino4 As String, Optional log As Object = Nothing) As Boolean
            Dim propia As Boolean = Not HayTransaccion
            If propia AndAlso Not Transaccion("B") Then Return False
            Try
                Dim cond As String = campoId & "=" & SQL.FormateaValor(id)
                Dim pares = {({tablaCab, destinoCab}), ({tablaLin, destinoLin}), ({tablaRes, destinoRes}), ({tabla4, destino4})}
                For Each p In pares
                    If String.IsNullOrEmpty(p(0)) OrElse String.IsNullOrEmpty(p(1)) Then Continue For
                    Dim n As Integer = __A_Integer(DimeValorCampo("SELECT COUNT(*) FROM " & p(0) & " WHERE " & cond))
                    If TraspasarDatos("*", p(0), cond, p(1), True) <> n Then Throw New Exception("No se pudo mover " & p(0) & " a " & p(1))
                Next
                If propia Then Transaccion("C")
                Return True
            Catch ex As Exception
                If propia Then Transaccion("R")
                MostrarErrorSql(ex, tablaCab)
                Return False
            End Try
        End Function

        ''' <summary>UPDATE tabla SET ... WHERE condicion from "CAMPO&lt;TAB&gt;SQL literal" pairs. True when a row changed.</summary>
        Public Function CambiarValorDeCampo(tabla As String, condicion As String, camposValores As String, Optional mostrarError As Boolean = True) As Boolean
            Dim sets = Pares(camposValores).Select(Function(p) p(0).Trim & "=" & If(p(1).Trim = "", "NULL", p(1)))
            If Not sets.Any Then Return False
            Return EjecutarSql("UPDATE " & tabla & " SET " & String.Join(",", sets) & If(String.IsNullOrWhiteSpace(condicion), "", " WHERE " & condicion), mostrarError) > 0
        End Function

        ''' <summary>A view of this database named tabla over the table of the same name in baseDatos.</summary>
        Public Function DDL_CrearVista(baseDatos As String, esquema As String, tabla As String) As Boolean
            If Info.ExisteVista("", "", tabla) Then EjecutarSinError("DROP VIEW " & tabla)
            Return EjecutarSinError("CREATE VIEW " & tabla & " AS SELECT * FROM " & baseDatos & "." & esquema & "." & tabla)
        End Function

        ''' <summary>Values written as SQL literals by the column types of a table schema.</summary>
        Public Function CV_Formatear(tabla As String, campos() As String, valores() As Object, Optional dtSchema As DataTable = Nothing) As String()
            Dim r(If(campos Is Nothing, -1, campos.Length - 1)) As String
            For i As Integer = 0 To r.Length - 1
                r(i) = FormatoSql(tabla, campos(i), If(valores IsNot Nothing AndAlso i < valores.Length, valores(i), Nothing), dtSchema)
            Next
            Return r
        End Function

        Public Function FormatoSql(tabla As String, campo As String, valor As Object, Optional dtSchema As DataTable = Nothing) As String
            If valor Is Nothing OrElse IsDBNull(valor) Then Return "NULL"
            If TypeOf valor Is String Then Return Info.FormateaValor(tabla, campo, CStr(valor), False, True, dtSchema)
            Return SQL.FormateaValor(valor)
        End Function

        ''' <summary>
        ''' Compares the columns of a table in two databases; sqlFaltan receives the ALTER TABLE
        ''' statements that add to dbDestino the columns only dbOrigen has, sqlSobran the columns only
        ''' dbDestino has. With ejecutar the ALTER statements run. True when both have the same columns.
        ''' </summary>
        Public Shared Function __CompararCampos(dbOrigen As __DB, dbDestino As __DB, tablaOrigen As String, tablaDestino As String, Optional ejecutar As Boolean = False,
                                                Optional log As Object = Nothing, Optional soloTipos As Boolean = False, Optional mostrarError As Boolean = True,
                                                Optional ByRef sqlFaltan As String = "", Optional ByRef sqlSobran As String = "") As Boolean
            Dim o As DataTable = dbOrigen.Info.DimeCampos(tablaOrigen)
            Dim d As DataTable = dbDestino.Info.DimeCampos(tablaDestino)
            If o Is Nothing OrElse d Is Nothing Then Return False
            Dim nombres = Function(t As DataTable) t.AsEnumerable.Select(Function(r) r(0).ToString).ToList
            Dim faltan = o.AsEnumerable.Where(Function(r) Not nombres(d).Contains(r(0).ToString, StringComparer.OrdinalIgnoreCase)).ToList
            sqlSobran = String.Join(",", nombres(d).Where(Function(n) Not nombres(o).Contains(n, StringComparer.OrdinalIgnoreCase)))
            sqlFaltan = ""
            For Each r In faltan
                Dim tipo As String = r("DATA_TYPE").ToString
                Dim largo As Integer = If(o.Columns.Contains("CHARACTER_MAXIMUM_LENGTH"), __A_Integer(r("CHARACTER_MAXIMUM_LENGTH")), 0)
                If tipo.ToLowerInvariant.Contains("char") AndAlso largo > 0 AndAlso largo < 8000 Then tipo &= "(" & largo & ")"
                Dim s As String = "ALTER TABLE " & tablaDestino & " ADD " & r(0).ToString & " " & tipo & " NULL"
                sqlFaltan &= s & ";" & vbCrLf
                If ejecutar Then dbDestino.EjecutarSql(s, mostrarError)
            Next
            Return faltan.Count = 0 AndAlso sqlSobran = ""
        End Function

        ''' <summary>Copies the rows of tablaOrigen that meet condicion into tablaDestino of dbDestino, replacing those with the same key. Returns the rows copied.</summary>
        Public Shared Function __SincronizarTablas(dbOrigen As __DB, dbDestino As __DB, tablaOrigen As String, tablaDestino As String, camposClave As String,
                                                   Optional campos As String = "*", Optional condicion As String = "") As Integer
            Return dbOrigen.TraspasarDatos(campos, tablaOrigen, condicion, tablaDestino, False, camposClave, dbDestino, True)
        End Function

    End Class

End Namespace
