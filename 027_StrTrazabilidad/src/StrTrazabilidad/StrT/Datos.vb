' Helpers shared by the traceability screens: configuration flags, date-token substitution and
' date conversions, single-row queries, bulk field changes with logging, launching an external
' program, and XML import. It also defines the inventory master, whose line deletions recalculate
' stock balances, and the warehouse and KJ entry points. The KJ import reads weighings from a
' separate SQL Server database, turns each row into a received element, and marks the source row
' with SortGroup='I' so later runs skip it. Errors are usually shown through Util.MostrarError,
' and the function then returns an empty or False value.
Imports System.Windows.Forms
Imports SW

Namespace StrTrazabilidad.StrT
Partial Public Class Datos

''' <summary>
''' Turns the "AlbVFijarAgente" parameter into an agent code. Any true-like value gives the current
''' user, and any false-like or empty value gives "". Any other value is returned exactly as
''' configured, so a parameter set to an agent code fixes that agent. Matching uses the trimmed,
''' upper-cased text, but the untrimmed value is what gets returned.
''' </summary>
Public Shared Function AgenteFijo() As String
    Dim RespAgente = ModGlobal._ST.Core.ParametroConfiguracion("AlbVFijarAgente")
    Select Case RespAgente.Trim.ToUpper
        Case "-1", "1", "T", "V", "TRUE", "VERDADERO", "SI", "S", "SÍ"
            RespAgente = ModGlobal._ST.Usuario
        Case "", "0", "FALSE", "FALSO", "F"
            RespAgente = ""
        Case Else
    End Select
    AgenteFijo = RespAgente
End Function

''' <summary>
''' Replaces every date token in texto. "{NOW}" becomes today's short date, and "{NOW:fmt}" or "{NOW
''' fmt}" becomes Now formatted with fmt. For example "{NOW:yyyyMMdd}" is looked up as "yyyyMMdd"
''' and the whole token is replaced. The loop repeats until the prefix is gone, or until a prefix
''' has no matching token to replace.
''' </summary>
Public Shared Function ReemplazaFecha(ByVal texto As String, _
                                      Optional ByVal prefijo As String = "{NOW", _
                                             Optional ByVal sufijo As String = "}") As String

    Dim pos As Integer
    Dim F As String
    Dim Buscar As String
    Dim Valor As String
    While True
        pos = InStr(texto, prefijo)
        If pos <= 0 Then Exit While
        F = StrExtensiones.Extensiones.STR_TextoEntreTexto(texto, prefijo, sufijo)
        ' No text between prefix and suffix: either the token is the bare "{NOW}" or the suffix is
        ' missing. In the second case, exiting is the only way out of the loop.
        If F = "" Then
            If InStr(texto, prefijo & sufijo) <= 0 Then Exit While
            'PARA EL CASO {Now}
            texto = texto.Replace(prefijo & sufijo, Format(Now, "d"))
        Else
            Buscar = F
            ' An optional leading colon separates the prefix from the format. It is dropped so the
            ' rest is used as the format string.
            If Buscar.Substring(0, 1) = ":" Then
                Buscar = Buscar.Substring(1)
            End If
            Select Case Buscar
                Case "JUL"
                    ' Day number from DiaJuliano, padded to three digits, so day 5 gives "005".
                    Valor = Format(SL.Datos.Fecha.DiaJuliano(Now), "000")
                Case "y"
                    ' Last digit of the year only: a two-digit year "24" becomes "4".
                    Valor = Format(Now, "yy").Substring(1)
                Case Else
                    Valor = Format(Now, Buscar)
            End Select
            ' Replaces every occurrence of this exact token at once, so repeated identical tokens
            ' take one pass.
            texto = texto.Replace(prefijo & F & sufijo, Valor)
        End If
    End While
    Return texto
End Function

''' <summary>
''' Returns the first row of the query result. It returns Nothing when the query yields no table, no
''' rows, or throws; in the last case the error is also shown.
''' </summary>
Public Shared Function DimeDataRow(SSQL As String) As DataRow
    Dim RS As DataTable
    Try
        RS = _Sesion.Db.DataTable(SSQL)
        If RS Is Nothing OrElse RS.Rows.Count = 0 Then Return Nothing
        DimeDataRow = RS.Rows(0)
    Catch ex As Exception
        Util.MostrarError(ex)
        Return Nothing
    End Try
End Function

''' <summary>
''' Delegates the bulk change of Campo over the selected rows to the session database. A log entry
''' is written only when at least one record changed. If the call throws before returning, cont is
''' still 0, so the caller gets 0.
''' </summary>
Public Shared Function CambiarSeleccion(ByVal Seleccion As DataTable, _
                                        ByVal Tabla As String, ByVal Campo As String, _
                                         Optional ByVal DenominacionCampo As String = "", _
                                         Optional ByVal ConfirmarCambio As Boolean = False, _
                                         Optional ByVal ValorDado As String = "", _
                                         Optional ByVal ValorDefecto As String = "", _
                                         Optional ByVal CampoId As String = "ID", _
                                         Optional ByVal LInfo As Windows.Forms.Label = Nothing) As Integer
    Dim cont As Integer
    Try
        cont = _Sesion.Db.CambiarValorCampo(Seleccion, Tabla, Campo,
                                            DenominacionCampo, ConfirmarCambio, ValorDado, ValorDefecto, CampoId, LInfo)
        ' The log records the number of selected rows (e.g. "5REG"), not the count returned by the
        ' change.
        If cont > 0 Then _ST.Log.Registrar(Tabla, Seleccion.Rows.Count.ToString & "REG", "CAMBIAR", _ST.Usuario, "CAMPO=" & Campo)
        Return cont
    Catch ex As Exception
        Util.MostrarError(ex)
        Return cont
    End Try
End Function

''' <summary>
''' Launches the external executable, taken from the "RutaScic" folder or a fixed default path. It
''' returns True only when the file exists and Shell runs without error; every other path falls
''' through and returns False.
''' </summary>
Public Shared Function EjecutarScic(ByVal Parametro As String) As Boolean
    Dim Ruta As String
    Try
        Ruta = _ST.Core.ParametroConfiguracion("RutaScic")
        If Ruta = "" Then
            Ruta = "C:\ARCHIVOS DE PROGRAMA\SCIC\" & "GUADALIX.EXE"
        Else
            Ruta &= "\" & "GUADALIX.EXE"
        End If
        If IO.File.Exists(Ruta) Then
            ' Session identity arguments are added only when a Parametro is given; with an empty
            ' one the program starts with no arguments.
            If Parametro <> "" Then
                Ruta &= " /USUARIO='" & _ST.Usuario & "'"
                Ruta &= " /PERFIL=" & _ST.Core.Identificacion.Perfil
                Ruta &= " /PUESTO=" & _ST.Core.Puesto
                Ruta &= " /EMPRESA=" & _ST.Core.Sistema.Empresa.Codigo
                Ruta &= " /DELEGACION=" & _ST.Core.Sistema.Empresa.Delegacion
                Ruta &= " " & Parametro
            End If
            Shell(Ruta, AppWinStyle.NormalFocus)
            Return True
        End If
    Catch ex As Exception
        Util.MostrarError(ex)
    End Try
End Function

''' <summary>
''' A partir de una listsa d electura, devuelve el código SQL para lanzar la selección con Likes
''' </summary>
Public Shared Function Filtro(ByVal CamposFiltro As String) As String
    ' Builds an OR chain of LIKE clauses, one per non-blank comma-separated field. For example "
    ' Nombre, ,Codigo" gives "Nombre LIKE '@@V@@' OR Codigo LIKE '@@V@@'". The literal @@V@@ is
    ' never substituted here.
    Dim Vals(), V As String, RespPart As String
    Try
        If CamposFiltro = "" Then Return ""
        Vals = CamposFiltro.Split(",")
        RespPart = ""
        For Each V In Vals
            V = V.Trim
            If V <> "" Then
                If RespPart <> "" Then RespPart &= " OR "
                RespPart &= V & " LIKE '@@V@@'"
            End If
        Next
        Return RespPart
    Catch ex As Exception
        Util.MostrarError(ex)
        Return ""
    End Try
End Function

''' <summary>
''' Converts a date to its OLE Automation day count and subtracts the constant 36111. A date whose
''' count is 36112 therefore gives 1, and earlier dates give zero or negatives. If an error is
''' shown, the function returns 0.
''' </summary>
Public Shared Function DimeNumeroFecha(ByVal Fecha As Date) As Integer
    Try
        DimeNumeroFecha = Fecha.ToOADate - 36111
    Catch ex As Exception
        Util.MostrarError(ex)
    End Try
End Function

''' <summary>
''' Rebuilds a date from fixed character positions. The positions of "yyyy", "dd" and "MM" in
''' FormatoINI are used as offsets into TextoFecha. For example "20240315" with "yyyyMMdd" takes day
''' "15" at 7, month "03" at 5 and year "2024" at 1. These are joined as "15/03/2024" and then
''' reformatted with FormatoFin.
''' </summary>
Public Shared Function TransformaFecha(ByVal TextoFecha As String, _
                                        ByVal FormatoINI As String, _
                                        ByVal FormatoFin As String) As String
    Dim PosA As Integer, PosM As Integer, PosD As Integer
    Dim Ani As String, Mes As String, Dia As String, SFec As String
    Dim RespFecha As Date
    Try
        PosA = InStr(FormatoINI, "yyyy")
        PosD = InStr(FormatoINI, "dd")
        PosM = InStr(FormatoINI, "MM")
        ' All three markers are required; a format without any one of them is reported and gives
        ' "".
        If PosA > 0 And PosD > 0 And PosM > 0 Then
            Dia = Mid(TextoFecha, PosD, 2)
            Mes = Mid(TextoFecha, PosM, 2)
            Ani = Mid(TextoFecha, PosA, 4)
            SFec = Dia & "/" & Mes & "/" & Ani
            ' The dd/MM/yyyy string is validated and converted by IsDate and the implicit
            ' conversion, which follow the current culture's date rules.
            If IsDate(SFec) Then
                RespFecha = SFec
                Return Format(RespFecha, FormatoFin)
            Else
                MsgBox("No reconozco la fecha: " & SFec & "(" & TextoFecha & "->" & FormatoINI & ")")
            End If
        Else
            MsgBox("Error al transformar fecha: " & TextoFecha & " Formato incorrecto:" & FormatoINI)
        End If
        Return ""
    Catch ex As Exception
        Util.MostrarError(ex)
        Return ""
    End Try
End Function

''' <summary>
''' Reads the XML file into a DataSet and imports it into DB. It returns True only when both steps
''' succeed; an empty file name returns False without any message.
''' </summary>
Friend Shared Function ImportarArchivoXml(ByRef DB As SW.__DB, ByVal Archivo As String) As Boolean
    Try
        If Archivo <> "" Then
            Dim DS As DataSet = DB.XML_ImportarArchivoDS(Archivo, "")
            If DS Is Nothing Then
                Util.MostrarError(New Exception("Error leyendo " & Archivo))
            Else
                If DB.DataSetImportarDatos(DS, Nothing, Nothing) Then
                    Return True
                End If
            End If
        End If
    Catch ex As Exception
        Util.MostrarError(ex)
    End Try
End Function

''' <summary>
''' Groups the warehouse masters; Inventarios is created on the same connection that is passed in.
''' </summary>
Friend Class __Almacen
    Public Inventarios As __Inventarios
    Sub New(Conexion As NorsaNia.__Conexion)
        Inventarios = New __Inventarios(Conexion)
    End Sub
End Class

''' <summary>
''' Inventory header master on the AL_Inventarios table. Its lines live in AL_InventariosLin, keyed
''' by Inventario and CodArticulo.
''' </summary>
Friend Class __Inventarios
    Inherits NorsaNia.__Maestro
    Sub New(Conexion As NorsaNia.__Conexion)
        MyBase.New(Conexion, "Inventarios", NorsaNia.__Maestro.Crear_DD("AL_Inventarios", "AL_IN", "Inventario",
                                                                      "", "Nombre") _
                   , "Almacenes")
    End Sub

    ''' <summary>
    ''' Opens the inventory form for a new record (id 0). NuevoId is set from the form only when the
    ''' dialog closes with OK.
    ''' </summary>
    Public Overrides Function WinPantallaNuevo(Optional ByRef NuevoId As Integer = -1,
                                               Optional ByRef CodigoNuevo As String = "",
                                               Optional ByVal Tabs() As String = Nothing,
                                               Optional ByVal CamposTab() As String = Nothing,
                                               Optional ByVal Filtro As String = "") As DialogResult

        Dim F As New XF_Inventario(0)
        Dim Dim_Result As DialogResult = F.ShowDialog()
        If Dim_Result = Windows.Forms.DialogResult.OK Then NuevoId = F.inventario
        Return Dim_Result

    End Function
    Public Overrides Function WinPantallaEditar(ByRef inventario As Integer, Optional ByVal Filtro As String = "") As DialogResult
        Dim F As New XF_Inventario(inventario)
        Return F.ShowDialog()
    End Function

    ''' <summary>
    ''' Inserts one inventory line. It returns True only when NuevoRegistro succeeds; otherwise the
    ''' result stays False.
    ''' </summary>
    Public Function NuevaLinea(ByVal inventario As Integer, ByVal codArticulo As String, ByVal unidades As Decimal, ByVal kg As Decimal, ByVal importe As Decimal) As Boolean
        Dim Campos() As String = {"Inventario", "CodArticulo", "Unidades", "kg", "Importe"}
        Dim Valores() As Object = {inventario, codArticulo, unidades, kg, importe}

        If _Sesion.Db.NuevoRegistro("AL_InventariosLin", Campos, Valores) Then
            NuevaLinea = True
        Else
        End If
    End Function
    ''' <summary>
    ''' Deletes one line and recalculates the stock balance for its article. Almacen and fecha are
    ''' read from the header before the delete, because ActualizarSaldos needs the warehouse and
    ''' date. The fecha read assumes the header exists and has a valid date.
    ''' </summary>
    Public Function BorrarLinea(inventario As Integer, codArticulo As String) As Boolean

        Dim Almacen = Me.ValorCampo(inventario, "Almacen").ToString
        Dim Fecha As Date = CDate(Me.ValorCampo(inventario, "fecha"))
        _Sesion.Db.EjecutarSql("DELETE FROM AL_InventariosLin WHERE Inventario=" & inventario.ToString _
                              & " AND CodArticulo=" & _Sesion.Db.SQL.PonComillas(codArticulo))
        'ACTUALIZACIÓN DEL SALDO DE LA LÍNEA BORRADA
        _ST.Core.Empresa.Almacen.PorSaldos.ActualizarSaldos(Almacen, codArticulo, Fecha)
        Return True
    End Function
    ''' <summary>
    ''' Deletes the lines one by one through BorrarLinea, so each article's balance is recalculated.
    ''' A False result becomes an exception, which stops the remaining deletions. A Nothing result
    ''' set is treated as no lines.
    ''' </summary>
    Public Function BorrarLineas(inventario As Integer) As Boolean
        Dim SSQL = "SELECT CodArticulo FROM AL_InventariosLin"
        SSQL &= " WHERE Inventario=" & inventario.ToString
        Dim RS As DataTable = Me._DB.DataTable(SSQL)
        Dim RowCod As DataRow
        Dim CodigoLinea As String
        If RS IsNot Nothing Then
            For Each RowCod In RS.Rows
                CodigoLinea = RowCod(0).ToString
                If BorrarLinea(inventario, CodigoLinea) Then
                Else
                    Throw New Exception("Error borrando línea de inventario " & inventario & " - " & CodigoLinea)
                End If
            Next
        End If
        Return True
    End Function

    ''' <summary>
    ''' Removes the lines, with their balance updates, before the header is deleted by the base
    ''' class.
    ''' </summary>
    Public Overrides Function Borrar(inventario As Integer) As Boolean
        If BorrarLineas(inventario) Then
            Return MyBase.Borrar(inventario)
        Else
        End If
    End Function

End Class

Partial Public Class Almacen
    ''' <summary>
    ''' Opens the warehouse list if the profile has ACCESS_ALMACEN permission. The "ALMACEN" tag
    ''' keeps a single MDI instance. With a parent the form opens as a maximized MDI child; without
    ''' one it is modal. The function returns False when permission is missing or the form is
    ''' already open.
    ''' </summary>
    Public Shared Function PantallaLista(ByRef VentanaPadre As System.Windows.Forms.Form _
                                           , Optional ByVal UbicacionPorDefecto As String = "") As Boolean
        Try
            If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_ALMACEN") Then
                If Not SW.Form.MDI.EstaCargado(VentanaPadre, "ALMACEN") Then
                    Dim F As New FAlmacen
                    F.z_UbicacionPorDefecto = UbicacionPorDefecto
                    F.WindowState = FormWindowState.Maximized
                    F.Tag = "ALMACEN"
                    If VentanaPadre IsNot Nothing Then
                        F.MdiParent = VentanaPadre
                        F.Show()
                    Else
                        F.ShowDialog()
                    End If
                    Return True
                End If
            End If
        Catch ex As Exception
            Util.MostrarError(ex)
        End Try
    End Function

    Partial Friend Class KJ
        ''' <summary>
        ''' Without a parent, opens FKJ modally in Stock mode and disposes it on close. With a
        ''' parent, the form opens as an MDI child tagged "KJ" only if not already loaded, and
        ''' z_Accion is not set in that branch. Both branches return True once permission is
        ''' granted.
        ''' </summary>
        Public Shared Function PantallaListadoStock(ByRef Padre As System.Windows.Forms.Form) As Boolean
            Try
                If _ST.Core.Permisos.TienePermisos(_ST.Core.Identificacion.Perfil, "ACCESO_ALMACEN") Then
                    If Padre Is Nothing Then
                        Using F As New FKJ
                            F.z_Accion = FKJ.Accion.Stock
                            F.ShowDialog()
                            Return True
                        End Using
                    Else
                        Dim NT = "KJ"
                        If Not SW.Form.MDI.EstaCargado(Padre, NT) Then
                            Dim F As New FKJ
                            F.WindowState = FormWindowState.Maximized
                            F.Tag = NT
                            F.MdiParent = Padre
                            F.Show()
                        End If
                        Return True
                    End If
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

        ''' <summary>
        ''' Importa pesadas de la tabla de exportación del SCADA
        ''' </summary>
        ''' <param name="Tipo_ET_PT">ET: Enteras, PT: Troceo</param>
        Public Shared Function ImportarPesadas(ByVal Tipo_ET_PT As String, _
                                         Optional ByRef ListInfo As System.Windows.Forms.ListBox = Nothing,
                                         Optional ByRef RespCont As Integer = Nothing) As Boolean
            ' RespCont counts rows saved as elements, including rows whose source update later
            ' fails.
            RespCont = 0
            Dim CadBalanzas = ModGlobal._ST.Core.ParametroConfiguracion("KJ_Resource_" & Tipo_ET_PT)
            ' The resource list for the type (parameter "KJ_Resource_ET" or "KJ_Resource_PT") is
            ' required. Without it nothing is read, and the function returns False.
            If CadBalanzas = "" Then
                If ListInfo IsNot Nothing Then ListInfo.Items.Add("*** ERROR CONECTANDO ***")
            Else
                Dim KJ_BBDD As SW.__DB = Nothing
                If ConectarBBDD(KJ_BBDD) Then
                    Dim SSQL = "SELECT * FROM t_Host_ExportProductionStatistics"
                    ' Rows already marked 'I' by an earlier import are excluded, so re-running
                    ' does not duplicate elements.
                    SSQL &= " WHERE (SortGroup IS NULL OR SortGroup<>'I')"
                    SSQL &= KJ_BBDD.SQL.DimeFiltroSucesivo("", "Resource", CadBalanzas)
                    Dim RS = KJ_BBDD.DataTable(SSQL)
                    If RS Is Nothing Then Return False
                    For Each r As DataRow In RS.Rows
                        Dim CodArticulo As String = r("ProductID").ToString
                        Dim CodigoArticulo = DimeCodArticuloDadoKj(CodArticulo)
                        ' A ProductID with no article whose KJ_ProductId matches is reported and
                        ' skipped, and it stays unmarked for the next run.
                        If CodigoArticulo = "" Then
                            If ListInfo IsNot Nothing Then ListInfo.Items.Add("*** ARTICULO INCORRECTO: PRODUCT ID=" & CodArticulo & " - " & r("ProductName").ToString)
                            Continue For
                        End If
                        Dim Peso As Decimal = KJ_BBDD.A_Decimal(r("Amount"))
                        Dim Formato As String = ""   'Tipo de Caja que acaba de descargar
                        Dim RespTerceroInterno As String = ""
                        Dim Almacen As String = ""  'Almacén
                        Dim Ubicacion As String = ""  'Ubicación
                        Dim FechaProduccion As Date = CDate(r("ProductionDate"))
                        Dim FechaRelativa As Long
                        ' Production number made of the two-digit year and the three-digit day
                        ' from DiaJuliano. For example a date in 2024 whose day is 45 gives "24" &
                        ' "045" = 24045.
                        FechaRelativa = CLng(Format(FechaProduccion, "yy") & Format(SL.Datos.Fecha.DiaJuliano(FechaProduccion), "000"))
                        Dim NumProd As Long = FechaRelativa
                        Dim CodArtProduccion As String = r("BatchName").ToString

                        Dim Resource As String = r("Resource").ToString()
                        Dim IdLectura As String = r("ID").ToString

                        ' ET rows use the source row ID as Almacen and BatchName as internal third
                        ' party. PT rows use BatchName as Almacen and Resource as internal third
                        ' party. Any other type leaves these values empty.
                        Select Case Tipo_ET_PT
                            Case "ET"  'ENTERAS
                                Formato = "Matanza"
                                Almacen = IdLectura
                                Ubicacion = "Transformacion"
                                RespTerceroInterno = CodArtProduccion
                            Case "PT"  'PRODUCCIÓN (CORTE SECCIONES
                                Formato = "Transformacion"
                                Almacen = CodArtProduccion
                                Ubicacion = "Almacen"
                                RespTerceroInterno = Resource
                        End Select

                        Dim SIQ As New Elemento
                        Dim Trq As CalriRia.__Logistica = CalriRia.__Logistica.__NuevaLogistica(ModGlobal._ST.Core,
                                                                CalriRia.__Core.__Empresa.__ProduccionElementos.tiposOrigen.SCADA,
                                                                CodigoArticulo, 0, Peso, 1)
                        SIQ.AsignarDatosBasicos(Trq, "F", Formato, Ubicacion, FechaProduccion, FechaProduccion, Almacen, RespTerceroInterno, NumProd.ToString,
                                                "", "", 0, 0, "", CodArtProduccion, "", "", False)
                        ' These overrides run after AsignarDatosBasicos, so the element ends with
                        ' Resource as location and "KJ" as format and brand, whatever was passed
                        ' above.
                        SIQ.Ubicacion = Resource
                        SIQ.Formato = "KJ"
                        SIQ.Marca = "KJ"

                        Dim Cad As String = ""
                        ' The internal third party is looked up only for batch names containing
                        ' "_". The piece VCad extracts is matched against NOMBRE or OTRO_NOMBRE of
                        ' 'CI' third parties. Otherwise Cad stays "" and TerceroInterno is left
                        ' empty.
                        If CodArtProduccion <> "" Then
                            If InStr(CodArtProduccion, "_") > 0 Then
                                Cad = CodArtProduccion
                                Cad = SL.Datos.VCad(Cad, "_")
                                If Cad <> "" Then
                                    Dim SSQL2 = "SELECT COD_TERCERO FROM TB_TERCEROS WHERE COD_TIPO_DEFECTO='CI'" _
                                                & " AND (NOMBRE LIKE " & _Sesion.Db.SQL.PonComillas("%" & Cad & "%") _
                                                & " OR OTRO_NOMBRE LIKE " & _Sesion.Db.SQL.PonComillas("%" & Cad & "%") & ")"
                                    Cad = _Sesion.Db.DimeValorCampo(SSQL2)
                                End If
                            End If
                        End If

                        SIQ.TerceroInterno = Cad

                        Dim IdScada = Tipo_ET_PT & "ID:" & IdLectura & "-" & CodigoArticulo & "-" & CodArticulo & "-" & r("ProductName").ToString
                        Dim CodElementoResp As String

                        'ANOTACIÓN DEL ALBARÁN
                        SIQ.DarMensajesError = False
                        ' A non-empty code means the element was saved. Only ET elements are then
                        ' also entered into transformation, using the same date and production
                        ' number.
                        CodElementoResp = SIQ.GrabarNuevo("", "ELEM_RECEPCION")
                        If CodElementoResp <> "" Then
                        Select Case Tipo_ET_PT
                            Case "ET"
                                'ENTRADA EN TRANSFORMACION
                                _ST.Core.Empresa.ProduccionElementos.EntradaEnTransformacion(CodElementoResp, FechaProduccion, FechaRelativa,
                                                                                             CodArtProduccion, RespTerceroInterno, "AUTO", "KJ", "", "",
                                                                                             FechaProduccion, "", "", 0, "", False, "", 0, 0, "", "", "", False)

                        End Select
                        End If
                        If CodElementoResp <> "" Then
                            RespCont += 1
                            ' Marks the source row as imported. If this update fails, the element
                            ' exists but the row will be read again next time.
                            SSQL = "UPDATE t_Host_ExportProductionStatistics SET"
                            SSQL &= " SortGroup='I' WHERE ID=" & KJ_BBDD.SQL.PonComillas(IdLectura)
                            If KJ_BBDD.EjecutarSql(SSQL) Then
                                If ListInfo IsNot Nothing Then ListInfo.Items.Add("+" & IdScada & "-" & CodElementoResp)
                            Else
                                If ListInfo IsNot Nothing Then ListInfo.Items.Add("*** ERROR ACTUALIZANDO *** " & IdScada & "-" & CodElementoResp)
                            End If
                        Else
                            If ListInfo IsNot Nothing Then ListInfo.Items.Add("*** ERROR GRABANDO *** " & IdScada)
                        End If
                    Next
                    Return True
                Else

                End If
            End If
        End Function

        ''' <summary>
        ''' Maps a KJ product id to the local article code. The article name is returned through
        ''' RespNombre. When there is no match, "" is returned and RespNombre is left unchanged.
        ''' </summary>
        Public Shared Function DimeCodArticuloDadoKj(CodArticuloKj As String, _
                                               Optional ByRef RespNombre As String = "") As String
            Try
                Dim SSQL = "SELECT COD_ARTICULO,NOMBRE FROM ARTICULOS"
                SSQL &= " WHERE KJ_ProductId=" & _Sesion.Db.SQL.PonComillas(CodArticuloKj)
                Dim Datos() As Object = _Sesion.Db.DimeValorCampos(SSQL)
                If Datos Is Nothing Then
                    Return ""
                End If
                RespNombre = Datos(1).ToString
                Return Datos(0).ToString
            Catch ex As Exception
                Util.MostrarError(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Reverse lookup: returns the article's KJ_ProductId and its KJ_Location, the latter
        ''' through RespLocation. When there is no match, "" is returned and RespLocation is left
        ''' unchanged.
        ''' </summary>
        Public Shared Function DimeCodArticuloKj(CodArticulo As String, _
                                               Optional ByRef RespLocation As String = "") As String
            Try
                Dim SSQL = "SELECT KJ_ProductId,KJ_Location FROM ARTICULOS"
                SSQL &= " WHERE COD_ARTICULO=" & _Sesion.Db.SQL.PonComillas(CodArticulo)
                Dim Datos() As Object = _Sesion.Db.DimeValorCampos(SSQL)
                If Datos Is Nothing Then
                    Return ""
                End If
                RespLocation = Datos(1).ToString
                Return Datos(0).ToString
            Catch ex As Exception
                Util.MostrarError(ex)
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Creates a SQL Server connection from "KJ_CadenaConexion", or from the built-in string
        ''' when that parameter is empty. KJ_BBDD is assigned even when Conectar fails, but only a
        ''' successful connect returns True.
        ''' </summary>
        Public Shared Function ConectarBBDD(ByRef KJ_BBDD As SW.__DB) As Boolean
            Try
                Dim Cad As String = ModGlobal._ST.Core.ParametroConfiguracion("KJ_CadenaConexion")
                If Cad = "" Then
                    Cad = "database=EvviZo;server=192.168.1.91;User=SA;Password="
                End If
                KJ_BBDD = New SW.__DB(SL.__DB.TiposConexion._SQLSERVER,
                                              Cad,
                                              "", Nothing, "", "")
                If KJ_BBDD.Conectar Then
                    Return True
                End If
            Catch ex As Exception
                Util.MostrarError(ex)
            End Try
        End Function

    End Class

End Class

End Class
End Namespace
