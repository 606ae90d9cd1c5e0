Option Strict Off

Imports SL.Datos
Imports StrExtensiones

Partial Public Class __Maestro
    Private ReadOnly _NombreMaestro As String
    Private _DescripcionMaestro As String
    Private _masterData As EstructuraDatosMaestros
    Private _FechaCargaDatos As Date
    Private ReadOnly _Conexion As __Conexion
    Private ReadOnly _base As __Conexion.BasesDeDatos
    Private _PermisosMaestro As [__Permisos].EvdebexPermiso
    Private _cachedList As DataTable
    Private _cachedListSql As String

    'Eventos
    Public Event ImprimirDespues As ImprimirDespuesEventHandler
    Public Event WinPantallaEditarAntes As WinPantallaEditarAntesEventHandler
    Public Event WinPantallaEditarDespues As WinPantallaEditarDespuesEventHandler
    Public Event WinPantallaNuevoAntes As WinPantallaNuevoAntesEventHandler
    Public Event WinPantallaNuevoDespues As WinPantallaNuevoDespuesEventHandler

    'Propiedades
    Public Property IdiomaParametrosSnap As String
    Public Property NoGuardarDatos As Boolean
    Public Property CamposFecha As String
    Protected Friend Property TipoMaestro As TiposDeMaestros

    ''' <summary>Información de permisos para el maestro y el usuario actual</summary>
    Protected Friend ReadOnly Property PermisosMaestro As [__Permisos].EvdebexPermiso
        Get
            Return _PermisosMaestro
        End Get
    End Property

    Public Function AsignarPermisos(permisosMaestro_ As [__Permisos].EvdebexPermiso) As Boolean
        _PermisosMaestro = permisosMaestro_

        ' Always returns True.
        Return True
    End Function

    Protected Friend ReadOnly Property GrabarLogMaestro As Boolean
        Get
            Return _masterData.GrabarLogMaestro
        End Get
    End Property

    Public ReadOnly Property Database() As SW.__DB
        Get
            ' Fails with an explicit error instead of a null reference when there is no
            ' connection.
            If Conexion Is Nothing Then Throw New Exception("StrMaestro.__Maestro._DB: El objeto 'Conexión' no está iniciado")

            Return Conexion.Db(_base)
        End Get
    End Property

    Public Property CamposListaDefectoEvdebexMaestro As String

    ''' <summary>Sustituye en el texto que se pasa como argumento los parámetros con el formato {nombre del campo} por el valor del campo en el registro en curso</summary>
    ''' <param name="id">Id del registro a tratar. Si no se indica se toma el registro en curso (FilaActual)</param>
    ''' <param name="texto">Texto que se va a tratar. Puede contener los prefijos Now y eSqlE seguido de punto y un formato de fecha</param>
    ''' <param name="prefijo">Prefijo a identificar en el texto que se pasa. </param>
    ''' <param name="sufijo">Sufijo a identificar en el texto que se pasa</param>
    ''' <returns>Devuelve el texto que se pasó con los parámetros sustituidos</returns>
    Public Function ReemplazaCampos(ByVal id As Integer, ByVal texto As String, Optional prefijo As String = "{maestro:", Optional sufijo As String = "}") As String
        Dim dr As DataRow = DataRow(id)
        Return ReemplazaCampos(dr, texto, prefijo, sufijo)
    End Function

    ''' <summary>Sustituye en el texto que se pasa como argumento los parámetros con el formato {nombre del campo} por el valor del campo en el registro en curso</summary>
    ''' <param name="codigo">Código del registro a tratar. Si no se indica se toma el registro en curso (FilaActual)</param>
    ''' <param name="texto">Texto que se va a tratar. Puede contener los prefijos Now y eSqlE seguido de punto y un formato de fecha</param>
    ''' <param name="prefijo">Prefijo a identificar en el texto que se pasa. </param>
    ''' <param name="sufijo">Sufijo a identificar en el texto que se pasa</param>
    ''' <returns>Devuelve el texto que se pasó con los parámetros sustituidos</returns>
    Public Function ReemplazaCampos(codigo As String, texto As String, Optional prefijo As String = "{maestro:", Optional sufijo As String = "}") As String
        Dim dr As DataRow = DataRow(codigo)
        Return ReemplazaCampos(dr, texto, prefijo, sufijo)
    End Function

    ''' <summary>Sustituye en el texto que se pasa como argumento los parámetros con el formato {nombre del campo} por el valor del campo en el registro en curso</summary>
    ''' <param name="dr">Código del registro a tratar. Si no se indica se toma el registro en curso (FilaActual)</param>
    ''' <param name="texto">Texto que se va a tratar. Puede contener los prefijos Now y eSqlE seguido de punto y un formato de fecha</param>
    ''' <param name="prefijo">Prefijo a identificar en el texto que se pasa. </param>
    ''' <param name="sufijo">Sufijo a identificar en el texto que se pasa</param>
    ''' <returns>Devuelve el texto que se pasó con los parámetros sustituidos</returns>
    Public Function ReemplazaCampos(dr As DataRow, texto As String, Optional prefijo As String = "{maestro:", Optional sufijo As String = "}") As String
        ' Only the default prefix is rewritten, to "{" plus NombreMaestroSingular plus ":". A
        ' prefix passed by the caller is used as given.
        If prefijo = "{maestro:" Then prefijo = "{" & NombreMaestroSingular & ":"

        Dim tex As String = STR_TextoEntreTexto(texto, prefijo, sufijo, 0)
        ' When no placeholder is found, the text is returned unchanged without going to the
        ' database.
        If tex = "" Then Return texto

        ReemplazarCamposEntreTexto(texto, dr, Database.TipoConexion, prefijo, sufijo, False)

        Return texto
    End Function

    ''' <summary>Devuelve el código original (origen) a partir de un código interno o alternativo</summary>
    ''' <param name="tipo">Tipo de código alternativo a buscar</param>
    ''' <param name="codAlternativo">Código alternativo a buscar</param>
    Public Function CodigoOrigen(ByVal tipo As String, ByVal codAlternativo As String) As String
        Return Conexion.CodigosAlternativos.CodigoOrigen(NombreMaestro, tipo, codAlternativo)
    End Function

    ''' <summary>Devuelve el código alternativo a partir de un código origen</summary>
    ''' <param name="tipo">Tipo de código alternativo a buscar</param>
    ''' <param name="codOrigen">Código origen a buscar</param>
    Public Function CodigoAlternativo(ByVal tipo As String, ByVal codOrigen As String) As String
        Return Conexion.CodigosAlternativos.CodigoAlternativo(NombreMaestro, tipo, codOrigen)
    End Function

    Public ReadOnly Property CamposListaDefecto() As String
        Get
            Dim cam As String = _PermisosMaestro.camposListaDefecto

            ' The user's permission list wins unless it is empty or "*". After that comes the
            ' master's default list, and "*" as the last resort.
            If cam = "" Or cam = "*" Then
                cam = CamposListaDefectoEvdebexMaestro

                If cam = "" Then cam = "*"
            End If

            Return cam
        End Get
    End Property

    Public ReadOnly Property FechaCargaDatos() As Date
        Get
            Return _FechaCargaDatos
        End Get
    End Property

    Public ReadOnly Property Conexion() As __Conexion
        Get
            Return _Conexion
        End Get
    End Property

    Public Property DescripcionMaestro() As String
        Get
            ' Falls back to the master name when no description has been set.
            If _DescripcionMaestro = "" Then
                Return NombreMaestro
            Else
                Return _DescripcionMaestro
            End If
        End Get
        Set(ByVal Value As String)
            _DescripcionMaestro = Value
        End Set
    End Property


    Public ReadOnly Property SQL() As SL.__DB.__SQL
        Get
            Return Database.SQL
        End Get
    End Property

    Public Function EntreComillas(ByVal texto As String) As String
        Return SQL.PonComillas(texto)
    End Function


    ''' <summary>Le asigna a un maestro con códigos de dos o más campos un valor de orden a cada registro</summary>
    ''' <param name="CodigosMenosUno">Lista de varios maestros (pero no todos) separados por comas</param>
    ''' <param name="RespCondicionMenosUno">Parámetro de retorno (valor asignado por referencia). Devuelve la condición que se va a utilizar para asignarle el valor de orden. Se utiliza para evitar repetirla fuera de la función.</param>
    ''' <returns>True si se ha realizado correctamente. False en caso contrario.</returns>
    ''' <remarks>En la lista de CodigosMenosUno debe estar todos menos uno. El que no esté es el que se va a ordenar. Para utilizar DimeCodigoOrden sólo es necesario pasar los valores
    '''          de la lista, por ejemplo: m.AsignarOrden(x.Codigo1 & "," & x.Codigo2)
    ''' Utiliza el campo definido en la propiedad CampoOrden. El valor inicial es 1. </remarks>
    Public Function AsignarOrden(ByVal CodigosMenosUno As String, Optional ByRef RespCondicionMenosUno As String = "") As Boolean
        ' Renumbers every record of one group consecutively from 1, keeping their current relative
        ' sequence.
        If CampoOrden = "" Then Throw New Exception("No se ha definido el campoOrden en el maestro")

        Dim NumeroCodigos As Integer = CamposCodigo.GetUpperBound(0) + 1
        Dim trozos() As String = CodigosMenosUno.Split(",")

        ' The condition takes the first N-1 code fields from the comma list, so CodigosMenosUno
        ' needs at least N-1 parts. RespCondicionMenosUno is appended to, so callers should pass
        ' it empty.
        If NumeroCodigos > 1 Then
            For i As Integer = 0 To NumeroCodigos - 2
                If RespCondicionMenosUno <> "" Then RespCondicionMenosUno &= " AND "
                RespCondicionMenosUno &= CamposCodigo(i) & "=" & SQL.PonComillas(trozos(i))
            Next
        Else
            Throw New Exception("La ordenación solo tiene sentido en maestros con más de un campo código")
        End If

        ' Ordenar cada cliente un número correlativo desde 1
        Dim CampoCodigo As String = CamposCodigo(CamposCodigo.GetUpperBound(0))
        Dim CampoCodigoYOrden As String = CampoCodigo & "," & CampoOrden
        Dim OrdenYcodigo As String = CampoOrden & "," & CampoCodigo

        ' Sorting by current order and then by code keeps the existing sequence and breaks ties by
        ' code. Example: orders 0, 2, 2, 5 become 1, 2, 3, 4.
        Dim dt As DataTable = DataTable(CampoCodigoYOrden, RespCondicionMenosUno, OrdenYcodigo, False, False)
        ' A Nothing result still returns True.
        If Not dt Is Nothing Then
            Dim o As Integer = 0
            For Each row As DataRow In dt.Rows
                o += 1

                Dim codigo As String = row(0).ToString
                Dim ordenActual As Integer = Database.A_Integer(row(1))
                ' Only rows whose order actually changes are written.
                If ordenActual <> o Then
                    ' The full key is the group codes followed by this record's code.
                    Actualizar(CodigosMenosUno & "," & codigo, {CampoOrden}, {o}, Nothing, "", False, False, True)
                End If
            Next
        End If

        Return True
    End Function

    ''' <summary>
    ''' Moves a record one position up or down within its group by swapping order values with the
    ''' adjacent record. It returns False and swaps nothing when the master has no order field or
    ''' the move is not possible.
    ''' </summary>
    Private Function CambiarOrden(codigo As String, reducirOrden As Boolean) As Boolean
        If CampoOrden = "" Then Return False

        Dim incrementa As Integer
        If reducirOrden = True Then
            incrementa = -1
        Else
            incrementa = 1
        End If

        ' Asignarle orden nuevo
        Dim CodigosSinUltimo As String = ""
        ' Every comma-separated part except the last identifies the group to reorder, and the last
        ' part is the record within it. Example: "C1,7" gives group "C1" and record "7".
        Dim sCod() As String = codigo.Split(",")
        For k As Integer = 0 To sCod.GetUpperBound(0) - 1
            If CodigosSinUltimo <> "" Then CodigosSinUltimo &= ","
            CodigosSinUltimo &= sCod(k)
        Next
        Dim ultimoCodigo As String = sCod(sCod.GetUpperBound(0))

        Dim Condicion As String = ""
        ' AsignarOrden first renumbers the group to 1..n. That way ordenAntiguo plus or minus 1
        ' addresses the adjacent record, and no row already holds -1 before the swap.
        If AsignarOrden(CodigosSinUltimo, Condicion) = True Then
            If Condicion = "" Then
                Throw New Exception("Condición incorrecta al asignar orden")
            End If

            Dim ordenAntiguo As Integer = Database.A_Integer(ValorCampo(codigo, CampoOrden, False))

            ' Reducing needs a position above 1, because order 1 is already first. Increasing only
            ' needs a positive order; a missing next record is caught by the first UPDATE.
            If (reducirOrden = True And ordenAntiguo > 1) Or (reducirOrden = False And ordenAntiguo > 0) Then ' AsignarOrden debe estar basado en 1ro=1, 2do=2 , ...

                ' Cambiar orden del otro
                Dim consulta As String = "UPDATE " & Tabla & " SET " & CampoOrden & "=-1 WHERE " & Condicion & " AND " & CampoOrden & "=" & Format(ordenAntiguo + incrementa)
                ' No affected rows means there is no neighbour in that direction, e.g. increasing
                ' the last record of the group. Nothing has been changed yet, so False is returned
                ' and the table is left as it was.
                If Database.EjecutarSql(consulta, False) <> 0 Then
                    consulta = "UPDATE " & Tabla & " SET " & CampoOrden & "=" & Format(ordenAntiguo + incrementa) & " WHERE " & Condicion & " AND " & CampoOrden & "=" & Format(ordenAntiguo)
                    Database.EjecutarSql(consulta, False)

                    ' Asignarle orden a este
                    consulta = "UPDATE " & Tabla & " SET " & CampoOrden & "=" & Format(ordenAntiguo) & " WHERE " & Condicion & " AND " & CampoOrden & "=-1"
                    Database.EjecutarSql(consulta, False)
                    ' The table was changed with direct SQL statements, so cached data is cleared.
                    BorrarCaches()

                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Public Function ReducirOrden(ByVal Codigo As String) As Boolean
        Return CambiarOrden(Codigo, True)
    End Function

    Public Function AumentarOrden(ByVal Codigo As String) As Boolean
        Return CambiarOrden(Codigo, False)
    End Function


#Region "Permisos de edición"

    ''' <summary>
    ''' Reads the flag for one action from the permissions set through AsignarPermisos.
    ''' </summary>
    Public ReadOnly Property TienePermiso(Tipo As Acciones, Optional WinDarMensajeSiNoLoTiene As Boolean = False) As Boolean
        Get
            Dim ok As Boolean

            Select Case Tipo
                Case Acciones.Ver
                    ok = _PermisosMaestro.ver

                Case Acciones.Crear
                    ok = _PermisosMaestro.crear

                Case Acciones.Actualizar
                    ok = _PermisosMaestro.actualizar

                Case Acciones.Anular
                    ok = _PermisosMaestro.anular

                Case Acciones.Borrar
                    ok = _PermisosMaestro.borrar

                Case Acciones.Activar
                    ok = _PermisosMaestro.activar

                Case Acciones.VerVinculos
                    ok = _PermisosMaestro.verVinculos

                Case Acciones.CrearVinculos
                    ok = _PermisosMaestro.crearVinculos

                Case Acciones.BorrarVinculos
                    ok = _PermisosMaestro.borrarVinculos

                Case Acciones.Copiar
                    ok = _PermisosMaestro.copiar

                Case Acciones.Imprimir
                    ok = _PermisosMaestro.imprimir
                ' An action without a case here raises an error in the user's language instead of
                ' returning False.
                Case Else
                    If Idioma = "en" Then
                        Throw (New Exception("Action type not defined: " & Tipo.ToString))
                    Else
                        Throw (New Exception("No se ha definido el tipo de acción: " & Tipo.ToString))
                    End If
            End Select

            ' The message is shown only when requested. The result is False either way.
            If ok = False And WinDarMensajeSiNoLoTiene = True Then
                If Idioma = "en" Then
                    MsgBox("Not allowed" & vbNewLine & vbNewLine &
                           "·Master: " & NombreMaestro & vbNewLine &
                           "·Action: " & Tipo.ToString & vbNewLine & vbNewLine & vbNewLine & vbNewLine &
                           "(Permissions are activated by your app administrator in your company)", MsgBoxStyle.OkOnly, NombreMaestro)
                Else
                    MsgBox("No tiene permisos" & vbNewLine & vbNewLine &
                           "·Maestro: " & NombreMaestro & vbNewLine &
                           "·Acción: " & Tipo.ToString & vbNewLine & vbNewLine & vbNewLine & vbNewLine &
                           "(Los permisos son otorgados por el administrador del sistema en su empresa)", MsgBoxStyle.OkOnly, NombreMaestro)
                End If
            End If

            Return ok
        End Get
    End Property

#End Region

    Public ReadOnly Property NombreMaestro() As String
        Get
            Return _NombreMaestro
        End Get
    End Property

    Public ReadOnly Property DD() As EstructuraDatosMaestros
        Get
            Return _masterData
        End Get
    End Property

    Public ReadOnly Property CampoObservaciones() As String
        Get
            Return _masterData.CampoObservaciones
        End Get
    End Property

    Public ReadOnly Property CampoId() As String
        Get
            Return _masterData.CampoId
        End Get
    End Property

    Public ReadOnly Property CampoCodigo(Optional ConAliasTabla As Boolean = False) As String
        Get
            If _masterData.CamposCodigo = "" Then Return ""
            If ConAliasTabla = True Then
                Dim a As String = AliasTabla(True).Trim

                If a = "" Then
                    Return _masterData.CamposCodigo
                Else
                    ' The alias is placed before every code field. Example: alias "c" and fields
                    ' "Cod1,Cod2" give "c.Cod1,c.Cod2".
                    Return a & _masterData.CamposCodigo.Trim.Replace(",", "," & a)
                End If
            Else
                Return _masterData.CamposCodigo
            End If
        End Get
    End Property


    ''' <summary>Devuelve el siguiente código libre de un maestro</summary>
    ''' <param name="Filtro">Condición que identifica un trozo del maestro</param>
    ''' <param name="RespCampo">[Obsoleto] Utilizar propiedad CampoCodigoDefectoEnNuevoDevueltoPorNuevoCodigo()</param>
    ''' <remarks>
    ''' 'Ej.xx = m.NuevoCodigo(,x.CampoCodigoDefectoEnNuevoDevueltoPorNuevoCodigo)
    ''' Ej.: m.NuevoCodigo("Cliente=" & Cliente)
    ''' </remarks>
    Public Function NuevoCodigo(Optional ByVal Filtro As String = "", Optional ByRef RespCampo As String = "") As String
        ' Masters without a code field get an empty string.
        If CampoCodigo = "" Then Return ""

        ' Sorted descending by code, the first row holds the highest existing code within the
        ' filter. The row-level condition is left out: the new code must follow every record,
        ' including those this user does not see.
        Dim orden As String = "{CampoCodigo} DESC"
        _ReemplazarCamposMaestro(Filtro, orden)
        Dim dt As DataTable = CalculaDT(String.Join(",", CamposCodigo), Tabla, Filtro, , orden)

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim row As DataRow = dt.Rows(0)
            Dim numColumnas As Integer = dt.Columns.Count
            ' The last code field is found by name, since the name and Id columns may follow it.
            Dim columCodigo As Integer = dt.Columns.IndexOf(CamposCodigo(CamposCodigo.GetUpperBound(0)))

            ' Preparar el próximo código
            Dim Codigo As String = row(columCodigo).ToString
            RespCampo = dt.Columns(columCodigo).ColumnName

            Return STR_IncrementaCodigo(Codigo)
        Else
            ' Returned when no record matches the filter, including an empty table. RespCampo is
            ' left unchanged in that case.
            Return "000001"
        End If
    End Function

    Public ReadOnly Property CampoNombre(Optional ConAliasTabla As Boolean = False) As String
        Get
            If _masterData.CampoNombre = "" Then Return ""
            If ConAliasTabla = True Then
                Return AliasTabla(True) & _masterData.CampoNombre
            Else
                Return _masterData.CampoNombre
            End If
        End Get
    End Property

    Public ReadOnly Property CampoFechaAnulacion(Optional ConAliasTabla As Boolean = False) As String
        Get
            If _masterData.CampoFechaAnulacion = "" Then Return ""
            If ConAliasTabla = True Then
                Return AliasTabla(True) & _masterData.CampoFechaAnulacion
            Else
                Return _masterData.CampoFechaAnulacion
            End If
        End Get
    End Property

    Public ReadOnly Property CampoUsuarioAnulacion(Optional ConAliasTabla As Boolean = False) As String
        Get
            If _masterData.CampoUsuarioAnulacion = "" Then Return ""
            If ConAliasTabla = True Then
                Return AliasTabla(True) & _masterData.CampoUsuarioAnulacion
            Else
                Return _masterData.CampoUsuarioAnulacion
            End If
        End Get
    End Property

    Public ReadOnly Property CampoFechaCrea(Optional ConAliasTabla As Boolean = False) As String
        Get
            If _masterData.CampoFechaCrea = "" Then Return ""
            If ConAliasTabla = True Then
                Return AliasTabla(True) & _masterData.CampoFechaCrea
            Else
                Return _masterData.CampoFechaCrea
            End If
        End Get
    End Property

    Public ReadOnly Property CampoUsuarioCrea(Optional ConAliasTabla As Boolean = False) As String
        Get
            If _masterData.CampoUsuarioCrea = "" Then Return ""
            If ConAliasTabla = True Then
                Return AliasTabla(True) & _masterData.CampoUsuarioCrea
            Else
                Return _masterData.CampoUsuarioCrea
            End If
        End Get
    End Property

    Public ReadOnly Property CampoFechaModifica(Optional ConAliasTabla As Boolean = False) As String
        Get
            If _masterData.CampoFechaModifica = "" Then Return ""
            If ConAliasTabla = True Then
                Return AliasTabla(True) & _masterData.CampoFechaModifica
            Else
                Return _masterData.CampoFechaModifica
            End If
        End Get
    End Property

    Public ReadOnly Property CampoUsuarioModifica(Optional ConAliasTabla As Boolean = False) As String
        Get
            If _masterData.CampoUsuarioModifica = "" Then Return ""
            If ConAliasTabla = True Then
                Return AliasTabla(True) & _masterData.CampoUsuarioModifica
            Else
                Return _masterData.CampoUsuarioModifica
            End If
        End Get
    End Property

    Public ReadOnly Property AliasTabla(Optional ConPunto As Boolean = False) As String
        Get
            If _masterData.AliasTabla = "" Then
                Return ""
            ElseIf ConPunto = True Then
                Return _masterData.AliasTabla & "."
            Else
                Return _masterData.AliasTabla
            End If
        End Get
    End Property

    Public ReadOnly Property Base() As __Conexion.BasesDeDatos
        Get
            Return _base
        End Get
    End Property

    Public ReadOnly Property Tabla() As String
        Get
            Return _masterData.Tabla
        End Get
    End Property

    ''' <summary> Devuelve una lista de códigos separados por el separador (coma por defecto) a partir de las condiciones del filtro </summary>
    ''' <param name="filtro">Condición. Ej.: Cliente = 3</param>
    ''' <param name="campo">Campo a devolver. Ej.: "{CampoCodigo}". Por defecto se utiliza {CampoCodigo}</param>
    ''' <param name="separador">Separados a utilizar. Por defecto es la coma</param>
    ''' <param name="numeroValores">Parámetro de retorno (valor asignado por referencia). Número de valores devueltos</param>
    ''' <returns>Lista de valores</returns>
    Public Function DimeListaValoresSql(filtro As String, Optional ByVal campo As String = "{CampoCodigo}", Optional ByVal separador As String = ",", Optional ByRef numeroValores As Integer = 0) As String
        Dim a As String

        numeroValores = 0

        ' Only the exact literal "{CampoCodigo}" is replaced, by the code field or fields with the
        ' table alias.
        If campo = "{CampoCodigo}" Then
            campo = AliasTabla(True) & CampoCodigo
        End If

        a = "SELECT " & campo & " FROM " & Tabla & " " & AliasTabla(False)

        If filtro <> "" Then
            a &= " WHERE " & filtro
        End If

        Dim dt As DataTable = Database.DataTable(a, Nothing, "Table", False)
        ' When the query yields no table, the result is "" and numeroValores stays 0.
        If dt Is Nothing Then Return ""

        Dim nombreCampo As String = dt.Columns(0).ColumnName
        ' Columns built from expressions may come back unnamed. The requested field is used
        ' instead, cut at the alias dot, so FormatoSql can look up its type.
        If nombreCampo = "" Then
            nombreCampo = campo
            If InStr(nombreCampo, ".") > 0 Then VCad(nombreCampo, ".")
        End If

        Dim lista As String = ""
        For Each row As DataRow In dt.Rows
            ' numeroValores doubles as the first-item flag, so the separator only goes between
            ' values.
            If numeroValores > 0 Then lista &= separador
            lista &= FormatoSql(nombreCampo, row(0))
            numeroValores += 1
        Next

        Return lista
    End Function

    ''' <summary>Obtiene una condición</summary>
    ''' <param name="campos">Campos. Salida. Devuelve los mismos campos que se pasaron en el argumento menos los que forman parte de la condición. Si se necesitan se deben
    ''' </param>
    ''' <param name="valores">Valores. Salida. Devuelve los mismos valores que se pasaron en el argumento menos los que forman parte de la condición. Si se necesitan se deben</param>
    ''' <param name="tablaPrefijo">Prefijo a utilizar. Ej. "T1"</param>
    ''' <param name="camposCodigoForzados">Permite obligar a utilizar unos campos específicos para formar la condición. Si no se indica se utiliza el campo códigi o códigos del maestro</param>
    ''' <param name="eliminarCamposCodigo">Indica si los campos que se utilizan para generar la condición se eliminan de la lista de campos que se pasó como argumento. Por defecto es así. </param>
    ''' <remarks>Los campos pasados deben coincidir con los campos código del maestro</remarks>
    Public Function DimeCondicion(ByRef campos As String(), ByRef valores As Object(), ByVal tablaPrefijo As String, Optional camposCodigoForzados As String() = Nothing, Optional eliminarCamposCodigo As Boolean = True) As String
        Dim res As String
        Dim valoresSql As String(), v As String

        ' A prefix without a trailing dot gets one, so "T1" and "T1." give the same result.
        If tablaPrefijo <> "" AndAlso tablaPrefijo.Substring(tablaPrefijo.Length - 1) <> "." Then tablaPrefijo &= "."
        If camposCodigoForzados Is Nothing Then camposCodigoForzados = CamposCodigo

        ' "0=1" matches no rows. An update or delete built on an incomplete key then touches
        ' nothing instead of the whole table.
        If camposCodigoForzados Is Nothing OrElse campos Is Nothing OrElse valores Is Nothing Then
            Return "0=1"
        Else
            res = ""
            ' Values are formatted by their column types in the table schema, before any field is
            ' removed from the arrays.
            valoresSql = Database.CV_Formatear(Tabla, campos, valores, DtSchema)

            For i As Integer = 0 To camposCodigoForzados.GetUpperBound(0)
                v = camposCodigoForzados(i).ToUpper

                Dim capturado As Boolean = False
                For j As Integer = campos.GetUpperBound(0) To 0 Step -1
                    ' Field names are compared case-insensitively. The condition uses the spelling
                    ' passed in campos.
                    If v = campos(j).ToUpper Then
                        capturado = True

                        If res <> "" Then res &= " AND "
                        res &= tablaPrefijo & campos(j) & "=" & valoresSql(j)

                        ' campos and valores are ByRef. With removal on, the caller gets back only
                        ' the non-key fields and their values.
                        If eliminarCamposCodigo Then
                            campos = campos.Array_RemoveAt(j)
                            valores = valores.Array_RemoveAt(j)
                            valoresSql = valoresSql.Array_RemoveAt(j)
                        End If

                        Exit For
                    End If
                Next

                ' Every code field must appear in campos. If one is missing, the whole condition
                ' falls back to "0=1", even if earlier fields matched.
                If capturado = False Then
                    ' No se ha capturado el cod. Esto quiere decir que la condición no se ha formado correctamente o que no todos los campos del código se han pasado como parámetro
                    ' O que no se encuentra ese campo (posiblemente mal escrito en la cof o en el prg
                    Return "0=1"
                End If
            Next

            Return res
        End If
    End Function

    ''' <summary>Obtiene una condición</summary>
    ''' <param name="campos">Campos. Salida. Devuelve los mismos campos que se pasaron en el argumento menos los que forman parte de la condición. Si se necesitan se deben
    ''' </param>
    ''' <param name="valores">Valores. Salida. Devuelve los mismos valores que se pasaron en el argumento menos los que forman parte de la condición. Si se necesitan se deben</param>
    ''' <param name="colocarAlias">Indica si a cada campo de la condición se le coloca el alias de la tabla (True) o no (False). Ej. Es cierto para un filtro. No lo necesita para un borrado.</param>
    ''' <param name="camposCodigoForzados">Permite obligar a utilizar unos campos específicos para formar la condición. Si no se indica se utiliza el campo códigi o códigos del maestro</param>
    ''' <param name="eliminarCamposCodigo">Indica si los campos que se utilizan para generar la condición se eliminan de la lista de campos que se pasó como argumento. Por defecto es así. </param>
    ''' <remarks>Los campos pasados deben coincidir con los campos código del maestro</remarks>
    Public Function DimeCondicion(ByRef campos As String(), ByRef valores As Object(), Optional ByVal colocarAlias As Boolean = False, Optional camposCodigoForzados As String() = Nothing, Optional eliminarCamposCodigo As Boolean = True) As String
        Dim a As String

        If colocarAlias Then
            a = AliasTabla(True)
        Else
            a = ""
        End If

        Return DimeCondicion(campos, valores, a, camposCodigoForzados, eliminarCamposCodigo)
    End Function

    ReadOnly Property Condicion(codigo As String, tablaPrefijo As String) As String
        Get
            If tablaPrefijo <> "" AndAlso tablaPrefijo.Substring(tablaPrefijo.Length - 1) <> "." Then
                tablaPrefijo &= "."
            End If

            ' Tabs are accepted as separators in the same way as commas.
            codigo = codigo.Replace(vbTab, ",")

            Dim resp As String = ""
            For Each campo As String In CamposCodigo
                If resp <> "" Then resp &= " AND "

                ' Each code field takes the next part of codigo, in the order of CamposCodigo.
                Dim v As String = VCad(codigo, ",")

                If tablaPrefijo <> "" Then resp &= tablaPrefijo
                Dim dataType As SL.Datos.TiposBasicos
                Database.Info.DimeDataType(Tabla, campo, dataType, 0, DtSchema, "", 0, 0, False, False, False, False)
                ' Each value is formatted according to the column's type in the table schema.
                resp &= campo & "=" & Database.SQL.FormateaValor(v, dataType)
            Next

            If String.IsNullOrWhiteSpace(resp) = True Then
                ' A master with no code fields yields a condition that matches nothing.
                Return "(0=1)"
            Else
                Return resp
            End If
        End Get
    End Property

    Public Function FormatoSql(campo As String, valor As Object) As String
        Return Database.FormatoSql(Tabla, campo, valor, DtSchema)
    End Function

End Class
