' Tracks automated pallets from the first scanned box tower to the final pallet record, and
' defines small master classes for pallet lines, production series, process screens and box
' inventory. Each tower scan enters through the public IncrementarPalet. On the first read it
' starts the pallet with a sync. It then stores a line through Lineas, runs the increment sync and
' raises NumCajasLeidas, and it finalizes the pallet once the reads reach NumCajasPrevistas.
' Finalization either runs the end sync or, on the manual path, writes Definitivo with final
' counts and builds the final pallet record through __Producto; both paths push produced boxes
' into the planning. Boxes left over can be split into a twin or paired pallet cloned from the
' original.
Imports System.Windows.Forms
Imports System.Math
Imports StrExtensiones
Imports SW.Util

Partial Public Class __Core
    Partial Public Class __Empresa
        Partial Public Class __Produccion

            Partial Public Class __PaletsAut
                Inherits NorsaNia.__Maestro

                ''' <summary>
                ''' In-memory copy of one pallet's data, filled by CargarDatos and handed to
                ''' GeneraPalet when a twin or paired pallet is cloned from an existing one.
                ''' </summary>
                Structure DatosPalet
                    Public op, ot, lineaProd As String
                    Public fechaProd As Date
                    Public idPalet, idGeneracion As Integer
                    Public articulo As __Empresa.__Producto.EvdebexArticulo
                    Public codPedido As String
                    Public lineaPedido As Integer
                    Public tipoTercero, cliente, centro, plataforma As String
                    Public fechaEntrega As Date
                    Public cajas, unidades As Integer
                    Public orden As Integer
                    Public cajasVacias As Integer
                    Public picos As Boolean
                    Public cajasFaltan As Integer
                    Public estado As EstadosPalet
                    Public observaciones As String
                End Structure

                ''' <summary>
                ''' Sync names for the start, increment and end of a pallet, passed to
                ''' EjecutarSincro together with a WHERE fragment on the P or L alias.
                ''' </summary>
                Private ReadOnly _strSincroIniPalet As String
                Private ReadOnly _strSincroIncremento As String
                Private ReadOnly _strSincroFinPalet As String


                ''' <summary>
                ''' Stored in the Estado column as the member name through ToString, for example
                ''' 'Iniciado', so renaming a member changes the text the database expects.
                ''' </summary>
                Enum EstadosPalet
                    Provisional
                    Pendiente
                    Iniciado
                    Finalizado
                    Definitivo
                End Enum

                ''' <summary>
                ''' Tells GeneraPalet how a pallet came to exist. This file uses Manual for twins
                ''' and EmparejarImpares for pairs.
                ''' </summary>
                Enum ProcedimientoGeneracionPalets
                    Manual
                    GenerarPicos
                    EmparejarImpares
                    Seguimiento
                End Enum

                ''' <summary>
                ''' Handles one tower scan of up to three box ids. Returns True if the scan was
                ''' recorded, and also if it completed the pallet; otherwise respError holds the
                ''' reason. respLogOk collects the steps as lines separated by CRLF.
                ''' </summary>
                Public Function IncrementarPalet(ByVal idPalet As Integer, ByVal datamatrix As String, ByVal idCaja1 As String, ByVal idCaja2 As String, ByVal idCaja3 As String, ByVal lote As String, Optional ByRef respLogOk As String = "", Optional ByRef respError As String = "") As Boolean
                    Dim dr = DataRow(idPalet)
                    If dr Is Nothing Then
                        respError = "Palet no encontrado " & idPalet
                        Return False
                    End If
                    ' Blank or whitespace ids are not counted, so one to three boxes can be read
                    ' per call, depending on which ids are filled.
                    Dim numCajas As Integer
                    If Not String.IsNullOrWhiteSpace(idCaja1) Then numCajas += 1
                    If Not String.IsNullOrWhiteSpace(idCaja2) Then numCajas += 1
                    If Not String.IsNullOrWhiteSpace(idCaja3) Then numCajas += 1
                    Dim cajasTorre As Integer = _DB.A_Integer(dr("CajasTorre"))
                    If numCajas = 0 Then
                        respError = "No hay cajas"
                        Return False
                    End If
                    ' The tower must contain exactly the CajasTorre boxes set on the pallet. For
                    ' example, two ids against CajasTorre 3 is rejected before anything is
                    ' written.
                    If numCajas <> cajasTorre Then
                        respError = "La torre tiene " & numCajas & " cajas y debería tener " & cajasTorre
                        Return False
                    End If
                    Dim previstas As Integer = _DB.A_Integer(dr("NumCajasPrevistas"))
                    Dim leidas As Integer = _DB.A_Integer(dr("NumCajasLeidas"))
                    Dim estado As String = dr("Estado").ToString
                    Dim recienIniciado As Boolean
                    ' Zero reads means the pallet has not started. The start sync runs first, and
                    ' recienIniciado later tells the private overload to set Estado and
                    ' FechaInicioPalet in the same UPDATE.
                    If leidas = 0 Then
                        '-- iniciar el palet
                        If IniciarLecturasPalet(idPalet) Then
                            respLogOk = "Palet iniciado " & idPalet.ToString
                            recienIniciado = True
                            _core.Utilidades.RegistrarLog("PaletAutomatico", respLogOk, False)
                        Else
                            respError = "Error iniciando palet " & idPalet
                            _core.Utilidades.RegistrarLog("PaletAutomatico", respError, True)
                            Return False
                        End If
                    End If
                    ' Resolves to the private overload through its extra numCajas and
                    ' recienIniciado arguments. It does not call itself.
                    If Not IncrementarPalet(idPalet, datamatrix, idCaja1, idCaja2, idCaja3, numCajas, recienIniciado, lote) Then
                        respError = "Error incrementado palet " & idPalet
                        _core.Utilidades.RegistrarLog("PaletAutomatico", respError, True)
                        Return False
                    End If
                    If respLogOk <> "" Then respLogOk = respLogOk & vbCrLf
                    Dim m = "Palet incrementado " & idPalet
                    _core.Utilidades.RegistrarLog("PaletAutomatico", m, False)
                    respLogOk = respLogOk & m
                    ' leidas is the value read before this scan, so the new count is computed
                    ' locally instead of re-reading the row. For example, 38 read plus 3 scanned
                    ' gives 41 against 40 planned, which finalizes the pallet.
                    leidas += numCajas
                    If leidas >= previstas Then
                        Dim cajasVacias As Integer = _DB.A_Integer(dr("CajasVacias"))
                        ' Empty boxes are read but are not product. With 41 read and 2 empty, 39
                        ' boxes are reported as produced.
                        Dim cajasProd As Integer = leidas - cajasVacias
                        If FinalizarLecturasPalet(idPalet, False, cajasProd) Then
                            If respLogOk <> "" Then respLogOk = respLogOk & vbCrLf
                            m = "Palet finalizado " & idPalet
                            _core.Utilidades.RegistrarLog("PaletAutomatico", m, False)
                            respLogOk = respLogOk & m

                            Return True
                        Else
                            respError = "Error finalizando palet " & idPalet
                            _core.Utilidades.RegistrarLog("PaletAutomatico", respError, True)
                            Return False
                        End If
                    End If
                    Return True
                End Function


                ''' <summary>
                ''' Runs the start-of-pallet sync filtered to this pallet through the P alias.
                ''' Returns the sync result and logs both outcomes.
                ''' </summary>
                Private Function IniciarLecturasPalet(ByVal idPalet As Integer) As Boolean
                    Dim strWhere As String = "P.IdPalet=" & idPalet.ToString

                    _core.Utilidades.RegistrarLog("PaletizadoAut", "Iniciando Sincro de inicio de palet: " & strWhere)
                    If _core.Utilidades.Sincro.EjecutarSincro(_strSincroIniPalet, strWhere) Then
                        _core.Utilidades.RegistrarLog("PaletizadoAut", "Sincro de inicio de palet correcto: " & strWhere, False)
                        Return True
                    Else
                        _core.Utilidades.RegistrarLog("PaletizadoAut", "Sincro de inicio de palet con errores: " & strWhere, True)
                        Return False
                    End If
                End Function


                ''' <summary>
                ''' The steps run in a fixed order. First the line is stored to get its IdLinea,
                ''' then the increment sync runs for that line only, and last the counter is raised.
                ''' If either earlier step fails, it returns False before NumCajasLeidas is touched.
                ''' </summary>
                Private Function IncrementarPalet(ByVal idPalet As Integer, ByVal datamatrix As String, ByVal idCaja1 As String, ByVal idCaja2 As String, ByVal idCaja3 As String, ByVal numCajas As Integer, ByVal recienIniciado As Boolean, ByVal lote As String) As Boolean
                    Dim idLinea As Integer
                    If Lineas.GrabarNuevaLinea(idPalet, datamatrix, idCaja1, idCaja2, idCaja3, numCajas, lote, idLinea) Then
                        ' The L alias matches the one __PaletsAutLin declares for its table in
                        ' Crear_DD.
                        Dim strWhere As String = "L.IdLinea=" & idLinea.ToString

                        _core.Utilidades.RegistrarLog("PaletizadoAut", "Iniciando Sincro de incremento de palet: " & strWhere)
                        If _core.Utilidades.Sincro.EjecutarSincro(_strSincroIncremento, strWhere) Then
                            _core.Utilidades.RegistrarLog("PaletizadoAut", "Sincro de incremento de palet correcto: " & strWhere, False)

                            Dim sql = "UPDATE " & Tabla & " SET"
                            ' The count is added inside SQL rather than written as an absolute
                            ' value, so the UPDATE works from the stored count and not from the
                            ' caller's copy.
                            sql = sql & " NumCajasLeidas=NumCajasLeidas+" & numCajas.ToString
                            If recienIniciado Then
                                sql = sql & ",Estado=" & EstadosPalet.Iniciado.ToString.SQL_EntreComillas
                                sql = sql & ",FechaInicioPalet=GETDATE()"
                            End If
                            sql = sql & " WHERE IdPalet=" & idPalet.ToString
                            ' A result of 0 from EjecutarSql is treated as failure, which includes
                            ' an UPDATE that matched no pallet row.
                            If _DB.EjecutarSql(sql) = 0 Then
                                _core.Utilidades.RegistrarLog("PaletizadoAut", "Sincro de incremento de palet con errores: " & strWhere, True)
                                Return False
                            Else
                                Return True
                            End If
                        Else
                            Return False
                        End If
                    Else
                        Return False
                    End If
                End Function

                ''' <summary>
                ''' Clones the pallet for the pending boxes as a Provisional pallet with no order,
                ''' customer, centre or platform. It is marked as picos and generated as
                ''' EmparejarImpares. idNuevoPalet receives the new id. Zero or negative pending
                ''' boxes return False at once.
                ''' </summary>
                Public Function GenerarPareja(ByVal idPalet As Integer, ByVal cajasPendientes As Integer, Optional ByRef idNuevoPalet As Integer = 0) As Boolean
                    If cajasPendientes <= 0 Then Return False
                    Dim sa = CargarDatos(idPalet)
                    sa.cajas = cajasPendientes
                    ' Counts are reset so the clone starts with only the pending boxes and no
                    ' empty boxes or units.
                    sa.cajasVacias = 0
                    sa.unidades = 0
                    sa.estado = EstadosPalet.Provisional
                    sa.codPedido = ""
                    sa.lineaPedido = 0
                    sa.tipoTercero = ""
                    sa.centro = ""
                    sa.cliente = ""
                    sa.plataforma = ""
                    sa.picos = True
                    If Not GeneraPalet(sa, ProcedimientoGeneracionPalets.EmparejarImpares, idNuevoPalet) Then Return False
                    Return True
                End Function

                ''' <summary>
                ''' Asks the user first and returns False if the answer is not Yes. It then clones
                ''' the pallet as Pendiente for the pending boxes and moves those boxes out of the
                ''' original's plan.
                ''' </summary>
                Public Function GenerarPaletGemelo(ByVal idPalet As Integer, ByVal cajasPendientes As Integer, Optional omitirCliente As Boolean = False, Optional ByRef idNuevoPalet As Integer = 0) As Boolean
                    If cajasPendientes <= 0 Then Return False
                    If MsgBox("¿Desea generar un palet por la diferencia?" & vbCrLf & "Cajas pendientes =" & cajasPendientes, MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return False
                    Dim sa = CargarDatos(idPalet)
                    sa.cajas = cajasPendientes
                    sa.cajasVacias = 0
                    sa.unidades = 0
                    sa.estado = EstadosPalet.Pendiente
                    ' With omitirCliente the clone loses its order and customer data and becomes a
                    ' picos pallet, as in GenerarPareja. Otherwise it keeps the original's order.
                    If omitirCliente Then
                        sa.codPedido = ""
                        sa.lineaPedido = 0
                        sa.tipoTercero = ""
                        sa.centro = ""
                        sa.cliente = ""
                        sa.plataforma = ""
                        sa.picos = True
                    End If
                    If Not GeneraPalet(sa, ProcedimientoGeneracionPalets.Manual, idNuevoPalet) Then Return False
                    ' Moves the pending boxes from the original, clamped at zero. For example, 40
                    ' planned with 12 pending leaves 28, and 10 planned with 12 pending leaves 0.
                    Dim sacajas As Integer = _DB.A_Integer(ValorCampo(idPalet, "NumCajasPrevistas"))
                    sacajas -= cajasPendientes
                    If sacajas < 0 Then sacajas = 0
                    Actualizar(idPalet, {"NumCajasPrevistas"}, {sacajas}, , , False, , True)
                    Return True
                End Function

                ''' <summary>
                ''' Interactive finish for a pallet in Iniciado state. It asks for confirmation,
                ''' finishes it, and then offers a twin pallet for any boxes not read. cancelado is
                ''' set when nothing was done. idPaletDiferencias receives the twin's id.
                ''' </summary>
                Public Function FinalizarLecturasPaletIniciado(ByVal idPalet As Integer, Optional ByRef cancelado As Boolean = False, Optional ByRef idPaletDiferencias As Integer = 0) As Boolean

                    If idPalet <> 0 Then
                        Dim estado As EstadosPalet
                        estado = DimeEstadoPalet(idPalet)
                        ' For any state other than Iniciado the empty branch does nothing, and
                        ' control falls through to the "not started" message below.
                        If estado <> EstadosPalet.Iniciado Then
                        Else
                            If MsgBox("¿Está seguro de que desea marcar el palet como finalizado?",
                                      MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                                Dim cajasPendientes As Integer = 0
                                ' Passing an Integer variable selects the overload whose second
                                ' parameter is ByRef Integer, so cajasPendientes comes back
                                ' filled. This is not a recursive call.
                                If FinalizarLecturasPaletIniciado(idPalet, cajasPendientes) Then
                                    ' The result of the twin offer is ignored. The finish already
                                    ' succeeded, so True is returned even if the user declines or
                                    ' no boxes are pending.
                                    GenerarPaletGemelo(idPalet, cajasPendientes, False, idPaletDiferencias)
                                    Return True
                                Else
                                    Return False
                                End If
                            Else
                                cancelado = True
                                Return False
                            End If
                        End If
                        ' Reached only after the state check fails. With no Return here, the
                        ' function ends and yields the default False.
                        MsgBox("El palet " & idPalet & " no está iniciado. Proceso cancelado.")
                        cancelado = True
                    Else
                        ' With no pallet given, the function also ends with the default False.
                        SW.Util.DarMensaje("No se ha indicado el palet")
                        cancelado = True
                    End If

                End Function

                ''' <summary>
                ''' Derives the counts from the stored row and runs the automatic finish. For
                ''' example, 40 planned, 30 read and 1 empty gives 29 produced and 10 pending.
                ''' Pending never goes below zero when more boxes were read than planned.
                ''' </summary>
                Public Function FinalizarLecturasPaletIniciado(ByVal idPalet As Integer, Optional ByRef cajasPendientes As Integer = 0) As Boolean
                    Dim dr = DataRow(idPalet)
                    Dim cajasPrevistas As Integer = _DB.A_Integer(dr("NumCajasPrevistas"))
                    Dim cajasLeidas As Integer = _DB.A_Integer(dr("NumCajasLeidas"))
                    Dim cajasVacias As Integer = _DB.A_Integer(dr("CajasVacias"))
                    Dim cajasProd = cajasLeidas - cajasVacias
                    cajasPendientes = Max(cajasPrevistas - cajasLeidas, 0)
                    Return FinalizarLecturasPalet(idPalet, False, cajasProd)
                End Function

                ''' <summary>
                ''' Records the pallet's production against its production and work orders. The
                ''' PaletAut_NoActProd configuration flag skips this step and reports success.
                ''' Returns False on any failure, and exceptions are shown through MostrarError
                ''' instead of being thrown.
                ''' </summary>
                Public Function ActualizarProduccionEnLaPlanificacion(dr As DataRow, cajasProd As Integer, unidadesProd As Integer) As Boolean
                    Try
                        If A_Boolean(_core.ParametroConfiguracion("PaletAut_NoActProd")) Then
                            Return True
                        End If
                        Dim op As String = dr("OrdenProd").ToString
                        Dim ot As String = dr("OrdenTrabajo").ToString
                        Dim lineaProd As String = dr("LineaProduccionPlan").ToString
                        ' The planning line takes priority, and LineaProduccion is used only when
                        ' LineaProduccionPlan is empty.
                        If lineaProd = "" Then lineaProd = dr("LineaProduccion").ToString
                        Dim codArticulo As String = dr("CodArticulo").ToString
                        Dim codPedido As String = dr("CodPedido").ToString
                        Dim cliente As String = dr("Cliente").ToString
                        Dim centro As String = dr("Centro").ToString
                        Dim udCaja As Integer = _DB.A_Integer(dr("UdCaja"))
                        Dim cajasPrevistas As Integer = _DB.A_Integer(dr("NumCajasPrevistas"))
                        Dim cajasLeidas As Integer = _DB.A_Integer(dr("NumCajasLeidas"))
                        Dim observaciones As String = dr("Observaciones").ToString
                        ' Without an order code the pallet's production is split by its
                        ' Observaciones. Each entry separated by a tab is processed on its own.
                        If codPedido = "" Then
                            Dim desglosadoOk As Integer, desglosadoKo As Integer
                            If observaciones <> "" Then
                                For Each s In observaciones.Split(Chr(9))
                                    If s <> "" Then
                                        ' pico is the value VCad derives from the entry with the
                                        ' "x" separator. Entries where it is not numeric are
                                        ' skipped without counting as success or failure.
                                        Dim pico As String = SL.Datos.VCad(s, "x")
                                        If s <> "" AndAlso IsNumeric(pico) Then
                                            ' Units are recomputed for each entry from its own box
                                            ' count. For example, 12 units per box and a pico of 5
                                            ' give 60. The entry itself goes in the order-code
                                            ' position of ActualizarProduccion.
                                            unidadesProd = udCaja * A_Integer(pico)
                                            If _core.Empresa.Produccion.OrdenProdPt.ActualizarProduccion(
                                                        op, ot, codArticulo, s, lineaProd, A_Integer(pico), unidadesProd) Then
                                                DarMensaje("Pico OK: " + pico + " x " + s)
                                                desglosadoOk += 1
                                            Else
                                                _core.Utilidades.W_Ko("Error marcando producción como finalizada")
                                                desglosadoKo += 1
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                            ' The split counts as done only if at least one entry succeeded and
                            ' none failed. Empty observations, or entries with no numeric pico,
                            ' therefore return False.
                            If desglosadoOk > 0 AndAlso desglosadoKo = 0 Then Return True
                            Return False
                        Else
                            ' With an order code, a single update carries all produced boxes and
                            ' units. Its failure is logged and falls through to the final Return
                            ' False.
                            If _core.Empresa.Produccion.OrdenProdPt.ActualizarProduccion(
                                        op, ot, codArticulo, codPedido, lineaProd, cajasProd, unidadesProd) Then
                                _core.Utilidades.RegistrarLog("PaletAutomatico", "OP:" + op + " OT:" + ot + " Cajas:" & cajasProd)
                                Return True
                            Else
                                _core.Utilidades.RegistrarLog("PaletAutomatico", "ERROR ACTUALIZANDO OP:" + op + " OT:" + ot + " Cajas:" & cajasProd & " CodPedido:" + codPedido)
                            End If
                        End If
                    Catch ex As Exception
                        MostrarError(ex, "")
                    End Try
                    Return False
                End Function

                ''' <summary>
                ''' Ends box reading for a pallet. With omitirSincro False it runs the end sync and
                ''' sets Finalizado. With omitirSincro True it is the manual path: it skips the
                ''' sync, sets Definitivo with final counts, and then builds the final pallet
                ''' record.
                ''' </summary>
                Public Function FinalizarLecturasPalet(ByVal idPalet As Integer, ByVal omitirSincro As Boolean, ByVal cajasProd As Integer, Optional ByVal unidadesProd As Integer = 0, Optional ByVal fechaEnvasado As Date = Nothing, Optional ByVal lote As Long = 0, Optional ByVal LInfoComEti As Control = Nothing) As Boolean
                    Dim strWhere As String = "P.IdPalet=" & idPalet.ToString

                    If Not omitirSincro Then _core.Utilidades.RegistrarLog("PaletizadoAut", "Iniciando Sincro de fin de palet: " & strWhere)
                    ' OrElse keeps the sync from running on the manual path. On the automatic path
                    ' a failed sync returns False before any update.
                    If omitirSincro OrElse _core.Utilidades.Sincro.EjecutarSincro(_strSincroFinPalet, strWhere) Then
                        If Not omitirSincro Then _core.Utilidades.RegistrarLog("PaletizadoAut", "Sincro de fin de palet correcto: " & strWhere)
                        Dim sql = "UPDATE " & Tabla & " SET"
                        If omitirSincro Then
                            sql &= " Estado=" & EstadosPalet.Definitivo.ToString.SQL_EntreComillas
                            ' On the manual path the given produced count overwrites both the read
                            ' and the final counts. COALESCE keeps an existing start date and
                            ' fills one in only for pallets that never started.
                            sql &= ",NumCajasLeidas=" & cajasProd.ToString
                            sql &= ",NumCajasFinales=" & cajasProd.ToString
                            sql &= ",FechaFinPalet=GETDATE()"
                            sql &= ",FechaInicioPalet=COALESCE(FechaInicioPalet,GETDATE())"
                        Else
                            sql &= " Estado=" & EstadosPalet.Finalizado.ToString.SQL_EntreComillas
                        End If
                        sql &= ",FechaFinLecturas=GETDATE()"
                        sql &= " WHERE IdPalet=" & idPalet
                        ' The row count returned by EjecutarSql is used as a Boolean here, so any
                        ' non-zero count counts as success.
                        If _DB.EjecutarSql(sql) Then
                            Dim msgTipo As String
                            If omitirSincro Then
                                msgTipo = "(Manual)"
                            Else
                                msgTipo = "(Automatico)"
                            End If
                            _core.Utilidades.RegistrarLog("PaletAutomatico", "Palet finalizado " & msgTipo & " OK " & idPalet, False)
                            ' The row is read again after the UPDATE, so the planning and final
                            ' record see the new state and counts.
                            Dim dr = DataRow(idPalet)
                            ' Zero units means the caller did not supply them, so they are derived
                            ' from units per box. For example, 12 units per box times 29 boxes
                            ' gives 348.
                            If unidadesProd = 0 Then
                                Dim udCaja As Integer = _DB.A_Integer(dr("UdCaja"))
                                unidadesProd = udCaja * cajasProd
                            End If
                            ' The planning result only decides whether the OK message is shown. A
                            ' failure there does not fail the finish.
                            If ActualizarProduccionEnLaPlanificacion(dr, cajasProd, unidadesProd) Then
                                DarMensaje("Palet finalizado OK")
                            End If
                            ' The manual path creates the final pallet and passes True for
                            ' noMarcarProduccionEnLaPlanificacion, because the planning was
                            ' updated just above. Its result becomes the result of this function.
                            If omitirSincro Then Return GenerarPaletFinal(dr, cajasProd, unidadesProd, True, True, fechaEnvasado, lote, LInfoComEti)
                            Return True
                        Else
                            _core.Utilidades.RegistrarLog("PaletAutomatico", "Error finalizando palet " & idPalet, True)
                            Return False
                        End If
                    Else
                        If Not omitirSincro Then _core.Utilidades.RegistrarLog("PaletizadoAut", "Sincro de fin de palet con errores: " & strWhere, True)
                        Return False
                    End If
                End Function

                ''' <summary>
                ''' Builds the final pallet record through __Producto.NuevoPaletCYE from the stored
                ''' row. That includes expedition data for the order line, article defaults for the
                ''' customer and centre, the finished-goods location and the recipe from
                ''' configuration. Returns True only if a record id comes back.
                ''' </summary>
                Private Function GenerarPaletFinal(ByVal dr As DataRow, ByVal cajasProd As Integer, ByVal unidadesProd As Integer, ByVal sacarEtiqueta As Boolean, ByVal noMarcarProduccionEnLaPlanificacion As Boolean, ByVal fechaEnvasado As Date, Optional ByVal lote As Long = 0, Optional ByVal LInfoComEti As Control = Nothing) As Boolean

                    Dim prod As New __Empresa.__Producto(_core, LInfoComEti)
                    Dim idPalet As Integer = _DB.A_Integer(dr("IdPalet"))
                    Dim op As String = dr("OrdenProd").ToString
                    Dim ot As String = dr("OrdenTrabajo").ToString
                    Dim observa As String
                    Dim codArticulo As String = dr("CodArticulo").ToString
                    Dim cliente As String = dr("Cliente").ToString
                    Dim centro As String = dr("Centro").ToString
                    Dim fecha As Date
                    If IsDate(dr("FechaEntrega")) Then fecha = CDate(dr("FechaEntrega")) Else fecha = Now
                    Dim codPedido As String = dr("CodPedido").ToString
                    Dim lineaPedido As Integer = _DB.A_Integer(dr("LineaPedido"))
                    Dim datosExpedicion As __Empresa.__Producto.EvdebexExpedicion = prod.Expedicion(codPedido, lineaPedido)
                    Dim predeter_OAR As __Empresa.__Producto.EvdebexArticulo = prod.Articulo(codArticulo, cliente, centro)
                    Dim u = _core.ParametroConfiguracion("UbicacionPT")
                    Dim linea As String = dr("LineaProduccion").ToString
                    Dim lote2 As String = ""
                    ' With a lot number, the packaging date comes from the argument or else
                    ' from the lot. If the lot gives no date, the prompt repeats until a
                    ' valid date is entered, and the result then goes through CDate.
                    ' Cancelling the prompt returns False.
                    If lote <> 0 Then
                        lote2 = lote.ToString
                        If fechaEnvasado = Nothing Then
                            Dim s1 = _core.SGI.DimeFechaEnvasadoBiz(lote2)
                            If Not IsDate(s1) Then
                                Do
                                    If Not StrInputBox("Fecha de envasado", s1) Then Return False
                                Loop Until IsDate(s1)
                            End If
                            fechaEnvasado = CDate(s1)
                        End If
                    Else
                        ' Without a lot number, ComprobarDatamatrix is called again and again
                        ' until it returns True. The loop has no other exit. lote2 and
                        ' fechaEnvasado are handed to it as arguments.
                        Do Until _core.Utilidades.ComprobarDatamatrix(codArticulo, , , lote2, , , fechaEnvasado)
                        Loop
                    End If
                    ' When a lot was given, lote2 is its own text, so the value round-trips.
                    ' Otherwise a numeric lot produced by the check above replaces lote.
                    If IsNumeric(lote2) Then lote = CLng(lote2)
                    observa = ""
                    Dim receta = _core.ParametroConfiguracion("PA_RecetaEnfardado")
                    Dim idRegistro = prod.NuevoPaletCYE(linea, fechaEnvasado, datosExpedicion, predeter_OAR, cajasProd, unidadesProd, op, ot, lote, u, sacarEtiqueta, receta, observa, noMarcarProduccionEnLaPlanificacion, idPalet)

                    ' An empty id from NuevoPaletCYE is the only failure signal checked.
                    If idRegistro <> "" Then
                        _core.Utilidades.W_Ok("Registro creado " & idRegistro)
                        Return True
                    Else
                        _core.Utilidades.W_Ko("Error grabando registro")
                        Return False
                    End If

                End Function

                ''' <summary>
                ''' Loads the pallet row by id and delegates to the DataRow overload, for callers
                ''' that only have the id.
                ''' </summary>
                Public Function GenerarPaletFinal(idPalet As Integer, cajasProd As Integer, unidadesProd As Integer, sacarEtiqueta As Boolean, noMarcarProduccionEnLaPlanificacion As Boolean, fechaEnvasado As Date, Optional ByVal lote As Long = 0, Optional ByVal LInfoComEti As Control = Nothing) As Boolean
                    Dim dr = DataRow(idPalet)
                    Return GenerarPaletFinal(dr, cajasProd, unidadesProd, sacarEtiqueta, noMarcarProduccionEnLaPlanificacion, fechaEnvasado, lote, LInfoComEti)
                End Function

            End Class

            ''' <summary>
            ''' Master for the per-scan lines of a pallet, table P_PaletsAutLin with alias L and key
            ''' IdLinea, sorted by Orden. GrabarNuevaLinea is the writer used by the increment path.
            ''' </summary>
            Public Class __PaletsAutLin
                Inherits NorsaNia.__Maestro

                Private ReadOnly _core As __Core

                Public Sub New(ByVal core_ As __Core)

                    MyBase.New(core_.Conexion, "PaletsAutLin", Crear_DD("P_PaletsAutLin", "L", "IdLinea", "", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True, 0), "Detalle de palets automatizados")
                    CampoOrden = "Orden"
                    _core = core_
                End Sub

                ''' <summary>
                ''' Inserts one scan line and returns its new IdLinea through idLinea, or 0 when the
                ''' insert fails. The increment sync filters on that id, so a 0 here stops the
                ''' increment.
                ''' </summary>
                Public Function GrabarNuevaLinea(ByVal idPalet As Integer, ByVal datamatrix As String, ByVal idCaja1 As String, ByVal idCaja2 As String, ByVal idCaja3 As String, ByVal numCajas As Integer, ByVal lote As String, Optional ByRef idLinea As Integer = 0) As Boolean
                    ' The packaging date is looked up from the lot. It is stored in FechaEnvasado
                    ' through CV_Incrementar only when the lookup yields a valid date, and
                    ' otherwise the column is left out of the insert.
                    Dim fecha = _core.SGI.DimeFechaEnvasadoBiz(lote)
                    Dim campos As String() = {"IdPalet", "Datamatrix", "IdCaja1", "IdCaja2", "IdCaja3", "NumCajas", "Lote"}
                    Dim valores As Object() = {idPalet, datamatrix, idCaja1, idCaja2, idCaja3, numCajas, lote}
                    If IsDate(fecha) Then _DB.CV_Incrementar(campos, valores, "FechaEnvasado", CDate(fecha))
                    ' Nuevo returns the new key or Nothing. A non-null key is converted with CInt.
                    Dim r = Nuevo(campos, valores)
                    If r Is Nothing Then
                        idLinea = 0
                        Return False
                    End If
                    idLinea = CInt(r)
                    Return True
                End Function

            End Class

            ''' <summary>
            ''' Master for production series over TB_SERIES_PR with alias S, using Serie as code and
            ''' Descripcion as description.
            ''' </summary>
            Public Class __SeriesProd
                Inherits NorsaNia.__Maestro


                Private _core As __Core
                Public Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "SeriesProd", Crear_DD("TB_SERIES_PR", "S", "", "Serie", "Descripcion", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True, 2), "Series de producción", 300)

                    _core = core_
                End Sub

            End Class

            ''' <summary>
            ''' Master for process screens over P_ProcesosPantallas with alias PRP, using
            ''' TipoPantalla as code and Nombre as name.
            ''' </summary>
            Public Class __PantallasProcesos
                Inherits NorsaNia.__Maestro
                Sub New(cnx_ As NorsaNia.__Conexion)
                    MyBase.New(cnx_, "PantallasProc",
                    Crear_DD("P_ProcesosPantallas", "PRP", "", "TipoPantalla", "Nombre", "UsuarioCrea", "FechaCrea",
                        "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observacion", True,
                        0), "Pantallas de procesos", 10)
                End Sub
            End Class

            Partial Public Class __InventarioCajas
                Inherits NorsaNia.__Maestro
                ''' <summary>
                ''' Core reference kept from the constructor, in the same way as the other masters
                ''' in this file.
                ''' </summary>
                Private _core As __Core

                Sub New(core_ As __Core)
                    MyBase.New(core_.Conexion, "InventarioCajas", Crear_DD("P_InventarioCajas", "INVC",
                     "", "IdCaja", "", "UsuarioCrea", "FechaCrea", "UsuarioModifica", "FechaModifica", "UsuarioAnulacion", "FechaAnulacion", "Observaciones", True), "Inventario de cajas")
                    _core = core_
                End Sub
                ''' <summary>
                ''' Normalizes 16-character ids that start with "7200" by forcing the 13th character
                ''' to "0". For example, "7200123456789123" becomes "7200123456780123". Any other
                ''' length or prefix is returned unchanged.
                ''' </summary>
                Function CorrigeIdCaja(idCaja As String) As String
                    If idCaja.Length = 16 AndAlso idCaja.Substring(0, 4) = "7200" Then
                        Return idCaja.Substring(0, 12) & "0" & idCaja.Substring(13, 3)
                    End If
                    Return idCaja
                End Function

                ''' <summary>
                ''' Counts the inventory boxes recorded for a tower and returns them through
                ''' dtCajas, sorted by PosTorre. An empty id or a null result gives 0.
                ''' </summary>
                Public Function CajasTorre(idTorre As String, Optional ByRef dtCajas As DataTable = Nothing) As Integer
                    If idTorre = "" Then Return 0
                    ' The tower id goes through the same normalization as box ids before it is
                    ' quoted into the query, so both forms of an id find the same rows.
                    idTorre = CorrigeIdCaja(idTorre)
                    Dim sql As String = "SELECT * FROM " & Tabla & " WHERE IdTorre=" & idTorre.SQL_EntreComillas & " ORDER BY PosTorre"
                    dtCajas = _DB.DataTable(sql)
                    If dtCajas Is Nothing Then Return 0
                    Return dtCajas.Rows.Count
                End Function
            End Class
        End Class
    End Class
End Class
