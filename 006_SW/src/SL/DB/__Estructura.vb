' Holds a declared database structure and brings a live database into line with it. Callers first
' build the structure with IncrementarTablas and IncrementarVistas, adding columns to each table
' through its IncrementarCampos. ComprobarEstructura then creates the tables the database lacks
' and adds the missing columns, using each column's Definicion for both CREATE TABLE and ALTER
' TABLE. It then drops and recreates every view and collects one message per change or error.
' __DB.ComprobarEstructura wraps this call and hands the messages to Registrar.
Namespace SL

    ''' <summary>
    ''' Declared database structure: tables with their columns and views. ComprobarEstructura
    ''' creates in a database the tables and views it lacks and adds the missing columns.
    ''' </summary>
    Public Class __Estructura

        ''' <summary>
        ''' Kept equal to Tablas.Count by IncrementarTablas; NumeroVistas is kept equal to
        ''' Vistas.Count the same way.
        ''' </summary>
        Public Property NumeroTablas As Integer
        Public Property NumeroVistas As Integer
        Public ReadOnly Property Tablas As New List(Of EstructuraTabla)
        Public ReadOnly Property Vistas As New List(Of EstructuraVista)

        Public Class EstructuraCampo
            Public Campo As String
            Public Tipo As String
            Public Longitud As Integer
            Public Precision As Integer
            Public Escala As Integer
            Public EsClave As Boolean
            Public ValorDefecto As String
            Public AdmiteNulos As Boolean
            Public AutoIncremento As Boolean
            Public Unico As Boolean
            Public MaestroTabla As String
            Public MaestroCampoCodigo As String
            Public MaestroCampoDescripcion As String
            ''' <summary>
            ''' Chooses the SQL dialect Definicion writes. IncrementarCampos sets it per column, so
            ''' each column carries its own target.
            ''' </summary>
            Public TipoConexion As __DB.TiposConexion

            ''' <summary>The column definition for CREATE TABLE / ALTER TABLE ADD.</summary>
            Public Function Definicion(Optional nueva As Boolean = True) As String
                ' Normalised so "varchar" and " VarChar " match the cases below; a type that
                ' matches no case passes through unchanged.
                Dim t As String = Tipo.Trim.ToUpperInvariant
                Dim oracle As Boolean = TipoConexion = __DB.TiposConexion.Oracle
                Select Case t
                    Case "VARCHAR", "NVARCHAR", "CHAR", "NCHAR"
                        ' EndsWith catches both VARCHAR and NVARCHAR, so on Oracle either becomes
                        ' VARCHAR2, while CHAR and NCHAR stay as they are.
                        If oracle AndAlso t.EndsWith("VARCHAR") Then t = "VARCHAR2"
                        t &= "(" & If(Longitud > 0, Longitud, 50) & ")"
                    Case "DECIMAL", "NUMERIC"
                        Dim p As Integer = Precision, s As Integer = Escala
                        ' When a length is given, a non-zero Precision with no Escala is read as
                        ' the scale: Longitud 10, Precision 2 gives DECIMAL(10,2).
                        If Longitud > 0 AndAlso s = 0 AndAlso p > 0 Then s = p : p = Longitud
                        ' With neither precision nor length, Precision 0 and Escala 0 give
                        ' DECIMAL(18,0).
                        If p = 0 Then p = If(Longitud > 0, Longitud, 18)
                        t &= "(" & p & "," & s & ")"
                    Case "TEXT", "NTEXT"
                        If oracle Then t = "CLOB"
                    Case "INT" : If oracle Then t = "NUMBER(10)"
                    Case "BIT" : If oracle Then t = "NUMBER(1)"
                    Case "DATETIME" : If oracle Then t = "DATE"
                End Select
                Dim d As String = Campo & " "
                ' Identity syntax is written only for a new table (nueva). An ALTER TABLE ADD
                ' writes the plain type.
                If AutoIncremento AndAlso nueva Then
                    Select Case TipoConexion
                        ' SQLite and Access return here with the full definition, so DEFAULT and
                        ' NULL/NOT NULL are never appended for them.
                        Case __DB.TiposConexion.SQLite : Return d & "INTEGER PRIMARY KEY AUTOINCREMENT"
                        Case __DB.TiposConexion.Access : Return d & "COUNTER"
                        Case __DB.TiposConexion.MySql : d &= t & " AUTO_INCREMENT"
                        Case __DB.TiposConexion.SqlServer, __DB.TiposConexion.SqlServer_Compact : d &= t & " IDENTITY(1,1)"
                        Case Else : d &= t
                    End Select
                Else
                    d &= t
                End If
                If ValorDefecto <> "" Then d &= " DEFAULT " & ValorDefecto
                ' NOT NULL is written only when creating the table. A column added through ALTER
                ' TABLE is always declared NULL.
                d &= If((EsClave OrElse Not AdmiteNulos) AndAlso nueva, " NOT NULL", " NULL")
                Return d
            End Function
        End Class

        Public Class EstructuraTabla
            Public BaseDatos As String
            Public Esquema As String
            Public Tabla As String
            Public ClavePrimaria As String
            Public Descripcion As String
            Public SqlAdicional As String()
            Public Observacion As String
            Public ReadOnly Campos As New List(Of EstructuraCampo)

            ''' <summary>Declares a column; the arguments after the type are optional.</summary>
            Public Function IncrementarCampos(tipoConexion As __DB.TiposConexion, campo As String, tipo As String, Optional longitud As Integer = 0, Optional precision As Integer = 0,
                                              Optional decimales As Integer = 0, Optional clave As Boolean = False, Optional valorDefecto As String = "",
                                              Optional admiteNulos As Boolean = True, Optional autoIncremento As Boolean = False, Optional unico As Boolean = False,
                                              Optional maestroTabla As String = "", Optional maestroCampoCodigo As String = "", Optional maestroCampoDescripcion As String = "") As EstructuraCampo
                Dim c As New EstructuraCampo With {.TipoConexion = tipoConexion, .Campo = campo, .Tipo = tipo, .Longitud = longitud, .Precision = precision, .Escala = decimales,
                    .EsClave = clave, .ValorDefecto = If(valorDefecto, ""), .AdmiteNulos = admiteNulos, .AutoIncremento = autoIncremento, .Unico = unico,
                    .MaestroTabla = maestroTabla, .MaestroCampoCodigo = maestroCampoCodigo, .MaestroCampoDescripcion = maestroCampoDescripcion}
                Campos.Add(c)
                Return c
            End Function

            Public Function NombreCompleto(db As __DB) As String
                ' A table in a database other than the connected one gets the three-part name
                ' BaseDatos.Esquema.Tabla. Otherwise the name is Esquema.Tabla, or just Tabla when
                ' there is no schema.
                If Not String.IsNullOrEmpty(BaseDatos) AndAlso Not String.Equals(BaseDatos, db.Info.Database, StringComparison.OrdinalIgnoreCase) Then Return BaseDatos & "." & Esquema & "." & Tabla
                Return If(String.IsNullOrEmpty(Esquema), Tabla, Esquema & "." & Tabla)
            End Function
        End Class

        Public Class EstructuraVista
            Public BaseDatos As String
            Public Esquema As String
            Public Vista As String
            Public SqlSelect As String
            Public Observacion As String
        End Class

        ''' <summary>Declares a table; clavePrimaria lists its key columns separated by commas. sqlAdicional runs after the table is created.</summary>
        Public Function IncrementarTablas(baseDatos As String, esquema As String, tabla As String, Optional clavePrimaria As String = "", Optional descripcion As String = "",
                                          Optional sqlAdicional As String() = Nothing, Optional observacion As String = "") As EstructuraTabla
            ' ClavePrimaria is never left Nothing, because ComprobarEstructura calls Split on it.
            Dim t As New EstructuraTabla With {.BaseDatos = baseDatos, .Esquema = esquema, .Tabla = tabla, .ClavePrimaria = If(clavePrimaria, ""),
                                               .Descripcion = descripcion, .SqlAdicional = sqlAdicional, .Observacion = observacion}
            Tablas.Add(t)
            NumeroTablas = Tablas.Count
            Return t
        End Function

        Public Function IncrementarVistas(baseDatos As String, esquema As String, vista As String, sqlSelect As String, Optional observacion As String = "") As EstructuraVista
            Dim v As New EstructuraVista With {.BaseDatos = baseDatos, .Esquema = esquema, .Vista = vista, .SqlSelect = sqlSelect, .Observacion = observacion}
            Vistas.Add(v)
            NumeroVistas = Vistas.Count
            Return v
        End Function

        ''' <summary>
        ''' Creates the declared tables the database lacks (with their primary key), adds the
        ''' missing columns, and creates (or replaces) the views. mensajes receives one line per
        ''' change or error. True when nothing failed.
        ''' </summary>
        Public Function ComprobarEstructura(db As __DB, Optional ByRef mensajes() As String = Nothing) As Boolean
            Dim log As New List(Of String)
            ' When the database is missing or cannot connect, ok starts false, and the table loop
            ' below runs over an empty list.
            Dim ok As Boolean = db IsNot Nothing AndAlso db.Conectar()
            If Not ok Then log.Add("Sin conexión con la base de datos")
            For Each t In If(ok, Tablas, New List(Of EstructuraTabla))
                Dim nombre As String = t.NombreCompleto(db)
                Try
                    ' Nothing marks a table to create. The existing column list is asked for by
                    ' table name alone.
                    Dim existentes As DataTable = If(db.Info.ExisteTabla(t.BaseDatos, t.Esquema, t.Tabla), db.Info.DimeCampos(t.Tabla), Nothing)
                    If existentes Is Nothing Then
                        Dim defs = t.Campos.Select(Function(c) c.Definicion()).ToList
                        ' Splits "Id, Linea" into "Id" and "Linea" and drops empty entries, so an
                        ' empty ClavePrimaria adds no PRIMARY KEY clause.
                        Dim claves = t.ClavePrimaria.Split(","c).Select(Function(k) k.Trim).Where(Function(k) k <> "").ToList
                        Dim identidad = t.Campos.FirstOrDefault(Function(c) c.AutoIncremento)
                        ' On SQLite an autoincrement column already declares INTEGER PRIMARY KEY
                        ' in its own definition. A second PRIMARY KEY clause would be rejected
                        ' there, so it is left out.
                        If claves.Count > 0 AndAlso Not (identidad IsNot Nothing AndAlso db.TipoConexion = __DB.TiposConexion.SQLite) Then defs.Add("PRIMARY KEY (" & String.Join(",", claves) & ")")
                        If Not db.EjecutarSinError("CREATE TABLE " & nombre & " (" & String.Join(", ", defs) & ")") Then
                            ' A failed CREATE skips the table's SqlAdicional, which runs only
                            ' after a successful creation.
                            ok = False : log.Add("Error creando la tabla " & nombre) : Continue For
                        End If
                        log.Add("Tabla creada: " & nombre)
                        ' These statements run only when the table is created here. Their results
                        ' are not checked and they add nothing to the log.
                        For Each s In If(t.SqlAdicional, New String() {})
                            If Not String.IsNullOrWhiteSpace(s) Then db.EjecutarSinError(s)
                        Next
                    Else
                        ' The first column of each row DimeCampos returns is taken as an existing
                        ' column name.
                        Dim tiene = existentes.AsEnumerable.Select(Function(r) r(0).ToString).ToList
                        For Each c In t.Campos
                            ' A name declared in brackets ([SQL]) stands in the table without them.
                            If tiene.Contains(c.Campo.Trim("["c, "]"c), StringComparer.OrdinalIgnoreCase) Then Continue For
                            ' Definicion(False) gives the plain type with DEFAULT and NULL,
                            ' without identity syntax.
                            If Not db.EjecutarSinError("ALTER TABLE " & nombre & " ADD " & c.Definicion(False)) Then
                                ok = False : log.Add("Error añadiendo el campo " & nombre & "." & c.Campo)
                            Else
                                log.Add("Campo añadido: " & nombre & "." & c.Campo)
                            End If
                        Next
                    End If
                Catch ex As Exception
                    ' The error is caught per table, so one failing table does not stop the
                    ' remaining tables or the views.
                    ok = False
                    log.Add(nombre & ": " & ex.Message)
                End Try
            Next
            ' Views come after the tables so their SELECT can use tables created in this run. The
            ' connection is tested again here instead of reusing ok.
            For Each v In If(db IsNot Nothing AndAlso db.Conectar(), Vistas, New List(Of EstructuraVista))
                ' BaseDatos is not part of a view's name here, unlike NombreCompleto for tables.
                Dim nombre As String = If(String.IsNullOrEmpty(v.Esquema), v.Vista, v.Esquema & "." & v.Vista)
                ' An existing view is dropped and recreated so its SELECT always matches the
                ' declaration. The result of the DROP is not checked.
                If db.Info.ExisteVista(v.BaseDatos, v.Esquema, v.Vista) Then db.EjecutarSinError("DROP VIEW " & nombre)
                If Not db.EjecutarSinError("CREATE VIEW " & nombre & " AS " & v.SqlSelect) Then
                    ok = False : log.Add("Error creando la vista " & nombre)
                Else
                    log.Add("Vista creada: " & nombre)
                End If
            Next
            ' Assigned on every path, including the no-connection case, so callers always get an
            ' array.
            mensajes = log.ToArray
            Return ok
        End Function

    End Class

    Partial Public Class __DB
        ''' <summary>Checks a declared structure against this database (see __Estructura.ComprobarEstructura); the messages go to log.</summary>
        Public Function ComprobarEstructura(estructura As __Estructura, Optional log As Object = Nothing) As Boolean
            Dim mensajes() As String = Nothing
            Dim r As Boolean = estructura.ComprobarEstructura(Me, mensajes)
            ' mensajes is never Nothing here, because the called method always assigns it before
            ' returning.
            For Each m In mensajes
                Registrar(log, m)
            Next
            Return r
        End Function
    End Class

End Namespace
