' Tables and their columns are held in memory and found by name without regard to case. Leer fills
' them from XML, ImportarComplemento merges more files into them, and Grabar writes them back.
' ComprobarEstructura turns them into CREATE TABLE or ALTER TABLE ADD statements on the connection
' it is given. Merging and structure checks both find tables through DimeTabla, so a name matches
' with or without its schema. An attribute missing from a Campo element keeps the value already
' held.
Namespace SL
''' <summary>
''' The data dictionary: for each table its columns with type, length, description, default,
''' allowed values and editor. It is read from XML files (*.XmlDiccionario):
''' &lt;Diccionario&gt;&lt;Tabla Nombre="dbo.T" Descripcion=""&gt;&lt;Campo Campo="ID" Tipo="int"
''' Longitud="0" Descripcion="" Observacion="" ValorDefecto="" ValoresPosibles="" TipoEditor=""
''' AdmiteNulos="true" Clave="false"/&gt;&lt;/Tabla&gt;&lt;/Diccionario&gt;.
''' </summary>
Public Class __Diccionario
    ''' <summary>
    ''' Kept in load order; ComprobarEstructura creates tables in this same order.
    ''' </summary>
    Public ReadOnly Property Tablas As New List(Of DiccTabla)

    Public Class DiccTabla
        Public Property Nombre As String = ""
        Public Property Descripcion As String = ""
        Public ReadOnly Property Campos As New List(Of DiccCampo)

        Public Class DiccCampo
            Public Property Campo As String = ""
            Public Property Tipo As String = ""
            ''' <summary>
            ''' 0 means no length given; TipoDDL then uses 255 for text types.
            ''' </summary>
            Public Property Longitud As Integer
            Public Property Descripcion As String = ""
            Public Property Observacion As String = ""
            Public Property ValorDefecto As String = ""
            Public Property ValoresPosibles As String = ""
            Public Property TipoEditor As String = ""
            ''' <summary>
            ''' Read only by CREATE TABLE; a key column is NOT NULL there whatever this says.
            ''' </summary>
            Public Property AdmiteNulos As Boolean = True
            Public Property Clave As Boolean
        End Class

        Public Function DimeCampo(campo As String) As DiccCampo
            ' Returns the first match only. ImportarComplemento looks a column up before adding
            ' it, so merging never adds a second column with the same name.
            Return Campos.FirstOrDefault(Function(c) String.Equals(c.Campo, campo, StringComparison.OrdinalIgnoreCase))
        End Function
    End Class

    ''' <summary>
    ''' Example: " [dbo].[Clientes] " is trimmed, cut after its last dot to "[Clientes]", then loses
    ''' its brackets to give "Clientes". Nothing gives "".
    ''' </summary>
    Private Shared Function SinEsquema(nombre As String) As String
        Dim n = If(nombre, "").Trim
        If n.Contains(".") Then n = n.Substring(n.LastIndexOf("."c) + 1)
        Return n.Trim("["c, "]"c)
    End Function

    ''' <summary>The table by name, with or without its schema ("dbo.T" finds "T"); Nothing when absent.</summary>
    Public Function DimeTabla(nombre As String) As DiccTabla
        ' An exact match wins first, so "dbo.T" is preferred over "x.T". The second pass compares
        ' bare names, and the first table in the list wins when several share one.
        Dim t = Tablas.FirstOrDefault(Function(x) String.Equals(x.Nombre, nombre, StringComparison.OrdinalIgnoreCase))
        If t Is Nothing Then t = Tablas.FirstOrDefault(Function(x) String.Equals(SinEsquema(x.Nombre), SinEsquema(nombre), StringComparison.OrdinalIgnoreCase))
        Return t
    End Function

    Public Function DimeCampo(tabla As String, campo As String) As DiccTabla.DiccCampo
        Dim t = DimeTabla(tabla)
        Return If(t Is Nothing, Nothing, t.DimeCampo(campo))
    End Function

    ''' <summary>Loads the file, replacing what was loaded. False when it cannot be read.</summary>
    Public Function Leer(archivo As String) As Boolean
        ' On a failed read, any tables imported before the error stay in the list.
        Tablas.Clear()
        Return ImportarComplemento(archivo)
    End Function

    ''' <summary>Adds the tables of another file; a table already loaded gets the new columns and its columns are updated.</summary>
    Public Function ImportarComplemento(archivo As String) As Boolean
        Try
            ' Any exception (missing file, bad XML, no root) ends in False.
            Dim x = XDocument.Load(archivo)
            For Each xt In x.Root.Elements("Tabla")
                Dim nombre = CStr(xt.Attribute("Nombre"))
                Dim t = DimeTabla(nombre)
                If t Is Nothing Then
                    t = New DiccTabla With {.Nombre = nombre}
                    Tablas.Add(t)
                End If
                ' The description is overwritten only when the attribute is present.
                If xt.Attribute("Descripcion") IsNot Nothing Then t.Descripcion = CStr(xt.Attribute("Descripcion"))
                For Each xc In xt.Elements("Campo")
                    Dim c = t.DimeCampo(CStr(xc.Attribute("Campo")))
                    If c Is Nothing Then
                        c = New DiccTabla.DiccCampo With {.Campo = CStr(xc.Attribute("Campo"))}
                        t.Campos.Add(c)
                    End If
                    ' Returns the attribute text, or d when the attribute is absent. For a new
                    ' column d is the DiccCampo default; for a merged one it is the value an
                    ' earlier file set.
                    Dim a = Function(n As String, d As String) If(xc.Attribute(n) Is Nothing, d, CStr(xc.Attribute(n)))
                    c.Tipo = a("Tipo", c.Tipo)
                    ' When the attribute is absent, the current length goes through the same
                    ' conversion as its ToString text.
                    c.Longitud = StrExtensiones.A_Integer(a("Longitud", c.Longitud.ToString))
                    c.Descripcion = a("Descripcion", c.Descripcion)
                    c.Observacion = a("Observacion", c.Observacion)
                    c.ValorDefecto = a("ValorDefecto", c.ValorDefecto)
                    c.ValoresPosibles = a("ValoresPosibles", c.ValoresPosibles)
                    c.TipoEditor = a("TipoEditor", c.TipoEditor)
                    ' The current value's ToString ("True"/"False") is the fallback that goes to
                    ' A_Boolean.
                    c.AdmiteNulos = StrExtensiones.A_Boolean(a("AdmiteNulos", c.AdmiteNulos.ToString))
                    c.Clave = StrExtensiones.A_Boolean(a("Clave", c.Clave.ToString))
                Next
            Next
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Writes the dictionary in the format Leer reads.</summary>
    Public Function Grabar(archivo As String) As Boolean
        Try
            ' Every attribute is written, even when empty, so reading the file again restores each
            ' value. XAttribute writes the Booleans as "true"/"false".
            Dim x As New XElement("Diccionario",
                Tablas.Select(Function(t) New XElement("Tabla", New XAttribute("Nombre", t.Nombre), New XAttribute("Descripcion", t.Descripcion),
                    t.Campos.Select(Function(c) New XElement("Campo", New XAttribute("Campo", c.Campo), New XAttribute("Tipo", c.Tipo),
                        New XAttribute("Longitud", c.Longitud), New XAttribute("Descripcion", c.Descripcion), New XAttribute("Observacion", c.Observacion),
                        New XAttribute("ValorDefecto", c.ValorDefecto), New XAttribute("ValoresPosibles", c.ValoresPosibles),
                        New XAttribute("TipoEditor", c.TipoEditor), New XAttribute("AdmiteNulos", c.AdmiteNulos), New XAttribute("Clave", c.Clave))))))
            x.Save(archivo)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>Type of a column as DDL: the dictionary type with its length for text types.</summary>
    Private Shared Function TipoDDL(c As DiccTabla.DiccCampo) As String
        ' An empty type becomes NVARCHAR. When Datos.EsTexto accepts a type with no "(" and no
        ' TEXT in it, the length is added: NVARCHAR with Longitud 40 gives NVARCHAR(40), and with
        ' 0 gives NVARCHAR(255).
        Dim t = If(c.Tipo = "", "NVARCHAR", c.Tipo)
        If Datos.EsTexto(t) AndAlso Not t.Contains("(") AndAlso Not t.ToUpper.Contains("TEXT") Then t &= "(" & If(c.Longitud > 0, c.Longitud.ToString, "255") & ")"
        Return t
    End Function

    ''' <summary>
    ''' Creates in the database the tables of the dictionary that it lacks, and adds the columns
    ''' its tables lack. Each change (or failure) is added to log. False when any failed.
    ''' </summary>
    Public Function ComprobarEstructura(Optional db As SL.__DB = Nothing, Optional ByRef log As String() = Nothing) As Boolean
        ' With no connection, log is left as it was.
        If db Is Nothing Then Return False
        Dim lineas As New List(Of String)
        ' Earlier log lines are kept and the new ones follow them.
        If log IsNot Nothing Then lineas.AddRange(log)
        Dim ok As Boolean = True
        For Each t In Tablas
            ' WHERE 1=0 brings back columns but no rows. Any Nothing result is treated as a
            ' missing table.
            Dim actual = db.DataTable("SELECT * FROM " & t.Nombre & " WHERE 1=0", Nothing, "Table", False)
            Dim sql As String
            If actual Is Nothing Then
                ' Example: ID int with Clave gives "ID int NOT NULL"; a nullable Nombre with no
                ' type gives the TipoDDL text and no NOT NULL.
                Dim cols = t.Campos.Select(Function(c) c.Campo & " " & TipoDDL(c) & If(c.AdmiteNulos AndAlso Not c.Clave, "", " NOT NULL")).ToList
                Dim claves = t.Campos.Where(Function(c) c.Clave).Select(Function(c) c.Campo).ToList
                ' Several key columns make one composite key, e.g. PRIMARY KEY (Empresa,ID).
                If claves.Count > 0 Then cols.Add("PRIMARY KEY (" & String.Join(",", claves) & ")")
                sql = "CREATE TABLE " & t.Nombre & " (" & String.Join(",", cols) & ")"
                ' Ejecutar comes first so every statement runs even after a failure; with ok
                ' first, AndAlso would skip the rest.
                ok = Ejecutar(db, sql, "Tabla creada: " & t.Nombre, lineas) AndAlso ok
            Else
                For Each c In t.Campos
                    If actual.Columns.Contains(c.Campo) Then Continue For
                    ' Added columns get neither NOT NULL nor a key. Existing columns are never
                    ' changed or dropped.
                    sql = "ALTER TABLE " & t.Nombre & " ADD " & c.Campo & " " & TipoDDL(c)
                    ok = Ejecutar(db, sql, "Campo creado: " & t.Nombre & "." & c.Campo, lineas) AndAlso ok
                Next
            End If
        Next
        log = lineas.ToArray
        Return ok
    End Function

    ''' <summary>
    ''' Failures go into the log instead of being thrown, so the loop goes on to the next table or
    ''' column.
    ''' </summary>
    Private Shared Function Ejecutar(db As SL.__DB, sql As String, mensaje As String, lineas As List(Of String)) As Boolean
        Try
            db.EjecutarSql(sql, False)
            lineas.Add(mensaje)
            Return True
        Catch ex As Exception
            lineas.Add("ERROR " & sql & ": " & ex.Message)
            Return False
        End Try
    End Function
End Class
End Namespace
