' Partial classes for production masters: lazily built sub-masters (restrictions, animal types,
' record types, transformation types), incidence capture and listing, blocked-lot checks, and
' per-order product lines. Every master here is built from a shared __Core and reads its
' connection from it. Incidences and blocked lots also keep the core to reach its Utilidades
' helpers for selection grids and warnings. __OrdenProdPt works only on P_OrdenProdPT and related
' order tables, using SQL conditions built from order, work order, article, customer order and
' production line. Its lookups feed the update methods, so DimeCondicionPT must find a row before
' ActualizarProduccion can change anything.
Imports StrConfig
Imports SL
Imports StrExtensiones

Partial Public Class __Core

    Partial Public Class __Empresa
        Partial Public Class __Produccion

            ''' <summary>
            ''' Backing fields for the lazy properties below; each stays Nothing until its property
            ''' is first read, and is then reused for the life of this __Produccion.
            ''' </summary>
            Private _Restricciones As __Restricciones
            Private _TiposAnimal As __TiposAnimal
            Private _TiposRegistros As __TiposRegistros
            Private _TiposTransformacion As __TiposTransformacion
            ''' <summary>
            ''' Core given to the constructor; the lazy properties read it, so it must be set before
            ''' any of them is used.
            ''' </summary>
            Private _core As __Core

            ''' <summary>
            ''' Built on first access and cached; this master and TiposRegistros get the whole core,
            ''' while TiposAnimal and TiposTransformacion get only _core.Conexion.
            ''' </summary>
            Public ReadOnly Property Restricciones As __Restricciones
                Get
                    If _Restricciones Is Nothing Then
                        _Restricciones = New __Restricciones(_core)
                    End If
                    Return _Restricciones
                End Get
            End Property
            Public ReadOnly Property TiposAnimal As __TiposAnimal
                Get
                    If _TiposAnimal Is Nothing Then
                        _TiposAnimal = New __TiposAnimal(_core.Conexion)
                    End If
                    Return _TiposAnimal
                End Get
            End Property
            Public ReadOnly Property TiposRegistros As __TiposRegistros
                Get
                    If _TiposRegistros Is Nothing Then
                        _TiposRegistros = New __TiposRegistros(_core)
                    End If
                    Return _TiposRegistros
                End Get
            End Property
            Public ReadOnly Property TiposTransformacion As __TiposTransformacion
                Get
                    If _TiposTransformacion Is Nothing Then
                        _TiposTransformacion = New __TiposTransformacion(_core.Conexion)
                    End If
                    Return _TiposTransformacion
                End Get
            End Property

            ''' <summary>
            ''' Stores the core only; no sub-master is created here, so building __Produccion costs
            ''' nothing until a property is read.
            ''' </summary>
            Sub New(ByVal core_ As __Core)
                _core = core_
            End Sub

            ''' <summary>
            ''' Master over TB_INCIDENCIAS_EVDEBEX that opens the incidence capture dialog, asks for
            ''' mandatory incidences, and shows selection and listing grids of incidences.
            ''' </summary>
            Public Class __Incidencias
                Inherits NorsaNia.__Maestro
                ''' <summary>
                ''' Kept so the dialog and the selection helper can reach the core; the base class
                ''' only receives the connection.
                ''' </summary>
                Private _core As __Core

                Sub New(ByVal core_ As __Core)
                    ' The table description from Crear_DD and the other arguments go to the base
                    ' master; _core is assigned after MyBase.New because VB requires the base call
                    ' first.
                    MyBase.New(core_.Conexion, "Incidencias", Crear_DD("TB_INCIDENCIAS_EVDEBEX", "D", "", "Cod_Incidencia", "Incidencia", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 4), "Incidencias", 300)
                    _core = core_
                End Sub

                ''' <summary>
                ''' Opens FrmIncidencia modally with the record Id, line, preset incidence code and
                ''' type; returns True only when the dialog closes with OK, and False on cancel or
                ''' on any exception, which is shown to the user.
                ''' </summary>
                Public Function WinPantallaRegistrarIncidencia(ByVal Id As String, ByVal Tipo As String, Optional ByVal Linea As Integer = 0, Optional ByVal Incidencia As String = "") As Boolean
                    Try
                        Dim f As New FrmIncidencia(_core)
                        f.z_Id = Id
                        f.z_Linea = Linea
                        f.z_Incidencia = Incidencia
                        f.z_Tipo = Tipo
                        If f.ShowDialog = DialogResult.OK Then
                            Return True
                        End If
                        Return False
                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                        Return False
                    End Try
                End Function
                ''' <summary>
                ''' Asks in turn for each incidence flagged CH_OBLIGATORIO for the given document
                ''' type, opening the capture dialog once per code with that code preset.
                ''' </summary>
                Public Function WinPantallaRegistrarIncidenciasObligatorias(ByVal Id As String, ByVal Tipo As String) As Boolean
                    Try
                        Dim Sql As String = "SELECT COD_INCIDENCIA FROM TB_INCIDENCIAS_EVDEBEX WHERE CH_OBLIGATORIO=1 AND "
                        Dim LIn As DataTable
                        ' Only type "S" is handled, which adds the CH_ALB_RECEPCION filter; any
                        ' other type shows a message and returns False before any query runs.
                        Select Case Tipo
                            Case "S"
                                Sql &= "CH_ALB_RECEPCION=1"
                            Case Else
                                MsgBox("TIPO INCORRECTO " & Tipo)
                                Return False
                        End Select
                        ' No rows, or a Nothing table, means nothing is mandatory and the method
                        ' returns True at once.
                        LIn = _DB.DataTable(Sql)
                        If LIn Is Nothing OrElse LIn.Rows.Count = 0 Then
                            Return True
                        End If
                        Dim Cod As String
                        ' Each dialog's result is not checked, so the method returns True whether
                        ' the user accepted or cancelled each one.
                        For Each Dr As DataRow In LIn.Rows
                            Cod = Dr(0).ToString
                            Me.WinPantallaRegistrarIncidencia(Id, "S", , Cod)
                        Next
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                        Return False
                    End Try
                End Function

                ''' <summary>
                ''' Builds the incidence list for a selection grid and returns what
                ''' _core.Utilidades.Seleccionar returns, passing the target control, multiselection
                ''' flag, description control and ByRef description through unchanged.
                ''' </summary>
                Public Function WinPantallaSeleccionarIncidencia(ByVal CajaTexto As Windows.Forms.Control, ByVal Tipo As String, Optional ByVal Multiseleccion As Boolean = False, Optional ByVal LDescripcion As Windows.Forms.Control = Nothing, Optional ByRef RespDescripcion As String = "") As String
                    Try
                        Dim Sql As String = "SELECT COD_INCIDENCIA AS CODIGO,INCIDENCIA FROM TB_INCIDENCIAS_EVDEBEX "
                        ' "P", "R" and "S" filter on CH_PRODUCCION, CH_PESADA_RECEPCION and
                        ' CH_ALB_RECEPCION; any other type adds no WHERE, so all incidences are
                        ' listed.
                        Select Case Tipo
                            Case "P"
                                Sql &= " WHERE CH_PRODUCCION=1 "
                            Case "R"
                                Sql &= " WHERE CH_PESADA_RECEPCION=1 "
                            Case "S"
                                Sql &= " WHERE CH_ALB_RECEPCION=1 "
                        End Select
                        Sql &= " ORDER BY COD_INCIDENCIA"
                        Return _core.Utilidades.Seleccionar(CajaTexto, Sql, "Seleccione indicencia", Multiseleccion, LDescripcion, RespDescripcion)

                    Catch ex As Exception
                        ' On error the message is shown and an empty string is returned, the same
                        ' value a caller gets when nothing is chosen.
                        SW.Util.MostrarError(ex)
                        Return ""
                    End Try

                End Function

                ''' <summary>
                ''' Lists the incidences recorded in TB_INCIDEN for one Id in a grid; Linea narrows
                ''' the list only when above zero, and Tipo only when not empty.
                ''' </summary>
                Public Function WinPantallaListaIncidencias(ByVal Id As String, Optional ByVal Linea As Integer = 0, Optional ByVal Tipo As String = "") As Boolean
                    Try
                        Dim Sql As String
                        Sql = "SELECT * FROM TB_INCIDEN "
                        ' Id and Tipo are wrapped in single quotes by SQL_EntreComillas, while
                        ' Linea is an Integer and is appended without quotes.
                        Sql &= "WHERE ID=" & Id.SQL_EntreComillas("'")
                        If Linea > 0 Then Sql &= " AND LINEA=" & Linea
                        If Tipo <> "" Then Sql &= " AND TIPO=" & Tipo.SQL_EntreComillas("'")
                        Sql &= " ORDER BY INCIDENCIA"
                        ' Returns the grid helper's Boolean result; the Tipo value is passed to it
                        ' as well as being used in the filter.
                        Return DorraLor.XtraGridManager.MostrarGrid_Listado("Lista de incidencias", Sql, "", _DB, , "ListaIncidencias", Tipo)
                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                        Return False
                    End Try

                End Function

            End Class

            ''' <summary>
            ''' Master over P_LotesBloqueados, keyed by the pair "Lote,CodArticulo", where the
            ''' article "*" stands for a block on the lot for any article.
            ''' </summary>
            Public Class __LotesBloqueados
                Inherits NorsaNia.__Maestro

                Private _core As __Core
                Sub New(ByVal core_ As __Core)
                    ' The key column list "Lote,CodArticulo" is why EstaLoteBloqueado reads rows
                    ' with a comma-joined key such as "L01,A10".
                    MyBase.New(core_.Conexion, "LotesBloqueados", Crear_DD("P_LotesBloqueados", "LB", "IdLoteBloqueado", "Lote,CodArticulo", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 15), "Lotes bloqueados", 5)
                    _core = core_
                End Sub
                ''' <summary>
                ''' Backing field for the reasons master, created on first use with the same core.
                ''' </summary>
                Private _motivos As __MotivosBloqueoLotes
                Public ReadOnly Property MotivosBloqueoLotes As __MotivosBloqueoLotes
                    Get
                        If _motivos Is Nothing Then
                            _motivos = New __MotivosBloqueoLotes(_core)
                        End If
                        Return _motivos
                    End Get
                End Property
                ''' <summary>
                ''' Returns True when a block row applies to the lot at the check date, and then
                ''' shows a warning with technician, block date, reason and notes. An exact lot and
                ''' article row is looked up first; if none exists and the article is not "*", the
                ''' call repeats with "*". Example: lot L01 with article A10 and no row "L01,A10" is
                ''' checked again as "L01,*". usuarioBloqueo is filled as soon as the row has a
                ''' block date.
                ''' </summary>
                Public Function EstaLoteBloqueado(ByVal lote As String, ByVal codArticulo As String, Optional ByVal fechaComprobacion As Date = Nothing, Optional ByRef usuarioBloqueo As String = "") As Boolean
                    Try
                        ' An empty or whitespace lot is never blocked, whatever the article.
                        If String.IsNullOrWhiteSpace(lote) Then
                            Return False
                        End If
                        ' An empty article is treated as the wildcard, so only the "lote,*" row is
                        ' looked for.
                        If codArticulo = "" Then codArticulo = "*"
                        If lote = "" Then Return False

                        Dim DR As DataRow = MyBase.DataRow(lote & "," & codArticulo)
                        ' At the wildcard level a missing row ends the search with False, which
                        ' also stops the recursion.
                        If DR Is Nothing Then
                            If codArticulo = "*" Then Return False
                            Return EstaLoteBloqueado(lote, "*", fechaComprobacion, usuarioBloqueo)
                        End If
                        Dim FechaBloqueo As Date
                        ' A row without a valid FechaBloqueo counts as not blocked, and no
                        ' wildcard lookup follows.
                        If IsDate(DR("FechaBloqueo")) Then
                            usuarioBloqueo = DR("UsuarioBloqueo").ToString
                            ' The reason name and its Descripcion field are joined with a line
                            ' break for the warning text.
                            Dim IdMot As Integer = _DB.A_Integer(DR("IdMotivo"))
                            Dim NombreMot As String = MotivosBloqueoLotes.DimeNombre(IdMot)
                            NombreMot &= vbCrLf & MotivosBloqueoLotes.ValorCampo_s(IdMot, "Descripcion")
                            Dim ObsBloqueo As String = DR("Observaciones").ToString
                            FechaBloqueo = CDate(DR("FechaBloqueo"))
                            ' A check date left at its default means "now".
                            If fechaComprobacion = Nothing Then fechaComprobacion = Now
                            ' A block takes effect from FechaBloqueo on; checking a date earlier
                            ' than it returns False.
                            If fechaComprobacion < FechaBloqueo Then Return False

                            ' A release date ends the block from that moment: blocked on day 10
                            ' and released on day 20, a check on day 15 gives True and a check on
                            ' day 20 gives False. With no release date the block stays open.
                            If IsDate(DR("FechaLiberacion")) Then
                                Dim FechaLiberacion As Date = CDate(DR("FechaLiberacion"))
                                If FechaLiberacion <= fechaComprobacion Then
                                    Return False
                                End If
                                EstaLoteBloqueado = True
                            Else
                                EstaLoteBloqueado = True
                            End If
                            If EstaLoteBloqueado Then
                                _core.Utilidades.W_Ko("LOTE " & lote _
                                    & " BLOQUEADO" _
                                    & vbCrLf & "Técnico:" & usuarioBloqueo _
                                    & vbCrLf & "Fecha bloqueo: " & Format(FechaBloqueo, "G").Replace("0:00:00", "") _
                                    & vbCrLf & "Motivo:" & IdMot & " " & NombreMot _
                                    & vbCrLf & ObsBloqueo)
                            End If
                            If Not EstaLoteBloqueado AndAlso codArticulo <> "*" Then
                                EstaLoteBloqueado = EstaLoteBloqueado(lote, "*", fechaComprobacion, usuarioBloqueo)
                            End If

                        Else
                            Return False
                        End If

                    Catch ex As Exception
                        ' Any error is shown and the lot is reported as blocked, so a failed check
                        ' never lets the lot through as free.
                        SW.Util.MostrarError(ex)
                        Return True
                    End Try

                End Function

                ''' <summary>
                ''' Opens the standard master form and adds a "Motivos de bloqueo" toolbar button
                ''' that opens the reasons master.
                ''' </summary>
                Public Overrides Function WinPantallaMaestro(Optional formPadre As Form = Nothing, Optional filtro As String = "") As Form
                    Dim fMaestro As NorsaNia.FMaestro = WinForm_Maestro(formPadre, filtro)
                    ' The button is added only when the form has just been built, so reopening an
                    ' existing form does not add a second button or a second handler.
                    If fMaestro.FormularioRecienCreado Then

                        Dim BBI As New DevExpress.XtraBars.BarButtonItem()
                        BBI.Caption = "Motivos de bloqueo"
                        AddHandler BBI.ItemClick, AddressOf BBI_MotivosLotesBloqueados_ItemClick
                        fMaestro.Z_BarManager.Bars(0).AddItem(BBI)
                    End If
                    fMaestro.Mostrar()
                    Return fMaestro
                End Function

                ''' <summary>
                ''' Gets the owning master form from the clicked item through DimeFormMaestro and
                ''' opens the reasons master with that form as its parent; errors are shown and not
                ''' rethrown.
                ''' </summary>
                Private Sub BBI_MotivosLotesBloqueados_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
                    Try

                        Dim fmp As Form = Nothing
                        Dim bm As DevExpress.XtraBars.BarManager = Nothing
                        DimeFormMaestro(sender, bm, fmp)
                        MotivosBloqueoLotes.WinPantallaMaestro(fmp)

                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                    End Try
                End Sub
            End Class


            Partial Public Class __OrdenProdPt
                Inherits NorsaNia.__Maestro
                Sub New(ByVal db As NorsaNia.__Conexion)
                    ' Master over P_OrdenProdPt keyed by OrdenProd, Plantilla, Fase, Linea and
                    ' Detalle; CampoOrden makes the ORDEN column its sort field.
                    MyBase.New(db, "OrdenProdPT", Crear_DD("P_OrdenProdPt", "OPT", "", "OrdenProd,Plantilla,Fase,Linea,Detalle", "Nombre", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Definición de producto", 0)
                    Me.CampoOrden = "ORDEN"
                End Sub
                ''' <summary>
                ''' Returns a WHERE condition that picks one product line: first by order, work
                ''' order, article, customer order and production line, then narrowed by the Linea
                ''' and Detalle of the first matching row. Returns an empty string when no row
                ''' matches.
                ''' </summary>
                Public Function DimeCondicionPT(ByVal op As String, ByVal ot As String _
                                         , ByVal codArticulo As String _
                                         , ByVal codPedido As String, ByVal lineaProduccion As String) As String
                    ' Text values go through PonComillas, so they are quoted before being joined
                    ' into the condition.
                    Dim w As String = "OrdenProd=" & _DB.SQL.PonComillas(op)
                    w &= " AND OrdenTrabajo=" & _DB.SQL.PonComillas(ot)
                    w &= " AND CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
                    w &= " AND CodPedido=" & _DB.SQL.PonComillas(codPedido)
                    w &= " AND LineaProduccion=" & _DB.SQL.PonComillas(lineaProduccion)

                    Dim Sql As String = "SELECT Linea,Detalle FROM P_OrdenProdPT WHERE " & w
                    Dim DrLinea As DataRow = _DB.DimeDataRow(Sql)
                    If DrLinea Is Nothing Then
                        Return ""
                    End If

                    ' Linea and Detalle are appended without quotes because they are numeric
                    ' columns; with Linea 2 and Detalle 5 the condition ends with " AND Linea=2
                    ' AND Detalle=5".
                    w &= " AND Linea=" & DrLinea(0).ToString
                    w &= " AND Detalle=" & DrLinea(1).ToString

                    Return w
                End Function
                ''' <summary>
                ''' Adds one finished pallet to the line found by DimeCondicionPT, together with its
                ''' boxes and units, and returns whether the update SQL ran.
                ''' </summary>
                Public Function ActualizarProduccion(ByVal op As String, ByVal ot As String, ByVal codArticulo As String, ByVal codPedido As String, ByVal lineaProduccion As String, ByVal cajas As Integer, ByVal unidades As Integer) As Boolean
                    Dim w As String = DimeCondicionPT(op, ot, codArticulo, codPedido, lineaProduccion)

                    Dim Sql As String = "UPDATE P_OrdenProdPT SET"
                    ' coalesce turns a NULL counter into zero before adding, so a line with no
                    ' CajasProd yet and cajas 12 ends with CajasProd 12, while PalesProd grows by
                    ' exactly 1 per call.
                    Sql &= " PalesProd=coalesce(PalesProd,0.)+1"
                    Sql &= ",CajasProd=coalesce(CajasProd,0)+" & cajas
                    Sql &= ",UnidadesProd=coalesce(UnidadesProd,0)+" & unidades
                    Sql &= " WHERE " & w
                    If _DB.EjecutarSql(Sql) Then
                        Return True
                    Else
                        Return False
                    End If
                End Function
                ''' <summary>
                ''' Sets the sort order of an order's product lines that have no work order yet,
                ''' from the P_Ordenacion row for the same customer type, customer, centre and
                ''' article.
                ''' </summary>
                Public Function AplicarSecuenciaTipo(ByVal OrdenProd As String) As Boolean
                    ' The new Orden is the configured Orden plus the delivery date minus the order
                    ' date as an integer times 1000; with a configured Orden of 5 and a gap of 3,
                    ' Orden becomes 3005. Lines with no matching P_Ordenacion row are left
                    ' unchanged by the join.
                    Dim Sql As String = "UPDATE P_OrdenProdPT SET Orden=O.Orden + CAST(P.FechaEntrega-OP.Fecha AS INT)*1000 FROM P_OrdenProdPT P"
                    Sql &= " JOIN P_OrdenProd OP ON OP.OrdenProd= P.OrdenProd"
                    Sql &= " JOIN P_Ordenacion O On O.TipoCliente=P.TipoCliente And P.Cliente=O.CLiente And O.Centro=P.Centro And O.CodArticulo=P.CodArticulo"
                    Sql &= " WHERE P.OrdenProd=" & _DB.SQL.PonComillas(OrdenProd)
                    Sql &= " And P.OrdenTrabajo Is NULL"
                    ' The result of EjecutarSql is not checked, so the method returns True either
                    ' way.
                    _DB.EjecutarSql(Sql)
                    Return True
                End Function

                ''' <summary>
                ''' Walks the order's product lines by Orden and raises an Orden by one when it
                ''' equals the value kept from the row before, so Orden values 3, 3, 7 become 3, 4,
                ''' 7.
                ''' </summary>
                Public Function ComprobarOrden(ByVal OP As String, Optional OT As String = "") As Boolean
                    Try

                        Dim Sql As String = "Select OrdenProd,Plantilla,Fase,Linea,Detalle,Orden"
                        Sql &= " FROM P_OrdenProdPT OPT"
                        Sql &= " WHERE OPT.OrdenProd=" & _DB.SQL.PonComillas(OP)
                        If OT <> "" Then
                            Sql &= " And OPT.OrdenTrabajo=" & _DB.SQL.PonComillas(OT)
                        End If
                        Sql &= " ORDER BY ORDEN"
                        Dim dt = _DB.DataTable(Sql)
                        ' Nothing to check means success.
                        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return True
                        ' Starts at -1 so the first row is never treated as a repeat.
                        Dim _OrdenAnterior As Integer = -1
                        For Each Dr As DataRow In dt.Rows
                            Dim _Orden As Integer = Extensiones.A_Integer_O(Dr("Orden"))
                            If _Orden = _OrdenAnterior Then
                                _Orden += 1
                                ' DimeCodigo builds the row's key from its key columns, and only
                                ' the Orden field of that row is updated.
                                Dim Cod As String = DimeCodigo(Dr)
                                Actualizar(Cod, New String() {"Orden"}, New Object() {_Orden})
                            End If
                            ' The value kept is the raised one, so the next row is compared with
                            ' the new Orden.
                            _OrdenAnterior = _Orden
                        Next
                        Return True
                    Catch ex As Exception
                        SW.Util.MostrarError(ex)
                        Return False
                    End Try

                End Function

                ''' <summary>
                ''' Finds the customer order of the product line that follows, or with anterior set
                ''' precedes, the given Orden in the same order and active work order, returning
                ''' CodPedido or an empty string. Example: with orden 2000 and anterior False, the
                ''' line with the smallest Orden above 2000 is taken.
                ''' </summary>
                Public Function DimePedidoOT_Siguiente(ByVal OP As String, ByVal OT As String, ByVal orden As Integer, ByVal anterior As Boolean _
                                                    , Optional ByRef lineaProduccion As String = "" _
                                                    , Optional ByRef codArticulo As String = "" _
                                                    , Optional ByRef lineaPedido As Integer = Nothing _
                                                    , Optional ByRef tipoCliente As String = "" _
                                                    , Optional ByRef cliente As String = "" _
                                                    , Optional ByRef centro As String = "" _
                                                    , Optional ByRef ordenSiguiente As Integer = Nothing _
                                                    , Optional verFinalizados As Boolean = False) As String

                    Dim Sql As String = "Select TOP 1 OPT.CodPedido,OPT.LineaPedido"
                    Sql &= ",OPT.TipoCliente,OPT.Cliente,OPT.Centro"
                    Sql &= ",OPT.LineaProduccion,OPT.Codarticulo,OPT.Orden"
                    Sql &= " FROM P_OrdenTrabajo OT"
                    Sql &= " JOIN P_OrdenProdPT OPT On OPT.OrdenTrabajo=OT.OrdenTrabajo"
                    Sql &= " WHERE OPT.OrdenProd=" & _DB.SQL.PonComillas(OP)
                    Sql &= " And OT.OrdenTrabajo=" & _DB.SQL.PonComillas(OT)
                    Sql &= " And OT.Estado=" & EstadosOrdenesTrabajo.Activa.ToString.SQL_EntreComillas("'")
                    ' By default lines in the Finalizada or Pendiente state are skipped;
                    ' verFinalizados keeps them.
                    If Not verFinalizados Then
                        Sql &= " AND OPT.Estado<>'" & Estados.Finalizada.ToString & "' AND OPT.Estado<>'" & Estados.Pendiente.ToString & "'"
                    End If
                    ' The strict less-than or greater-than excludes the line at the given Orden
                    ' itself.
                    If anterior Then
                        Sql &= " AND OPT.Orden<" & orden
                    Else
                        Sql &= " AND OPT.Orden>" & orden
                    End If
                    ' lineaProduccion and codArticulo act as optional filters on the work order;
                    ' they are not written back from the row found.
                    If lineaProduccion <> "" Then
                        Sql &= " AND OT.LineaProduccion=" & _DB.SQL.PonComillas(lineaProduccion)
                    End If
                    If codArticulo <> "" Then
                        Sql &= " AND OT.CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
                    End If

                    Sql &= " AND OPT.CodPedido IS NOT NULL"
                    Sql &= " ORDER BY OPT.Orden"
                    ' Descending order for the previous line makes TOP 1 pick the nearest Orden
                    ' below the given one instead of the lowest.
                    If anterior Then Sql &= " DESC"
                    Dim dt = _DB.DataTable(Sql)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return ""
                    Dim dr As DataRow = dt.Rows(0)
                    If dr Is Nothing Then Return ""
                    ' Fills the ByRef outputs from the row found; lineaPedido and ordenSiguiente
                    ' go through A_Integer_O, the rest through ToString.
                    lineaPedido = Extensiones.A_Integer_O(dr(1))
                    tipoCliente = dr(2).ToString
                    cliente = dr(3).ToString
                    centro = dr(4).ToString
                    ordenSiguiente = Extensiones.A_Integer_O(dr("Orden"))
                    Return dr(0).ToString

                End Function


                ''' <summary>
                ''' Returns the customer order of the active line in an active work order, skipping
                ''' Finalizada and Pendiente lines; with several candidates the user picks one from
                ''' a grid.
                ''' </summary>
                Public Function DimePedidoOT_Activa(ByVal OP As String, ByVal OT As String _
                                                    , Optional ByRef lineaProduccion As String = "" _
                                                    , Optional ByRef codArticulo As String = "" _
                                                    , Optional ByRef lineaPedido As Integer = Nothing _
                                                    , Optional ByRef tipoCliente As String = "" _
                                                    , Optional ByRef cliente As String = "" _
                                                    , Optional ByRef centro As String = "" _
                                                    , Optional ByRef orden As Integer = Nothing _
                                                    ) As String

                    Dim Sql As String = "SELECT TOP 1 OPT.CodPedido,OPT.LineaPedido"
                    Sql &= ",OPT.TipoCliente,OPT.Cliente,OPT.Centro"
                    Sql &= ",OPT.LineaProduccion,OPT.Codarticulo,OPT.Orden"
                    Sql &= " FROM P_OrdenTrabajo OT"
                    Sql &= " JOIN P_OrdenProdPT OPT ON OPT.OrdenTrabajo=OT.OrdenTrabajo"
                    Sql &= " WHERE OPT.OrdenProd=" & _DB.SQL.PonComillas(OP)
                    Sql &= " AND OT.OrdenTrabajo=" & _DB.SQL.PonComillas(OT)
                    Sql &= " AND OT.Estado=" & EstadosOrdenesTrabajo.Activa.ToString.SQL_EntreComillas("'")
                    Sql &= " AND OPT.Estado<>'" & Estados.Finalizada.ToString & "' AND OPT.Estado<>'" & Estados.Pendiente.ToString & "'"
                    If lineaProduccion <> "" Then
                        Sql &= " AND OT.LineaProduccion=" & _DB.SQL.PonComillas(lineaProduccion)
                    End If
                    If codArticulo <> "" Then
                        Sql &= " AND OT.CodArticulo=" & _DB.SQL.PonComillas(codArticulo)
                    End If
                    Sql &= " AND OPT.CodPedido IS NOT NULL"
                    Sql &= " ORDER BY OPT.Orden"
                    Dim dt = _DB.DataTable(Sql)
                    If dt Is Nothing OrElse dt.Rows.Count = 0 Then Return ""
                    Dim dr As DataRow = Nothing
                    ' A single row is used directly and fills the ByRef outputs below.
                    If dt.Rows.Count = 1 Then
                        dr = dt.Rows(0)
                    Else
                        ' The grid returns the chosen row through dr; in this branch only
                        ' CodPedido is returned, and the ByRef outputs are not filled.
                        DorraLor.XtraGridManager.MostrarGrid_Seleccion("Seleccione el pedido activo", dt, , , "SelPedActivo", , , dr)
                        If dr Is Nothing Then Return ""
                        Return dr(0).ToString
                    End If
                    If dr Is Nothing Then Return ""
                    lineaPedido = Extensiones.A_Integer_O(dr(1))
                    tipoCliente = dr(2).ToString
                    cliente = dr(3).ToString
                    centro = dr(4).ToString
                    orden = Extensiones.A_Integer_O(dr("Orden"))
                    Return dr(0).ToString
                End Function
                ''' <summary>
                ''' Copia un registro de produccion de un pedido a otro pedido
                ''' </summary>
                ''' <param name="codigo">OP,PT,Fase,Linea,Detalle</param>
                ''' <returns>OP,PT,Fase,Linea,Detalle</returns>
                Public Function Duplicar_PT(ByVal codigo As String) As String
                    ' W is passed to VCad for each part in turn, so the five comma-separated parts
                    ' are read in key order: OrdenProd, Plantilla, Fase, Linea and Detalle.
                    Dim W As String = codigo
                    Dim OP As String = SL.Datos.VCad(W, ",")
                    Dim PT As String = SL.Datos.VCad(W, ",")
                    Dim Fase As String = SL.Datos.VCad(W, ",")
                    ' Linea and Detalle go through CInt, so a part that is not a number raises an
                    ' exception here.
                    Dim Linea As Integer = CInt(SL.Datos.VCad(W, ","))
                    Dim Detalle As Integer = CInt(SL.Datos.VCad(W, ","))

                    ' Condition for the rows with the same OrdenProd, Plantilla, Fase and Linea;
                    ' NuevoCodigo gets a new code under it.
                    Dim Cw As String = "OrdenProd=" & _DB.SQL.PonComillas(OP)
                    Cw &= " AND Plantilla=" & _DB.SQL.PonComillas(PT)
                    Cw &= " AND Fase=" & _DB.SQL.PonComillas(Fase)
                    Cw &= " AND Linea=" & Linea.ToString

                    Dim Cod As String = NuevoCodigo(Cw)
                    ' The new key keeps the first four parts of the source key and takes the new
                    ' code as its last part, and Clonar copies the source row to that key.
                    Cod = OP & "," & PT & "," & Fase & "," & Linea & "," & Cod
                    Clonar(codigo, Cod)
                    Return Cod
                End Function

            End Class

        End Class

    End Class


End Class
