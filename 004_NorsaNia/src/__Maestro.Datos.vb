Imports StrExtensiones

''' <summary>
''' Reading and writing the records of a master: conditions by id or code, rows and field values,
''' new, update, void, delete and clone, with the audit fields, events and log of the master.
''' </summary>
Partial Public Class __Maestro

    Private _dtSchema As DataTable

#Region "Condiciones y variables"

    ''' <summary>Schema of the master's table (GetSchemaTable of an empty query), read once.</summary>
    Public ReadOnly Property DtSchema As DataTable
        Get
            If _dtSchema Is Nothing Then _dtSchema = Database.DimeSchemaTable("SELECT * FROM " & Tabla & " WHERE 1=0")
            Return _dtSchema
        End Get
    End Property

    Public ReadOnly Property Condicion(id As Integer) As String
        Get
            If CampoId = "" Then Return "(0=1)"
            Return CampoId & "=" & id.ToString
        End Get
    End Property

    Public ReadOnly Property Condicion(codigo As String) As String
        Get
            Return Condicion(codigo, "")
        End Get
    End Property

    ''' <summary>Drops the cached list and data so the next read goes to the database.</summary>
    Public Function BorrarCaches() As Boolean
        _BorrarCacheDatos = True
        _BorrarCacheLista = True
        Return True
    End Function

    ''' <summary>Replaces {Usuario}, {Perfil}, {Maquina}, {Fecha} and {FechaSql} in a SQL text.</summary>
    Public Function ReemplazaVariablesSql(texto As String) As String
        If String.IsNullOrEmpty(texto) OrElse texto.IndexOf("{"c) < 0 Then Return If(texto, "")
        If Conexion IsNot Nothing AndAlso Conexion.Identificacion IsNot Nothing Then
            texto = texto.Replace("{Usuario}", Conexion.Identificacion.Usuario.Codigo)
            texto = texto.Replace("{Perfil}", Conexion.Identificacion.Perfil)
        End If
        texto = texto.Replace("{Maquina}", My.Computer.Name)
        texto = texto.Replace("{FechaSql}", Database.SQL.A_Fecha(Now.Date, False))
        texto = texto.Replace("{Fecha}", Format(Now, "d"))
        Return _ReemplazaCamposMaestro(texto)
    End Function

    ''' <summary>Replaces the master's own field markers: {CampoCodigo}, {CampoNombre}, {CampoId}, {Tabla} and {OmitirAnulados}.</summary>
    Private Function _ReemplazaCamposMaestro(texto As String) As String
        If String.IsNullOrEmpty(texto) Then Return ""
        If texto.IndexOf("{"c) < 0 Then Return texto
        texto = texto.Replace("{CampoCodigo}", CampoCodigo)
        texto = texto.Replace("{CampoNombre}", CampoNombre)
        texto = texto.Replace("{CampoId}", CampoId)
        texto = texto.Replace("{Tabla}", Tabla)
        If CampoFechaAnulacion = "" Then
            texto = texto.Replace("{OmitirAnulados}", "")
        Else
            texto = texto.Replace("{OmitirAnulados}", CampoFechaAnulacion & " IS NULL")
        End If
        Return texto
    End Function

    Private Sub _ReemplazarCamposMaestro(ByRef condicion As String, ByRef orden As String)
        condicion = _ReemplazaCamposMaestro(condicion).Trim
        orden = _ReemplazaCamposMaestro(orden).Trim
        ' A marker that resolved to nothing may leave "AND ..." at either end.
        If condicion.StartsWith("AND ", StringComparison.OrdinalIgnoreCase) Then condicion = condicion.Substring(4).Trim
        If condicion.EndsWith(" AND", StringComparison.OrdinalIgnoreCase) Then condicion = condicion.Substring(0, condicion.Length - 4).Trim
    End Sub

    ''' <summary>Runs SELECT campos FROM tabla [WHERE] [GROUP BY] [ORDER BY].</summary>
    Public Function CalculaDT(campos As String, tabla As String, Optional condicion As String = "", Optional agrupacion As String = "", Optional orden As String = "") As DataTable
        Dim sql As String = "SELECT " & If(campos = "", "*", campos) & " FROM " & tabla
        If condicion <> "" Then sql &= " WHERE " & condicion
        If agrupacion <> "" Then sql &= " GROUP BY " & agrupacion
        If orden <> "" Then sql &= " ORDER BY " & orden
        Return CalculaDT(sql)
    End Function

    Public Function CalculaDT(instruccionSql As String) As DataTable
        Return Database.DataTable(ReemplazaVariablesSql(instruccionSql), Nothing, "Table", False)
    End Function

#End Region

#Region "Lectura"

    Public ReadOnly Property DataRow_C(condicionUnica As String, Optional usarCache As Boolean = True) As DataRow
        Get
            If String.IsNullOrWhiteSpace(condicionUnica) Then Return Nothing
            Return Registro_C(condicionUnica, usarCache, "*")
        End Get
    End Property

    Public ReadOnly Property DataRow(id As Integer, Optional usarCache As Boolean = True) As DataRow
        Get
            Return DataRow_C(Condicion(id), usarCache)
        End Get
    End Property

    Public ReadOnly Property DataRow(codigo As String, Optional usarCache As Boolean = True) As DataRow
        Get
            Return DataRow_C(Condicion(codigo), usarCache)
        End Get
    End Property

    ''' <summary>The record by id when the master has an Id field, else by code.</summary>
    Public ReadOnly Property DataRow(id As Integer, codigo As String) As DataRow
        Get
            If CampoId <> "" AndAlso id <> 0 Then Return DataRow(id)
            Return DataRow(codigo)
        End Get
    End Property

    ''' <summary>First record that meets the condition, with the fields asked for (all by default); Nothing when none.</summary>
    Public Function Registro_C(condicion As String, Optional usarCache As Boolean = True, Optional campos As String = "*") As DataRow
        Dim dt As DataTable = CalculaDT(_ReemplazaCamposMaestro(campos), Tabla & " " & AliasTabla(False), condicion)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    Public Function Registro(codigo As String, Optional campos As String = "*") As DataRow
        Return Registro_C(Condicion(codigo), False, campos)
    End Function

    ''' <summary>The field of the first record that meets the condition; "" when there is none (its callers take its text).</summary>
    Public Function ValorCampo_C(condicion As String, campo As String, Optional usarCache As Boolean = True) As Object
        Dim dr As DataRow = Registro_C(condicion, usarCache, campo)
        If dr Is Nothing Then Return ""
        Return dr(0)
    End Function

    Public Function ValorCampo_C_s(condicion As String, campo As String, Optional usarCache As Boolean = True) As String
        Return Texto(ValorCampo_C(condicion, campo, usarCache))
    End Function

    Public Function ValorCampo(id As Integer, campo As String, Optional usarCache As Boolean = True) As Object
        Return ValorCampo_C(Condicion(id), campo, usarCache)
    End Function

    Public Function ValorCampo(codigo As String, campo As String, Optional usarCache As Boolean = True) As Object
        Return ValorCampo_C(Condicion(codigo), campo, usarCache)
    End Function

    Public Function ValorCampo_s(id As Integer, campo As String, Optional usarCache As Boolean = True) As String
        Return Texto(ValorCampo(id, campo, usarCache))
    End Function

    Public Function ValorCampo_s(codigo As String, campo As String, Optional usarCache As Boolean = True) As String
        Return Texto(ValorCampo(codigo, campo, usarCache))
    End Function

    Public Function ValorCampo_bool(codigo As String, campo As String, Optional usarCache As Boolean = True) As Boolean
        Return SL.__DB.__A_Boolean(ValorCampo(codigo, campo, usarCache))
    End Function

    Public Function ValorCampo_bool(id As Integer, campo As String, Optional usarCache As Boolean = True) As Boolean
        Return SL.__DB.__A_Boolean(ValorCampo(id, campo, usarCache))
    End Function

    ''' <summary>Values of several comma-separated fields of one record; Nothing when it does not exist.</summary>
    Public Function ValorCampos(codigo As String, campos As String, Optional usarCache As Boolean = True) As Object()
        Dim dr As DataRow = Registro_C(Condicion(codigo), usarCache, campos)
        If dr Is Nothing Then Return Nothing
        Return dr.ItemArray
    End Function

    Public Function ValorCampos(id As Integer, campos As String, Optional usarCache As Boolean = True) As Object()
        Dim dr As DataRow = Registro_C(Condicion(id), usarCache, campos)
        If dr Is Nothing Then Return Nothing
        Return dr.ItemArray
    End Function

    Private Shared Function Texto(v As Object) As String
        If v Is Nothing OrElse IsDBNull(v) Then Return ""
        Return v.ToString
    End Function

    Public Function Existe(codigo As String, Optional usarCache As Boolean = True) As Boolean
        Return Registro_C(Condicion(codigo), usarCache, "*") IsNot Nothing
    End Function

    Public Function Existe(id As Integer, Optional usarCache As Boolean = True) As Boolean
        Return Registro_C(Condicion(id), usarCache, "*") IsNot Nothing
    End Function

    Public Function DimeId_C(condicion As String) As Integer
        If CampoId = "" Then Return 0
        Return SL.__DB.__A_Integer(ValorCampo_C(condicion, CampoId, False))
    End Function

    Public Function DimeId(codigo As String) As Integer
        Return DimeId_C(Condicion(codigo))
    End Function

    ''' <summary>The code of a record (code fields joined by commas) from its id.</summary>
    Public Function DimeCodigo(id As Integer) As String
        Return DimeCodigo(Condicion(id))
    End Function

    ''' <summary>The code of the record that meets the condition (as its deletes receive it).</summary>
    Public Function DimeCodigo(condicionUnica As String) As String
        If CamposCodigo.Length = 0 Then Return ""
        Dim dr As DataRow = Registro_C(condicionUnica, False, CampoCodigo)
        If dr Is Nothing Then Return ""
        Return String.Join(",", dr.ItemArray.Select(Function(x) Texto(x)))
    End Function

    Public Function DimeNombre(codigo As String) As String
        If CampoNombre = "" OrElse String.IsNullOrEmpty(codigo) Then Return ""
        Return ValorCampo_s(codigo, CampoNombre, False)
    End Function

    Public Function DimeNombre(id As Integer) As String
        If CampoNombre = "" Then Return ""
        Return ValorCampo_s(id, CampoNombre, False)
    End Function

#End Region

#Region "Escritura"

    ''' <summary>
    ''' Inserts a record with raw values, adding the creation user and date. Returns the new id (or
    ''' the code when the master has no Id field); Nothing when it was not created.
    ''' </summary>
    Public Overridable Function Nuevo(Campos() As String, Valores() As Object, Optional Comprobaciones() As String = Nothing) As Object
        If Not TienePermiso(Acciones.Crear) Then Return Nothing
        Dim c() As String = If(Campos Is Nothing, New String() {}, CType(Campos.Clone, String()))
        Dim v() As Object = If(Valores Is Nothing, New Object() {}, CType(Valores.Clone, Object()))
        If Not OmitirLogCrear Then
            If CampoUsuarioCrea <> "" Then SL.__DB.__CV_Incrementar(c, v, CampoUsuarioCrea, UsuarioActual)
            If CampoFechaCrea <> "" Then SL.__DB.__CV_Incrementar(c, v, CampoFechaCrea, Now)
        End If
        ' The id field is generated by the database, so a value given for it is left out.
        If CampoId <> "" Then
            Dim i As Integer = Array.FindIndex(c, Function(x) String.Equals(x, CampoId, StringComparison.OrdinalIgnoreCase))
            If i >= 0 AndAlso SL.__DB.__A_Integer(v(i)) = 0 Then c(i) = ""
        End If
        Dim res As Integer = Database.NuevoRegistro(Tabla, c, v, CampoId)
        If res = 0 Then Return Nothing
        BorrarCaches()
        Dim clave As Object
        Dim dr As DataRow
        If CampoId <> "" Then
            clave = res
            dr = DataRow(res)
        Else
            clave = CodigoDeValores(c, v)
            dr = DataRow(CStr(clave))
        End If
        RegistrarLog("Nuevo", clave.ToString, "")
        Eventos?.EjecutarEvento(TipoEvento, "CrearDespues", dr)
        Return clave
    End Function

    ''' <summary>The code of a record from the field/value arrays, code fields joined by commas.</summary>
    Private Function CodigoDeValores(c() As String, v() As Object) As String
        Dim partes As New List(Of String)
        For Each cc As String In CamposCodigo
            Dim i As Integer = Array.FindIndex(c, Function(x) String.Equals(x, cc, StringComparison.OrdinalIgnoreCase))
            partes.Add(If(i >= 0, Texto(v(i)), ""))
        Next
        Return String.Join(",", partes)
    End Function

    Public Function Actualizar(id As Integer, campos() As String, valores() As Object, Optional comprobaciones() As String = Nothing, Optional ByRef instruccionSql As String = "",
                               Optional noEjecutar As Boolean = False, Optional noComprobarPermisos As Boolean = False, Optional grabarLog As Boolean = True) As Boolean
        Return ActualizarRegistro_C(Condicion(id), campos, valores, comprobaciones, instruccionSql, noEjecutar, noComprobarPermisos, grabarLog)
    End Function

    Public Function Actualizar(codigo As String, campos() As String, valores() As Object, Optional comprobaciones() As String = Nothing, Optional ByRef instruccionSql As String = "",
                               Optional noEjecutar As Boolean = False, Optional noComprobarPermisos As Boolean = False, Optional grabarLog As Boolean = True) As Boolean
        Return ActualizarRegistro_C(Condicion(codigo), campos, valores, comprobaciones, instruccionSql, noEjecutar, noComprobarPermisos, grabarLog)
    End Function

    ''' <summary>
    ''' Updates the records that meet the condition, adding the modification user and date. With
    ''' numMaxRegistrosUpdate above 0 nothing is written when more records than that would change.
    ''' </summary>
    Public Overridable Function ActualizarRegistro_C(condicionUnica As String, campos() As String, valores() As Object, Optional comprobaciones() As String = Nothing,
                                                      Optional ByRef instruccionSql As String = "", Optional noEjecutar As Boolean = False, Optional noComprobarPermisos As Boolean = False,
                                                      Optional grabarLog As Boolean = True, Optional numMaxRegistrosUpdate As Integer = 0) As Boolean
        If Not noComprobarPermisos AndAlso Not TienePermiso(Acciones.Actualizar) Then Return False
        If String.IsNullOrWhiteSpace(condicionUnica) Then Throw New Exception("Actualizar: condición vacía en " & NombreMaestro)
        If numMaxRegistrosUpdate > 0 Then
            Dim n As Integer = Database.DimeValorCampo_int("SELECT COUNT(*) FROM " & Tabla & " WHERE " & condicionUnica)
            If n > numMaxRegistrosUpdate Then Throw New Exception("Actualizar: " & n & " registros superan el máximo de " & numMaxRegistrosUpdate & " en " & NombreMaestro)
        End If
        Dim c() As String = If(campos Is Nothing, New String() {}, CType(campos.Clone, String()))
        Dim v() As Object = If(valores Is Nothing, New Object() {}, CType(valores.Clone, Object()))
        If CampoUsuarioModifica <> "" Then SL.__DB.__CV_Incrementar(c, v, CampoUsuarioModifica, UsuarioActual)
        If CampoFechaModifica <> "" Then SL.__DB.__CV_Incrementar(c, v, CampoFechaModifica, Now)
        Dim ok As Boolean = Database.Actualizar(Tabla, condicionUnica, c, v, Nothing, instruccionSql, noEjecutar)
        If ok AndAlso Not noEjecutar Then
            BorrarCaches()
            If grabarLog Then RegistrarLog("Actualizar", condicionUnica, String.Join(",", c.Where(Function(x) x <> "")))
            If Eventos IsNot Nothing AndAlso Eventos.ExistenEventos(TipoEvento, "ActualizarDespues") Then Eventos.EjecutarEvento(TipoEvento, "ActualizarDespues", DataRow_C(condicionUnica))
        End If
        Return ok
    End Function

    ' A record that is not there is not deleted (Borrar_C lets a condition meet none, as a master's dependants).
    Public Overridable Function Borrar(Codigo As String) As Boolean
        If TablaBorrado = "" AndAlso Not Existe(Codigo, False) Then Return False
        Return Borrar_C(Condicion(Codigo))
    End Function

    Public Overridable Function Borrar(Id As Integer) As Boolean
        If TablaBorrado = "" AndAlso Not Existe(Id, False) Then Return False
        Return Borrar_C(Condicion(Id))
    End Function

    ''' <summary>Raised before a delete; setting Cancelar keeps the records.</summary>
    Public Event BorrarAntes(CondicionUnica As String, ByRef Cancelar As Boolean)

    ''' <summary>The table deletes act on when it is not the master's own (empty: Tabla).</summary>
    Public Property TablaBorrado As String = ""

    ''' <summary>Deletes the records that meet the condition. True when any was deleted.</summary>
    Public Overridable Function Borrar_C(CondicionUnica As String) As Boolean
        If Not TienePermiso(Acciones.Borrar) Then Return False
        If String.IsNullOrWhiteSpace(CondicionUnica) Then Throw New Exception("Borrar: condición vacía en " & NombreMaestro)
        Dim cancelar As Boolean = False
        RaiseEvent BorrarAntes(CondicionUnica, cancelar)
        If cancelar Then Return False
        Dim dr As DataRow = DataRow_C(CondicionUnica, False)
        ' Nothing meets the condition: there is nothing to delete (the masters delete their dependants this way first).
        If dr Is Nothing Then Return True
        If Eventos IsNot Nothing AndAlso Eventos.ExistenEventos(TipoEvento, "BorrarAntes") Then Eventos.EjecutarEvento(TipoEvento, "BorrarAntes", dr)
        Dim n As Integer = Database.EjecutarSql("DELETE FROM " & If(TablaBorrado <> "", TablaBorrado, Tabla) & " WHERE " & CondicionUnica, False)
        If n <= 0 Then Return False
        BorrarCaches()
        RegistrarLog("Borrar", CondicionUnica, "")
        If Eventos IsNot Nothing AndAlso Eventos.ExistenEventos(TipoEvento, "BorrarDespues") Then Eventos.EjecutarEvento(TipoEvento, "BorrarDespues", dr)
        Return True
    End Function

    ''' <summary>Marks a record as voided (void date and user). False when the master has no void date field.</summary>
    Public Function Anular_C(condicionUnica As String) As Boolean
        If CampoFechaAnulacion = "" Then Return False
        If Not TienePermiso(Acciones.Anular) Then Return False
        Dim c() As String = {CampoFechaAnulacion}
        Dim v() As Object = {Now}
        If CampoUsuarioAnulacion <> "" Then SL.__DB.__CV_Incrementar(c, v, CampoUsuarioAnulacion, UsuarioActual)
        Dim ok As Boolean = Database.Actualizar(Tabla, condicionUnica, c, v)
        If ok Then
            BorrarCaches()
            RegistrarLog("Anular", condicionUnica, "")
        End If
        Return ok
    End Function

    Public Function Anular(codigo As String) As Boolean
        Return Anular_C(Condicion(codigo))
    End Function

    Public Function Anular(id As Integer) As Boolean
        Return Anular_C(Condicion(id))
    End Function

    ''' <summary>Clears the void date and user of a record.</summary>
    Public Function Activar_C(condicionUnica As String) As Boolean
        If CampoFechaAnulacion = "" Then Return False
        If Not TienePermiso(Acciones.Activar) Then Return False
        Dim c() As String = {CampoFechaAnulacion}
        Dim v() As Object = {Nothing}
        If CampoUsuarioAnulacion <> "" Then SL.__DB.__CV_Incrementar(c, v, CampoUsuarioAnulacion, Nothing)
        Dim ok As Boolean = Database.Actualizar(Tabla, condicionUnica, c, v)
        If ok Then
            BorrarCaches()
            RegistrarLog("Activar", condicionUnica, "")
        End If
        Return ok
    End Function

    Public Function Activar(codigo As String) As Boolean
        Return Activar_C(Condicion(codigo))
    End Function

    Public Function Activar(id As Integer) As Boolean
        Return Activar_C(Condicion(id))
    End Function

    Public Overridable Function Clonar(codigo As String, codigoNuevo As String) As Object
        Dim dr As DataRow = DataRow(codigo, False)
        If dr Is Nothing Then Throw New Exception("Registro no encontrado " & NombreMaestro & ": " & codigo)
        Return Clonar(dr, codigoNuevo)
    End Function

    ''' <summary>
    ''' Copies a record under a new code (code fields from codigoNuevo, comma separated; the last
    ''' one for masters with several). The Id and the audit fields are not copied.
    ''' </summary>
    Public Overridable Function Clonar(RegistroAClonar As DataRow, CodigoNuevo As String, Optional ByVal CamposForzados() As SL.__DB.CampoValor = Nothing) As Object
        If Not TienePermiso(Acciones.Copiar) Then Return Nothing
        Dim omitir As New List(Of String) From {CampoId, CampoUsuarioCrea, CampoFechaCrea, CampoUsuarioModifica, CampoFechaModifica, CampoUsuarioAnulacion, CampoFechaAnulacion}
        Dim c As New List(Of String), v As New List(Of Object)
        For Each col As DataColumn In RegistroAClonar.Table.Columns
            If omitir.Any(Function(x) x <> "" AndAlso String.Equals(x, col.ColumnName, StringComparison.OrdinalIgnoreCase)) Then Continue For
            c.Add(col.ColumnName)
            v.Add(RegistroAClonar(col))
        Next
        Dim cc() As String = c.ToArray, vv() As Object = v.ToArray
        Dim codigos() As String = CamposCodigo
        If codigos.Length > 0 AndAlso CodigoNuevo <> "" Then
            Dim partes() As String = CodigoNuevo.Split(","c)
            Dim desde As Integer = codigos.Length - partes.Length
            For k As Integer = 0 To partes.Length - 1
                If desde + k >= 0 Then SL.__DB.__CV_Incrementar(cc, vv, codigos(desde + k), partes(k))
            Next
        End If
        If CamposForzados IsNot Nothing Then
            For Each f As SL.__DB.CampoValor In CamposForzados
                SL.__DB.__CV_Incrementar(cc, vv, f.Campo, f.Valor)
            Next
        End If
        Return Nuevo(cc, vv)
    End Function

    ''' <summary>Code of the user who signs the audit fields.</summary>
    Protected Friend ReadOnly Property UsuarioActual As String
        Get
            If Conexion Is Nothing OrElse Conexion.Identificacion Is Nothing Then Return ""
            Return Conexion.Identificacion.Usuario.Codigo
        End Get
    End Property

    ''' <summary>Writes a line in the master log when the master keeps one. Errors in the log never stop the caller.</summary>
    Public Function RegistrarLog(accion As String, clave As String, info As String) As Boolean
        Try
            If Not GrabarLogMaestro OrElse Conexion Is Nothing OrElse Conexion.Log Is Nothing Then Return False
            Return Conexion.Log.Registrar(NombreMaestro, Left(clave, 50), accion, UsuarioActual, info)
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Importación"

    ''' <summary>Creates the records of a table whose code (or id) does not exist yet. Returns how many were created.</summary>
    Public Function Importar(dt As DataTable) As Integer
        If dt Is Nothing Then Return 0
        Dim n As Integer = 0
        For Each r As DataRow In dt.Rows
            Dim c As New List(Of String), v As New List(Of Object)
            For Each col As DataColumn In dt.Columns
                c.Add(col.ColumnName)
                v.Add(If(IsDBNull(r(col)), Nothing, r(col)))
            Next
            Dim cc() As String = c.ToArray, vv() As Object = v.ToArray
            If CamposCodigo.Length > 0 AndAlso CamposCodigo.All(Function(x) dt.Columns.Contains(x)) Then
                If Existe(CodigoDeValores(cc, vv), False) Then Continue For
            ElseIf CampoId <> "" AndAlso dt.Columns.Contains(CampoId) Then
                If Existe(SL.__DB.__A_Integer(r(CampoId)), False) Then Continue For
            End If
            If Nuevo(cc, vv) IsNot Nothing Then n += 1
        Next
        Return n
    End Function

    ''' <summary>Imports the records of an XML file written with its schema (as the list screen exports them).</summary>
    Public Function ImportarXml(archivo As String) As Integer
        Dim ds As New DataSet
        ds.ReadXml(archivo, XmlReadMode.ReadSchema)
        If ds.Tables.Count = 0 Then Return 0
        Return Importar(ds.Tables(0))
    End Function

#End Region

End Class
