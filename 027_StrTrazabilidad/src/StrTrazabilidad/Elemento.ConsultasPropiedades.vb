' Shared helpers read element data by ID from ELEM_RECEPCION, falling back to the company's
' finished-product table. They turn four-character short codes into full IDs, open the screens
' that show where an element came from or went to, and append numbered process entries. DimeDatos
' is the lookup used by VerOrigen, VerDestino and RegistrarProceso, while DimeValorCampos resolves
' short codes through DimeIdDadoCodCorto first. The instance part holds traceability properties
' that AsignarDatosBasicos fills from a logistics object, deriving unit and quantity from the
' article's price type. Most methods catch errors, show them through SW.Util.MostrarError and
' return Nothing, "" or a default result.
Imports CalriRia
Imports SL
Imports StrExtensiones.Extensiones
Imports CalriRia.__Core

Imports NorsaNia
Imports System.Security
Imports System.Text.Encoding

Imports DevExpress.Pdf

Namespace StrTrazabilidad


Partial Friend Class Elemento


    ''' <summary>
    ''' Returns the values of the comma-separated columns in campos for one ID, or Nothing when
    ''' campos is blank, id is empty, no row matches or an error occurs. Unlike DimeDatos it reads
    ''' only the table given in tablaDatos and does not fall back to the finished-product table.
    ''' </summary>
    Public Shared Function DimeValorCampos(id As String, campos As String, Optional tablaDatos As String = "ELEM_RECEPCION") As Object()
        Try
            If campos.Trim = "" Then Return Nothing
            If id = "" Then Return Nothing
            ' A four-character id is taken as a short code and swapped for the full ID. If the
            ' code is not found, DimeIdDadoCodCorto returns "" and the query then searches for an
            ' empty ID.
            If id.Length = 4 Then
                id = Elemento.DimeIdDadoCodCorto(id)
            End If
            Dim Sql As String
            Sql = "SELECT " & campos & " FROM " & tablaDatos
            ' Only the id is quoted by PonComillas. campos and tablaDatos go into the SQL text
            ' exactly as the caller passes them.
            Sql = Sql & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(id)
            Dim r As Object() = _Sesion.Db.DimeValorCampos(Sql)
            If r Is Nothing Then
                Return Nothing
            Else
                Return r
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Resolves a short code to a full ID by searching ELEM_RECEPCION first and the
    ''' finished-product table second. It returns "" when short codes are switched off, when neither
    ''' table matches, or on error. The ByRef outputs give the price found and whether the hit came
    ''' from the finished-product table.
    ''' </summary>
    Public Shared Function DimeIdDadoCodCorto(CodCorto As String, Optional ByRef RespEsPT As Boolean = False, Optional ByRef RespPrecioCompra As Double = 0, Optional ByVal DarMensajeSiNoSeEncuentra As Boolean = True) As String
        Try
            ' When the NoUsarCodCorto configuration parameter is true, the method returns ""
            ' before the ByRef outputs are touched.
            If _ST.Core.ParametroConfiguracion("NoUsarCodCorto").A_Boolean Then
                Return ""
            End If
            ' The price is reset before any lookup, so a code that is not found leaves the caller
            ' with 0.
            RespPrecioCompra = 0
            Dim sql As String
            sql = "SELECT ID,PRECIO_COMPRA"
            ' ORDER BY FECHA_PROD DESC puts the most recently produced element first when several
            ' elements share the same short code.
            sql = sql & " FROM ELEM_RECEPCION WHERE COD_CORTO=" & CodCorto.SQL_EntreComillas & " ORDER BY FECHA_PROD DESC"
            Dim v As Object() = _Sesion.Db.DimeValorCampos(sql)
            If v Is Nothing Then
                '19/07/20
                sql = "SELECT ID,PRECIO_ALMACEN"
                ' In the fallback, the table name comes from the company configuration, and
                ' PRECIO_ALMACEN is read in place of PRECIO_COMPRA. This query has no ordering.
                sql = sql & " FROM " & _ST.Core.Empresa.TablaPT
                sql = sql & " WHERE COD_CORTO=" & CodCorto.SQL_EntreComillas
                Dim vpt As Object() = _Sesion.Db.DimeValorCampos(sql)
                If vpt Is Nothing Then
                    If DarMensajeSiNoSeEncuentra Then MsgBox("NO ENCONTRADO " & CodCorto)
                    Return ""
                Else
                    ' RespEsPT is only ever set to True, and only here. On every other path the
                    ' caller's value is left as it was passed.
                    RespEsPT = True
                    RespPrecioCompra = _Sesion.Db.A_Double(vpt(1))
                    Return vpt(0).ToString
                End If

            Else
                RespPrecioCompra = _Sesion.Db.A_Double(v(1))
                Return v(0).ToString
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Reads six origin columns through DimeDatos, which may fall back to the finished-product
    ''' table, and acts on the Origen value. Matanza opens the partida editor, Transformacion and
    ''' Reagrupacion show the origin lot and part details in a message, and Recepcion opens the
    ''' purchase delivery note. Any other value is reported as incorrect.
    ''' </summary>
    Public Shared Function VerOrigen(ByVal Id As String) As Boolean
        Try
            ' The column order matters: the code below reads them by position, from v(0) for
            ' Origen to v(5) for MatVId.
            Dim Campos As String = "Origen,OrigenDetalle,LoteOrigen,Lote2Origen,ParteOrigen,MatVId"
            Dim v As Object() = Elemento.DimeDatos(Id, Campos)
            If v Is Nothing Then
                MsgBox("No se ha encontrado el elemento " & Id)
            Else
                Dim origen As String = v(0).ToString
                Select Case origen
                    Case "Matanza"
                        '24/10/2023
                        Dim idEnAsociacion = _Sesion.Db.A_Integer(v(5))
                        StrTrazabilidad.StrT.Doc.MatV.Partidas.PantallaEditarPartida(idEnAsociacion)
                    Case "Transformacion"
                        MsgBox("ORIGEN: Transformación " & v(1).ToString & vbCrLf & "Lote origen:" & v(2).ToString & vbCrLf & "Lote2 origen:" & v(3).ToString & vbCrLf & "Parte origen:" & v(4).ToString)
                    Case "Reagrupacion"
                        MsgBox("ORIGEN: Reagrupación " & v(1).ToString & vbCrLf & "Lote origen:" & v(2).ToString & vbCrLf & "Lote2 origen:" & v(3).ToString & vbCrLf & "Parte origen:" & v(4).ToString)
                    Case "Recepcion"
                        ' For a reception, OrigenDetalle holds the purchase delivery note code, so
                        ' an empty value cannot be opened and ends the method with a message.
                        Select Case v(1).ToString
                            Case ""
                                MsgBox("El ID " & Id & " no tiene indicado el código del albarán de compra")
                                Exit Function
                            Case Else
                                Doc.AlbC.PantallaEditar(v(1).ToString, False)
                        End Select
                    Case Else
                        MsgBox("El origen es incorrecto: " & v(0).ToString)
                End Select
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Works like VerOrigen but for the destination columns. Expedicion opens the sales delivery
    ''' note named in DestinoDetalle, Almacen shows the location from COD_UBICACION, and
    ''' Transformacion and Reagrupacion show the destination lot and part details.
    ''' </summary>
    Public Shared Function VerDestino(ByVal Id As String) As Boolean
        Try
            Dim Campos As String
            Campos = "Destino,DestinoDetalle,LoteDestino,Lote2Destino,ParteDestino,COD_UBICACION"
            Dim v As Object() = Elemento.DimeDatos(Id, Campos)
            If v Is Nothing Then
                MsgBox("No se ha encontrado el elemento " & Id)
            Else
                Dim destino As String = v(0).ToString
                Select Case destino
                    Case "Transformacion"
                        MsgBox("DESTINO: Transformación " & v(1).ToString & vbCrLf & "Lote destino:" & v(2).ToString & vbCrLf & "Lote2 destino:" & v(3).ToString & vbCrLf & "Parte destino:" & v(4).ToString)
                    Case "Reagrupacion"
                        MsgBox("DESTINO: Reagrupación " & v(1).ToString & vbCrLf & "Lote destino:" & v(2).ToString & vbCrLf & "Lote2 destino:" & v(3).ToString & vbCrLf & "Parte destino:" & v(4).ToString)
                    Case "Expedicion"
                        Select Case v(1).ToString
                            Case ""
                                MsgBox("El ID " & Id & " no tiene indicado el código del albarán de venta")
                                Exit Function
                            Case Else
                                Dim AlbVv As String = v(1).ToString
                                ' A non-empty third party from DimeTercero is treated as proof
                                ' that the sales delivery note exists before its editor is opened.
                                If _ST.Core.Empresa.Docs.AlbV.DimeTercero(AlbVv) <> "" Then
                                    _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(AlbVv)
                                Else
                                    MsgBox("No encontrado el albarán " & AlbVv)
                                End If
                        End Select
                    Case "Almacen"
                        MsgBox("DESTINO: Almacén, ubicación: " & v(5).ToString)
                    Case Else
                        MsgBox("El destino es incorrecto: " & v(0).ToString)
                End Select
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    ''' <summary>
    ''' Appends a row to TB_PROCESO_SEG with the next ORDEN for this ID. The highest existing ORDEN
    ''' is read through the descending sort and increased by one. For example, an ID with entries 1,
    ''' 2 and 3 gets 4. It returns True only when NuevoRegistro succeeds.
    ''' </summary>
    Public Shared Function RegistrarProceso(Id As String, Proceso As String, CodUbicacion As String) As Boolean
        Try
            Dim SqlGrabar As String
            Dim Orden As Integer = 0
            SqlGrabar = "SELECT ORDEN FROM TB_PROCESO_SEG WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id) & " ORDER BY ORDEN DESC"
            Dim v As Object() = _Sesion.Db.DimeValorCampos(SqlGrabar)
            ' With no earlier entry, Orden stays 0 and the first process is numbered 1.
            If Not v Is Nothing Then Orden = _Sesion.Db.A_Integer(v(0))
            Orden += 1
            ' The record is built as alternating field names and values separated by tabs. Each
            ' value is already quoted or formatted, and the whole string is what NuevoRegistro
            ' receives.
            SqlGrabar = "ID" & vbTab & _Sesion.Db.SQL.PonComillas(Id) & vbTab & "ORDEN" & vbTab & Orden
            SqlGrabar = SqlGrabar & vbTab & "PROCESO" & vbTab & _Sesion.Db.SQL.PonComillas(Proceso)
            SqlGrabar = SqlGrabar & vbTab & "UBICACION" & vbTab & _Sesion.Db.SQL.PonComillas(CodUbicacion)
            ' Each entry also records the current application user and the machine name.
            SqlGrabar = SqlGrabar & vbTab & "USUARIO" & vbTab & _Sesion.Db.SQL.PonComillas(_ST.Usuario)
            SqlGrabar = SqlGrabar & vbTab & "EQUIPO" & vbTab & _Sesion.Db.SQL.PonComillas(My.Computer.Name)
            SqlGrabar = SqlGrabar & vbTab & "OBSERVACION" & vbTab & _Sesion.Db.SQL.PonComillas("")
            SqlGrabar = SqlGrabar & vbTab & "FECHA" & vbTab & _Sesion.Db.SQL.A_Fecha(Now())
            ' Tare and gross weight are copied from the element row, or from the finished-product
            ' row through DimeDatos. If the ID is in neither table, v2 is Nothing, so v2(0) raises
            ' an exception that the Catch reports, and no entry is written.
            Dim v2 As Object() = Elemento.DimeDatos(Id, "TARA,PESO_BRUTO")
            SqlGrabar = SqlGrabar & vbTab & "TARA" & vbTab & _Sesion.Db.SQL.A_Numero(SL.__DB.__A_Double(v2(0)))
            SqlGrabar = SqlGrabar & vbTab & "BRUTO" & vbTab & _Sesion.Db.SQL.A_Numero(SL.__DB.__A_Double(v2(1)))
            If _Sesion.Db.NuevoRegistro("TB_PROCESO_SEG", SqlGrabar) Then
                Return True
            Else
                MsgBox("Error registrando proceso")
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Picks the table name: ElemProc when processed data is requested, otherwise tablaGrabar,
    ''' which defaults to ELEM_RECEPCION.
    ''' </summary>
    Public Shared Function Tabla(Optional UsarDatosProcesados As Boolean = False, Optional tablaGrabar As String = "ELEM_RECEPCION") As String
        If UsarDatosProcesados Then
            Return "ElemProc"
        Else
            Return tablaGrabar
        End If
    End Function
    ''' <summary>
    ''' Reads a single column for one ID and returns "" on error. A blank Tabla means
    ''' ELEM_RECEPCION.
    ''' </summary>
    Public Shared Function DimeDato(Id As String, Campo As String, Optional Tabla As String = "") As String
        Try
            If Tabla = "" Then Tabla = "ELEM_RECEPCION"
            Dim SqlQ As String = "SELECT " & Campo & " FROM " & Tabla & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
            Return _Sesion.Db.DimeValorCampo(SqlQ)
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the whole row, or the chosen columns, for one ID. There is no Try here, so database
    ''' errors reach the caller.
    ''' </summary>
    Public Shared Function DimeDatarow(Id As String, Optional Campos As String = "*", Optional Tabla As String = "ELEM_RECEPCION") As DataRow
        Dim SqlQ As String = "SELECT " & Campos & " FROM " & Tabla & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
        Return _Sesion.Db.DimeDataRow(SqlQ)
    End Function
    ''' <summary>
    ''' Searches ELEM_RECEPCION and then the finished-product table, returning Nothing for an empty
    ''' Id or when neither table matches. EsPt works both ways: passing True skips the first table,
    ''' and it is set to True when the row comes from the finished-product table. It is never reset
    ''' to False.
    ''' </summary>
    Public Shared Function DimeDatos(Id As String, Campos As String, Optional ByRef EsPt As Boolean = False) As Object()
        Try
            If Id = "" Then Return Nothing
            Dim SqlQ As String = "SELECT " & Campos & " FROM ELEM_RECEPCION WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
            Dim v As Object() = Nothing
            ' When the caller passes EsPt as True, v stays Nothing and the search goes straight to
            ' the finished-product table.
            If Not EsPt Then v = _Sesion.Db.DimeValorCampos(SqlQ)
            If v Is Nothing Then
                SqlQ = "SELECT " & Campos & " FROM " & _ST.Core.Empresa.TablaPT & " WHERE ID=" & _Sesion.Db.SQL.PonComillas(Id)
                v = _Sesion.Db.DimeValorCampos(SqlQ)
                If v IsNot Nothing Then
                    EsPt = True
                End If

            End If
            Return v
        Catch ex As Exception
            SW.Util.MostrarError(ex)
            Return Nothing
        End Try
    End Function

    'Esto no significa nada porque el lote se crea al registrarlo en la BD
    Private mvarLoteRegistro As Integer

    Public Property CodProveedor() As String
        Get
            CodProveedor = mvarCodProveedor
        End Get
        Set(ByVal value As String)
            mvarCodProveedor = value
        End Set
    End Property
    Public Property Clasificacion() As String
        Get
            Return mvarClasificacion
        End Get
        Set(ByVal value As String)
            mvarClasificacion = value
        End Set
    End Property

    Private mvarTratamientoOzono As Boolean
    Private mvarHomologaciones As String

    Public Property CodCliente As String
    Public Property Marca As String

    Public Property Crotal As String
    Public Property CrotalPropio As String
    Public Property Lote2Destino As String
    Public Property Lote2Origen As String
    Public Property PaisOrigen As String
    Public Property PaisCrianza As String
    Public Property PaisMatanza As String
    Public Property PaisDespiece As String
    Public Property NrsMatadero As String
    Public Property NrsDespiece As String
    Public Property FechaNacimiento As String
    Public Property FechaMatanza As String
    Public Property NumeroMatanza As Integer
    Public Property FechaDespiece As String
    Public Property FechaFileteado As String
    ''' <summary>
    ''' Fills Estado only when it is empty, comparing the expiry date with the cutting date. If
    ''' FechaDespiece is not a date, today's date is used instead. Expiry more than 100 days later
    ''' gives "C", otherwise "F". If FechaCaducidad is not a valid date, Estado stays empty.
    ''' </summary>
    Private Function ComprobarEstado() As Boolean
        Try
            If Estado = "" Then
                Dim mvarFechaActual As String = FechaDespiece
                ' Format with "d" gives today as a short-date string, so the CDate call below can
                ' parse it like FechaDespiece.
                If Not IsDate(mvarFechaActual) Then mvarFechaActual = Format(Now, "d")
                If IsDate(FechaCaducidad) Then
                    ' The comparison is strict: expiry 134 days after the reference date gives
                    ' "C", while exactly 100 days gives "F".
                    If DateDiff(DateInterval.Day, CDate(mvarFechaActual), CDate(FechaCaducidad)) > 100 Then
                        Estado = "C"
                    Else
                        Estado = "F"
                    End If
                End If
            End If
        Catch ex As Exception
            SW.Util.MostrarError(ex)
        End Try
    End Function
    Public Property FechaCongelacion As String
    Public Property FechaCaducidad As String
    Public Property FechaCaducidadCong As String
    Public Property FechaPreferente As String
    Public Property IdContainer As Integer
    Public Property ParteOrigen As String
    Public Property ParteDestino As String
    Public Property LineaParteOrigen As Integer
    Public Property LineaParteDestino As Integer
    Public Property NetoOrigen As Double
    Public Property TaraOrigen As Double
    Public Property NetoDestino As Double
    Public Property TaraDestino As Double
    Public Property DarMensajesError As Boolean
    ''' <summary>
    ''' Loads the basic traceability data from the logistics object and the given origin and
    ''' destination. Net and tare go to both sides, Lote2 is stored as both the origin and
    ''' destination lot2, and the unit and quantities follow the article's TIPO_PRECIO. Unknown
    ''' origin or destination names only raise a message, and the assignment continues.
    ''' </summary>
    Friend Function AsignarDatosBasicos(logistica_ As CalriRia.__Logistica, Estado As String, Origen As String, Destino As String, FechaOrigen As Date, FechaDestino As Date, Optional OrigenDetalle As String = "", Optional DestinoDetalle As String = "", Optional Lote_Origen As String = "",
                                     Optional ParteOri As String = "", Optional ParteDes As String = "", Optional LineaParteOri As Integer = 0, Optional LineaParteDes As Integer = 0, Optional Id_Inicial As String = "",
                                     Optional Lote2 As String = "", Optional CentroCosteOri As String = "", Optional CentroCosteDes As String = "", Optional Provisional As Boolean = False) As Boolean
        Try
            Logistica = logistica_
            ' A missing article only shows a message. The method carries on, and the TIPO_PRECIO
            ' lookup below is then made with an empty code.
            If Logistica.CodArticulo = "" Then
                MsgBox("No se ha indicado el artículo en la definición de la logística")
            End If
            _Estado = Estado
            ' Origin and destination start with the same net weight and tare taken from the
            ' logistics object.
            NetoOrigen = Logistica.PesoNeto
            TaraOrigen = Logistica.Tara
            '17/10/14 estaban al reves el destino y el origen
            NetoDestino = Logistica.PesoNeto
            TaraDestino = Logistica.Tara
            _Origen = Origen
            _Destino = Destino
            mvarFechaOrigen = FechaOrigen
            mvarFechaDestino = FechaDestino
            mvarOrigenDetalle = OrigenDetalle
            ' When the destination is Almacen with no detail and the origin is Transformacion, the
            ' location falls back to the UbicacionPT configuration parameter. Any other
            ' combination keeps the detail as given.
            If DestinoDetalle = "" And Destino = "Almacen" Then
                If Origen = "Transformacion" Then
                    '23/10/17 si no llega la ubicación del PT
                    DestinoDetalle = _ST.Core.ParametroConfiguracion("UbicacionPT")
                End If
            End If
            _DestinoDetalle = DestinoDetalle


            _CentroCosteOrigen = CentroCosteOri
            _CentroCosteDestino = CentroCosteDes

            ' The empty Case branches only accept the known names. The values were already stored
            ' above, so an unknown one is kept after the message.
            Select Case Origen
                Case "Matanza"
                Case "Recepcion"
                Case "Transformacion"
                Case "Reagrupacion"
                Case Else
                    MsgBox("Origen incorrecto:" & Origen)
            End Select
            Select Case Destino
                Case "Almacen"
                Case "Transformacion"
                Case "Reagrupacion"
                Case "Expedicion"
                Case Else
                    MsgBox("Destino incorrecto:" & Destino)
            End Select
            ' An article that does not exist reads "" here, taken as 0 (kilos), so the method goes on.
            mvarTipoPrecio = _Sesion.Db.A_Integer(_ST.Core.Empresa.Articulos.ValorCampo(Logistica.CodArticulo, "TIPO_PRECIO"))
            ' With TIPO_PRECIO 1, a load of 12 packages weighing 240 kg gives unit UD and
            ' quantities of 12. Any other value gives KG and quantities of 240.
            If mvarTipoPrecio = 1 Then
                mvarUd = "UD"
                mvarCantidadOrigen = logistica_.NumBultos
                mvarCantidadDestino = logistica_.NumBultos
            Else
                mvarUd = "KG"
                mvarCantidadOrigen = Logistica.PesoNeto
                mvarCantidadDestino = Logistica.PesoNeto
            End If
            Me.LoteOrigen = Lote_Origen
            Me.ParteOrigen = ParteOri
            Me.LineaParteOrigen = LineaParteOri
            Me.Lote2Origen = Lote2
            Me.Lote2Destino = Lote2

            ' AsignarDatosParte runs only when an origin part is given. It is called after the
            ' origin lot, part and part line are stored, and before the destination part fields
            ' are set.
            If ParteOrigen <> "" Then AsignarDatosParte()
            Me.ParteDestino = ParteDes
            Me.LineaParteDestino = LineaParteDes
            Me.IdInicial = Id_Inicial

            _Provisional = Provisional
        Catch ex As Exception
            ' Fields assigned before an exception keep their new values, because nothing is rolled
            ' back here.
            SW.Util.MostrarError(ex)
        End Try
    End Function

End Class
End Namespace
