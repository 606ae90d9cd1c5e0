' Starts the traceability desktop program and turns command-line arguments into actions. Main
' reads an AUTH switch, builds the shared _ST object, then either shows the authentication screen
' or runs FMain as the message loop. IniciarPrograma checks a configured limit date and calls
' LeerTablas to load table or view names and number formats into shared globals. It then walks its
' options: a help list, a MIN flag and many INICIAR:... commands that each open one screen or run
' one job, usually ending the process with End. UsuarioDado separately pulls USUARIO: and PUESTO:
' values out of the same kind of argument list.
Imports StrExtensiones

Namespace LorvaRa
''' <summary>
''' Declares no fields; its routines read and write shared globals such as _ST, _Sesion, the
''' table-name variables, the format globals and Gl_FinalizarAlCerrar.
''' </summary>
Module ModInicio
    ''' <summary>
    ''' Entry point. The AUTH switch chooses between the authentication screen and the normal main
    ''' window, and every path ends the process with End once its window closes or authentication
    ''' fails.
    ''' </summary>
    Public Sub Main()

        ' Stays False unless some argument is AUTH, -AUTH or /AUTH; argument order does not matter
        ' because the loop only ever sets it.
        Dim Autenticar As Boolean = False

        ' My.Application.CommandLineArgs leaves out the executable path, so only the real
        ' arguments are checked.
        For Each Opcionesp As String In My.Application.CommandLineArgs()
            ' Arguments are trimmed and upper-cased before comparing, so " auth " also matches;
            ' every other argument is ignored here.
            Select Case Opcionesp.ToUpper.Trim
                Case "AUTH", "-AUTH", "/AUTH"
                    Autenticar = True
            End Select
        Next

        ' _ST must be built before anything else reads it. Its constructor receives the negation
        ' of Autenticar, so it gets False when the AUTH switch was given and True otherwise.
        _ST = New __StrTrazabilidad(Not Autenticar)

        ' A missing Auth object and a failed authentication are treated alike: a message is shown
        ' and the process ends, so no window opens.
        If _ST.Auth Is Nothing OrElse _ST.Auth.Autenticado = False Then
            SW.Util.DarMensaje("Error de autenticación")
            End
        Else
            ' With AUTH the process only shows the modal authentication form, hands it the same
            ' Auth object and ends when it closes, never reaching FMain.
            If Autenticar Then
                Dim FormMain As New StrAuth.FrmMain(_ST.Auth) : FormMain.ShowDialog()
                End
            Else
                ' The main window runs the program's message loop, not a modal one: the windows it opens
                ' with Show stay usable beside it (under Mono a modal loop raised it over them).
                Dim FormMain As New FMain : Application.Run(FormMain)
                End
            End If
        End If

        End
    End Sub

    ''' <summary>
    ''' Runs the start-up checks and then handles the options in array order. It returns True only
    ''' when every option was processed without one of them ending the process.
    ''' </summary>
    Public Function IniciarPrograma(Opciones() As String) As Boolean

        ' Set by a MIN option while looping and read only by the TRANSFORMACION:ENTRADA launches,
        ' so MIN must come before that INICIAR option in the array to have any effect.
        Dim Minimizado As Boolean = False

        Try

            ' The limit-date check runs first and can end the process before any table name is
            ' loaded.
            ComprobarFechaLimite()
            ' Fills the table-name and number-format globals before any option gets the chance to
            ' open a screen.
            LeerTablas()

            If Opciones IsNot Nothing Then
                For Each Opc1 As String In Opciones
                    ' Empty entries are skipped. A Nothing array skips the whole loop, and the
                    ' function then just returns True.
                    If Opc1 = "" Then Continue For
                    ' Exact, case-insensitive matches for the help and minimize switches; every
                    ' argument still goes on to the INICIAR: prefix check below.
                    Select Case Opc1.ToUpper

                        ' The help request builds a text list of INICIAR: commands and shows it
                        ' modally. It then ends the process, so options after it are never
                        ' processed.
                        Case "?", "-?", "/?"
                            Dim Lista As New SW.FListaMensajes
                            Lista.NuevaLinea("INICIAR:ARTICULOS              Muestra lista de artículos")
                            Lista.NuevaLinea("INICIAR:TERCEROS               Muestra lista de terceros")
                            Lista.NuevaLinea("INICIAR:TERCERO:Código         Muestra ficha de tercero")
                            Lista.NuevaLinea("INICIAR:TIPOS_TERCEROS         Tipos de terceros")
                            Lista.NuevaLinea("INICIAR:DATOS_BASICOS          Muestra datos básicos")
                            Lista.NuevaLinea("INICIAR:USUARIOS               Muestra mantenimiento de usuarios")
                            Lista.NuevaLinea("INICIAR:BASES:DIVISAS          Muestra monedas")
                            Lista.NuevaLinea("INICIAR:DESPIECES              Muestra lista de despieces")
                            Lista.NuevaLinea("INICIAR:ETIQUETAS              Muestra pantalla de definición de etiquetas")
                            Lista.NuevaLinea("INICIAR:ETIQUETAS:AGENTE       Inicia el agente de impresión de etiquetas")
                            Lista.NuevaLinea("INICIAR:ALMACEN                Iniciar almacén")
                            Lista.NuevaLinea("INICIAR:ALMACEN:IMPORTAR_SGI   Importar almacén de SGI")
                            Lista.NuevaLinea("INICIAR:TAREAS                 Muestra lista de tareas")
                            Lista.NuevaLinea("INICIAR:DEVOLUCION             Devoluciones")
                            Lista.NuevaLinea("INICIAR:CONTROL_TIEMPOS        Muestra control de tiempos")
                            Lista.NuevaLinea("INICIAR:OPERACIONES               Muestra operaciones")
                            Lista.NuevaLinea("INICIAR:PROCESOS               Muestra procesos")
                            Lista.NuevaLinea("INICIAR:PROCESOS:ENTRADA   Pantalla entrada en proceso")
                            Lista.NuevaLinea("INICIAR:PROCESOS:SALIDA    Pantalla salida de proceso")
                            Lista.NuevaLinea("INICIAR:PARTIDAS           Muestra lista de partidas")
                            Lista.NuevaLinea("INICIAR:PARTIDAS:NUEVA     Pantalla de Nueva partida")
                            Lista.NuevaLinea("INICIAR:PARTIDAS:ASIGNAR   Pantalla de asignar partida")
                            Lista.NuevaLinea("INICIAR:ELEMENTOS:LISTA    Lista de elementos")
                            Lista.NuevaLinea("INICIAR:ELEMENTOS:BORRAR   Borrar elementos escaneándolos")
                            Lista.NuevaLinea("INICIAR:FRAV:LISTA         Lista de facturas de venta")
                            Lista.NuevaLinea("INICIAR:FRAC:LISTA         Lista de facturas de compra")
                            Lista.NuevaLinea("INICIAR:TARIFAS:LISTA      Tarifas")
                            Lista.NuevaLinea("INICIAR:POCKET             Pantalla de conexión con PocketPc")
                            Lista.NuevaLinea("INICIAR:TPV                TPV")
                            Lista.NuevaLinea("INICIAR:ENCOLADO_V_EXT     ENCOLADO V.EXTERNA ")
                            Lista.NuevaLinea("INICIAR:PUNTOS_DECISION    Puntos de decisión")
                            Lista.NuevaLinea("INICIAR:TEMPORIZADOR       Temporizador de tareas")
                            Lista.NuevaLinea("INICIAR:ESCANDALLO         Escandallo")
                            Lista.NuevaLinea("INICIAR:ROL:RC             Rol recepciones")
                            Lista.NuevaLinea("INICIAR:ROL:MP             Rol materia prima")
                            Lista.NuevaLinea("INICIAR:ROL:PT             Rol producto")
                            Lista.NuevaLinea("INICIAR:ROL:AL             Rol almacen")
                            Lista.NuevaLinea("INICIAR:ROL:EX             Rol expediciones")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:ENTRADA               Entrada en transformación")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:ENTRADA:PuertoSerie   Entrada en transformación leyendo de puerto serie")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:ENTRADA:PALETS        Entrada en transformación de palets")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:PIEZAS                Etiquetado de piezas")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:PT                    Producto terminado")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:AGRUPACION            Agrupacion elementos")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:REAGRUPACION          Reagrupar elementos existentes")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:DIVIDIR               Dividir elementos")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:ID_DESPIECE_ECM       Producto terminado. Punto ID ECM")
                            Lista.NuevaLinea("INICIAR:ALBC:EDITAR:CodPedidoCompra    Editar un pedido o albarán")
                            Lista.NuevaLinea("INICIAR:PEDV:ARTICULOS     Artículos a preparar")
                            Lista.NuevaLinea("INICIAR:PEDV:LISTA     Lista de pedidos")
                            Lista.NuevaLinea("INICIAR:PEDV:EDI       Importar pedidos EDI")
                            Lista.NuevaLinea("INICIAR:PEDV:SGI_ROSS  Exportar pedidos a SGI/ROSS")
                            Lista.NuevaLinea("INICIAR:ALBV:PALETS:GENERAR                  Generación de palets")
                            Lista.NuevaLinea("INICIAR:ALBV:AGRUPAR       Agrupar albaranes")
                            Lista.NuevaLinea("INICIAR:ALBV:EDITAR:CodPedidoVenta    Editar un pedido o albarán")
                            Lista.NuevaLinea("INICIAR:ALBV:LISTA     Lista de albaranes")
                            Lista.NuevaLinea("INICIAR:ALBV:EDI       Importar RECADV")
                            Lista.NuevaLinea("INICIAR:ENVASES_MOV:CodPedidoVenta    Envases del albarán")
                            Lista.NuevaLinea("INICIAR:TRANSFORMACION:ENTRADA:CUARTOS")
                            Lista.NuevaLinea("INICIAR:MATANZA:PORCINO    Matanza porcino")
                            Lista.NuevaLinea("INICIAR:MATANZA:PORCINO:RESUMEN          Matanza porcino")
                            Lista.NuevaLinea("INICIAR:MATANZA:PORCINO:CLASIFICACION    Matanza porcino CLASIFICACIÓN")
                            Lista.NuevaLinea("INICIAR:EXPEDICION         Pantalla de expediciones")
                            Lista.NuevaLinea("INICIAR:EXPEDICION:PESAJE  Expedición con pantalla de pesaje")
                            Lista.NuevaLinea("INICIAR:EXPEDICION:LECTOR")
                            Lista.NuevaLinea("INICIAR:EXPEDICION:LECTOR:MINI")
                            Lista.NuevaLinea("INICIAR:EXPEDICION:CANALES")
                            Lista.NuevaLinea("INICIAR:BIZERBA:IMPORTAR")
                            Lista.NuevaLinea("INICIAR:INFO:GANADEROS")
                            Lista.NuevaLinea("INICIAR:SGA:DECLARAR")
                            Lista.NuevaLinea("INICIAR:CYE")
                            Lista.NuevaLinea("INICIAR:CYE:ET")
                            Lista.NuevaLinea("INICIAR:CYE:ENFARDADO")
                            Lista.NuevaLinea("INICIAR:CYE:ENCAJADO")
                            Lista.NuevaLinea("INICIAR:CYE:PARTE")
                            Lista.NuevaLinea("INICIAR:CYE:PALET_AUT")
                            Lista.NuevaLinea("INICIAR:ETI:PALE:{sscc}:{CodPedidoVenta}:{CodArt}:{ean_FechaCad}:{formato}:{Informe}:{UsarDatosProc}")
                            Lista.NuevaLinea("INICIAR:RECEPCION:AUXILIARES")
                            Lista.NuevaLinea("INICIAR:AUXILIARES:ET            Entrada en transformación auxiliares")
                            Lista.ShowDialog()
                            End

                        ' Only records the flag; these values lack the INICIAR: prefix, so nothing
                        ' else happens for them.
                        Case "-MIN", "MIN", "-MINIMIZADO", "MINIMIZADO"
                            Minimizado = True

                    End Select

                    ' The length test guarantees that Substring(0, 8) has eight characters. The
                    ' prefix is compared upper-cased, so iniciar:... works too.
                    If Opc1.Length > 8 Then
                        If Opc1.Substring(0, 8).ToUpper = "INICIAR:" Then

                            ' From here on, Opc1 holds only the command after the prefix, in its
                            ' original case; for example, INICIAR:ALBC:EDITAR:P1 leaves
                            ' ALBC:EDITAR:P1.
                            Opc1 = Opc1.Substring(8)


                            ' Exact commands without parameters, compared upper-cased. Most open
                            ' their screen or run their job and then End. The cases without End
                            ' (ARTICULOS, ETIQUETAS, POCKET, TAREAS, CONTROL_TIEMPOS, PROCESOS,
                            ' PROCESOS:ENTRADA, PROCESOS:SALIDA, PARTIDAS, LISTA_ELEMENTOS,
                            ' ELEMENTOS:LISTA, FRAV:LISTA, FRAC:LISTA, ALBV:AGRUPAR) return here,
                            ' fall through to the parameterized checks and then move on to the
                            ' next option.
                            Select Case Opc1.ToUpper
                                Case "OPERACIONES"
                                    _Sesion.Produccion.WinPantallaOperaciones(Nothing)
                                    End

                                Case "PUNTOS_DECISION"

                                    _ST.StrProduccion.IniciarPuntosDeDecision()
                                    End

                                Case "ENCOLADO_V_EXT"
                                    _ST.StrProduccion.WinPantallaEncoladoBizerba()
                                    End

                                Case "ESCANDALLO"
                                    StrTrazabilidad.StrT.Datos.Produccion.PantallaEscandallos(Nothing, "")
                                    End

                                ' The role commands open the same elements list and differ only in
                                ' the record-type filter: reception, warehouse, transformed,
                                ' produced or sold. All other arguments are empty strings and
                                ' zeros.
                                Case "ROL:RC"
                                    StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, FElementosLista.tiposRegistros.Recepcion, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
                                    End

                                Case "ROL:AL"
                                    StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, FElementosLista.tiposRegistros.Almacen, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
                                    End

                                Case "ROL:MP"
                                    StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, FElementosLista.tiposRegistros.Transformado, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
                                    End

                                Case "ROL:PT"
                                    StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, FElementosLista.tiposRegistros.Producido, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
                                    End

                                Case "ROL:EX"
                                    StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, FElementosLista.tiposRegistros.Vendido, "", False, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")
                                    End

                                Case "CYE"
                                    ' Each CYE command opens the production form modally with a
                                    ' different start action and ends once the form closes; plain
                                    ' CYE passes Ninguna.
                                    Dim NuevoP As New StrProduccion.FormProduccion(_ST.StrProduccion, StrProduccion.FormProduccion.AccionesInicio.Ninguna)
                                    NuevoP.ShowDialog()
                                    End

                                Case "CYE:PARTE"
                                    Dim NuevoP As New StrProduccion.FormProduccion(_ST.StrProduccion, StrProduccion.FormProduccion.AccionesInicio.ParteDeEquipos)
                                    NuevoP.ShowDialog()
                                    End

                                Case "CYE:ET"
                                    Dim NuevoP As New StrProduccion.FormProduccion(_ST.StrProduccion, StrProduccion.FormProduccion.AccionesInicio.EtiquetadoCarroViandaPieza)
                                    NuevoP.ShowDialog()
                                    End

                                Case "CYE:ENCAJADO"
                                    Dim NuevoP As New StrProduccion.FormProduccion(_ST.StrProduccion, StrProduccion.FormProduccion.AccionesInicio.EncajadoCarroVianda)
                                    NuevoP.ShowDialog()
                                    End

                                Case "CYE:ENFARDADO"
                                    Dim NuevoP As New StrProduccion.FormProduccion(_ST.StrProduccion, StrProduccion.FormProduccion.AccionesInicio.EnfardadoFiambres)
                                    NuevoP.ShowDialog()
                                    End

                                Case "CYE:PALET_AUT"
                                    _ST.StrProduccion.WinPantallaPaletizadoAutomatico()
                                    End

                                Case "SGA:DECLARAR"
                                    End

                                Case "DEVOLUCION"
                                    StrTrazabilidad.StrT.Operaciones.PantallaDevoluciones()
                                    End

                                Case "PARTES"
                                    StrTrazabilidad.StrT.Doc.Partes.MostrarPantallaLista(Nothing, "D")
                                    End

                                Case "INFO:GANADEROS"
                                    StrTrazabilidad.StrT.Doc.MatV.PantallaInfoGanaderos()
                                    End

                                Case "DEPO:DOCS"
                                    ' The DEPO commands open their screens with empty filters;
                                    ' only DEPO:ELEMENTOS: followed by text passes a value, and
                                    ' that form is handled further down.
                                    StrTrazabilidad.StrT.Doc.Depo.PantallaLista(Nothing)
                                    End

                                Case "DEPO:MOV"
                                    StrTrazabilidad.StrT.Doc.Depo.PantallaMovimientos("", "", "", "")
                                    End

                                Case "DEPO:SALDOS"
                                    StrTrazabilidad.StrT.Doc.Depo.PantallaSaldos(Nothing)
                                    End

                                Case "DEPO:ELEMENTOS"
                                    StrTrazabilidad.StrT.Doc.Depo.PantallaElementos(Nothing, "", "", "", "")
                                    End

                                Case "DEPO:MOV_CLIENTE"
                                    StrTrazabilidad.StrT.Doc.Depo.PantallaMovimientosCliente(Nothing, "", "", "", "")
                                    End

                                Case "PT_EAN13"
                                    StrTrazabilidad.StrT.Operaciones.PantallaGenerarProductoTerminadoDesdeEan13()
                                    End

                                Case "PT:ASIGNA_PESO"
                                    StrTrazabilidad.StrT.Operaciones.PantallaAsignarPeso()
                                    End

                                Case "ACERCA_DE"
                                    StrTrazabilidad.StrT.Info.PantallaAcercaDe()
                                    End

                                Case "ARTICULOS"
                                    StrTrazabilidad.StrT.Datos.Articulos.PantallaLista(Nothing, True)

                                Case "ALMACEN"
                                    StrTrazabilidad.StrT.Datos.Almacen.PantallaLista(Nothing, "")
                                    End

                                Case "ALMACEN:IMPORTAR_SGI"
                                    _ST.Core.SGI.ImportarMovimientosAlmacen(True, 0, 0, "", 20)
                                    End

                                Case "TERCEROS"
                                    StrTrazabilidad.StrT.Datos.Terceros.PantallaLista(Nothing, "", True)
                                    End

                                Case "TIPOS_TERCEROS"
                                    _ST.Core.Empresa.TiposTercero.WinPantallaMaestro(Nothing, "")
                                    End

                                Case "DATOS_BASICOS"
                                    _ST.Empresa.PantallaPropiedades(_ST.Core.Sistema.Empresa.Codigo)
                                    End

                                Case "USUARIOS"
                                    _ST.Seguridad.PantallaSeguridad(Nothing)
                                    End

                                Case "BASES:DIVISAS"
                                    _ST.Core.Sistema.Monedas.WinPantallaMaestro(Nothing, "")
                                    End

                                Case "ETIQUETAS"
                                    StrTrazabilidad.StrT.Etiquetas.PantallaLista(Nothing)

                                Case "ETIQUETAS:AGENTE"
                                    StrTrazabilidad.StrT.Etiquetas.PantallaAgenteImpresion()
                                    End

                                Case "DESPIECES"
                                    StrTrazabilidad.StrT.Datos.Articulos.Despieces.PantallaDefinir(Nothing, True)
                                    End

                                Case "TEMPORIZADOR"
                                    IniciarTemporizador(Nothing, True)
                                    End

                                Case "POCKET"
                                    IniciarPocketPc(Nothing, True)

                                Case "TPV"
                                    StrTrazabilidad.StrT.Doc.TPV.Iniciar()
                                    End

                                Case "TPV_CAJAS"
                                    Dim TpvCajas As New FTpvCajaMov : TpvCajas.ShowDialog()
                                    End

                                Case "PEDC:NUEVO"
                                    StrTrazabilidad.StrT.Doc.PedC.PantallaNuevo()
                                    End

                                Case "PEDC:LISTA"
                                    StrTrazabilidad.StrT.Doc.PedC.PantallaLista(Nothing, "")
                                    End

                                Case "ALBC:NUEVO"
                                    StrTrazabilidad.StrT.Doc.AlbC.PantallaNuevo("")
                                    End

                                Case "ALBC:LISTA"
                                    StrTrazabilidad.StrT.Doc.AlbC.PantallaLista(Nothing, "A", "")
                                    End

                                Case "TAREAS"
                                    ' TAREAS, CONTROL_TIEMPOS and PARTIDAS open their screen and
                                    ' set the shared Gl_FinalizarAlCerrar flag, then keep
                                    ' processing instead of ending here.
                                    IniciarTareas(Nothing)
                                    Gl_FinalizarAlCerrar = True

                                Case "CONTROL_TIEMPOS"
                                    ClControlTiempos.IniciarPantalla(Nothing)
                                    Gl_FinalizarAlCerrar = True

                                Case "PROCESOS"
                                    StrTrazabilidad.StrT.Operaciones.Procesos.Iniciar(Nothing, True)

                                Case "PROCESOS:ENTRADA"
                                    StrTrazabilidad.StrT.Operaciones.Procesos.IniciarEntrada("", True)

                                Case "PROCESOS:SALIDA"
                                    StrTrazabilidad.StrT.Operaciones.Procesos.IniciarSalida("", True)

                                Case "RECEPCION"
                                    StrTrazabilidad.StrT.Operaciones.Recepcion()
                                    End

                                Case "RECEPCION:DESGLOSE"
                                    StrTrazabilidad.StrT.Operaciones.DesgloseRecepcion()
                                    End

                                Case "PARTIDAS"
                                    IniciarPartidas(Nothing)
                                    Gl_FinalizarAlCerrar = True

                                Case "PARTIDAS:NUEVA"
                                    ClPartidaT.Nueva()
                                    End

                                Case "TRANSFORMACION:ASIGNAR_OPERARIO"
                                    Dim AsignarOperario As New FIdEscanear
                                    AsignarOperario.MostrarPantalla(FIdEscanear.TiposOperacion.AsignarOperario, "ELEM_RECEPCION", "COD_PERSONAL", "ID")
                                    End

                                Case "TRANSFORMACION:PIEZAS"
                                    StrTrazabilidad.StrT.Datos.Produccion.PantallaPiezas("", "", "")
                                    End

                                Case "TRANSFORMACION:PT"
                                    ' PT and ID_DESPIECE_ECM call the same production start and
                                    ' differ only in the ninth argument, which is False here and
                                    ' True below.
                                    StrTrazabilidad.StrT.Operaciones.Produccion.Iniciar("", "", "", "", "", Nothing, "", "", False, "")
                                    End

                                Case "TRANSFORMACION:ID_DESPIECE_ECM"
                                    StrTrazabilidad.StrT.Operaciones.Produccion.Iniciar("", "", "", "", "", Nothing, "", "", True, "")
                                    End

                                Case "TRANSFORMACION:AGRUPACION"
                                    StrTrazabilidad.StrT.Operaciones.AgruparEnCajas()
                                    End

                                Case "TRANSFORMACION:REAGRUPACION"
                                    StrTrazabilidad.StrT.Operaciones.Reagrupaciones.Iniciar()
                                    End

                                Case "TRANSFORMACION:DIVIDIR"
                                    StrTrazabilidad.StrT.Operaciones.DividirElementos("", False)
                                    End

                                ' Two spellings reach the same unfiltered list. With a filter,
                                ' LISTA_ELEMENTOS:text is handled further down and passes that
                                ' text on.
                                Case "LISTA_ELEMENTOS", "ELEMENTOS:LISTA"
                                    StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, FElementosLista.tiposRegistros.Todos, "", True, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")

                                Case "ELEMENTOS:BORRAR"
                                    _ST.Core.Empresa.ProduccionElementos.WinPantallaBorrarElementos()
                                    End

                                Case "FRAV:NUEVA"
                                    StrTrazabilidad.StrT.Doc.Fra.PantallaNueva(False, "", "", Nothing)
                                    End

                                Case "FRAV:LISTA"
                                    StrTrazabilidad.StrT.Doc.Fra.PantallaLista(False, Nothing, True, "", "")

                                Case "FRAC:NUEVA"
                                    StrTrazabilidad.StrT.Doc.Fra.PantallaNueva(True, "", "", Nothing)
                                    End

                                Case "FRAC:LISTA"
                                    StrTrazabilidad.StrT.Doc.Fra.PantallaLista(True, Nothing, True, "", "")

                                Case "TRANSFORMACION:ENTRADA:CUARTOS"
                                    StrTrazabilidad.StrT.Operaciones.EntradaTransformacion.IniciarCanales(Nothing)
                                    End

                                Case "TRANSFORMACION:ENTRADA"
                                    ' The exact TRANSFORMACION:ENTRADA form passes False as the
                                    ' second argument, where the suffixed form below passes a
                                    ' number; both pass the Minimizado flag collected so far.
                                    StrTrazabilidad.StrT.Operaciones.EntradaTransformacion.Iniciar(0, False, Minimizado, Nothing, "")
                                    End

                                Case "TRANSFORMACION:ENTRADA:PALETS"
                                    StrTrazabilidad.StrT.Operaciones.EntradaTransformacion.PantallaEntradaTransformacionPalets()
                                    End

                                Case "PEDV:ARTICULOS"
                                    StrTrazabilidad.StrT.Doc.PedV.PantallaArticulosAPreparar(Nothing)
                                    End

                                Case "PEDV:LISTA"
                                    StrTrazabilidad.StrT.Doc.PedV.PantallaLista(Nothing, "")
                                    End

                                Case "ALBV:LISTA"
                                    StrTrazabilidad.StrT.Doc.AlbV.MostrarLista(True, Nothing, "", "", "", "")
                                    End

                                Case "ALBV:AGRUPAR"
                                    StrTrazabilidad.StrT.Doc.AlbV.MostrarPantallaAgruparAlbV(Nothing, True)

                                Case "ALBV:COMPARATIVOS"
                                    StrTrazabilidad.StrT.Doc.AlbV.PantallaComparativos(Nothing)
                                    End

                                Case "MATANZA:PORCINO"
                                    StrTrazabilidad.ClMatanzaPorcino.MostrarLista(Nothing, "")
                                    End

                                Case "MATANZA:PORCINO:CLASIFICACION"
                                    StrTrazabilidad.ClMatanzaPorcino.MostrarPantallaClasificacion()
                                    End

                                Case "MATANZA:PORCINO:RESUMEN"
                                    StrTrazabilidad.ClMatanzaPorcino.MostrarResumen(Nothing)
                                    End

                                Case "MATANZA:PORCINO:PLANIFICACION"
                                    StrTrazabilidad.ClMatanzaPorcino.MostrarPantallaPlanificacion(Nothing)
                                    End

                                Case "MATANZA:PORCINO:PARTIDAS"
                                    StrTrazabilidad.ClMatanzaPorcino.PantallaPartidas(Nothing)
                                    End

                                Case "MATANZA:PORCINO:PRECIOS_PRIMERA"
                                    StrTrazabilidad.ClMatanzaPorcino.Liquidaciones.PantallaPreciosPrimera(Nothing)
                                    End

                                Case "MATANZA:PORCINO:LIQUIDACIONES"
                                    StrTrazabilidad.ClMatanzaPorcino.Liquidaciones.PantallaLista(Nothing)
                                    End

                                Case "MATANZA:VACUNO:CROTALES"
                                    StrTrazabilidad.StrT.Doc.MatV.Operaciones.PantallaRegistroOrden()
                                    End

                                Case "MATANZA:VACUNO:CLASIFICACION"
                                    StrTrazabilidad.StrT.Doc.MatV.Clasificacion.PantallaClasificacion(Nothing)
                                    End

                                Case "PEDV:EDI"
                                    If StrTrazabilidad.StrT.Doc.Edi.ImportarPedidosEdi(True) Then
                                    Else
                                    End If
                                    End

                                Case "ALBV:EDI"
                                    If StrTrazabilidad.StrT.Doc.Edi.ImportarConfirmacionRecepcionEdi(Nothing) Then
                                    Else
                                    End If
                                    End

                                Case "PEDV:SGI_ROSS"
                                    ' Builds the list of sales orders in the table named by
                                    ' TablaAlbVCab for one fixed third-party code. Only orders
                                    ' that are not closed, not cancelled and not yet synced to
                                    ' either ROSS or SGI are selected, sorted by order code.
                                    Dim Sql As String = "SELECT COD_PEDIDO FROM " & _ST.Core.Empresa.Docs.TablaAlbVCab
                                    Sql = Sql & " WHERE COD_TERCERO='00909' AND FECHA_CIERRE IS NULL"
                                    Sql = Sql & " AND FechaSincroROSS IS NULL AND FechaSincroSGI IS NULL"
                                    Sql = Sql & " AND FECHA_ANULACION IS NULL"
                                    Sql = Sql & " ORDER BY COD_PEDIDO"

                                    ' A Nothing table skips exporting, logging and mail alike, but
                                    ' the process still ends afterwards.
                                    Dim Tabla = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)
                                    If Tabla IsNot Nothing Then
                                        Dim Lista As New SW.FListaMensajes
                                        Dim Exportados = 0
                                        Dim Fallidos = 0
                                        ' Each order is exported on its own; a failure only raises
                                        ' Fallidos, and the loop goes on to the next order.
                                        For Each Rw As DataRow In Tabla.Rows
                                            Dim CodPedV = Rw(0).ToString
                                            ' Per-order messages are collected in Lista for the
                                            ' log and mail.
                                            If StrTrazabilidad.StrT.Doc.PedV.ExportarSgiRoss(CodPedV, Lista) Then Exportados += 1 Else Fallidos += 1
                                        Next
                                        ' The log is written and the mail sent only when at least
                                        ' one order was attempted. For example, two exported and
                                        ' one failed give Exportados 2 and Fallidos 1 in the mail
                                        ' call. The log file name comes from the PedVArchivoLogSGI
                                        ' configuration parameter.
                                        If Exportados > 0 Or Fallidos > 0 Then
                                            Dim ArchEnvio = _ST.Core.ParametroConfiguracion("PedVArchivoLogSGI")
                                            Lista.Grabar(ArchEnvio, 0)
                                            StrTrazabilidad.StrT.Utilidades.EnviarEmail("Pedidos a SGI/ROSS:", "SgiPedVMailPara", Exportados, Fallidos, Lista, False)
                                        End If
                                    End If
                                    End

                                Case "EXPEDICION"
                                    StrTrazabilidad.StrT.Doc.AlbV.Expediciones.PantallaLista(Nothing)
                                    End

                                Case "EXPEDICION:PESAJE"
                                    StrTrazabilidad.StrT.Datos.Produccion.ExpedicionPesaje("", False, "", "")
                                    End

                                Case "EXPEDICION:LECTOR"
                                    _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector("", False)
                                    End

                                Case "EXPEDICION:LECTOR:MINI"
                                    _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionLector("", True)
                                    End

                                Case "EXPEDICION:CANALES"
                                    _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionCanales("")
                                    End

                                Case "AUMENTAR_PESADAS"
                                    StrTrazabilidad.StrT.Operaciones.PantallaAumentarPesada()
                                    End

                                Case "BIZERBA:IMPORTAR"
                                    StrTrazabilidad.StrT.Utilidades.Bizerba.MostrarPantallaImportarRegistros(True)
                                    End

                                Case "RECEPCIONES:AUXILIARES"
                                    Throw New Exception("No implementado")

                                Case "AUXILIARES:ET"
                                    Throw New Exception("No implementado")

                            End Select


                            ' The parameterized commands are tested by substring in the order
                            ' written, and every block that reaches End stops the later ones from
                            ' running. Here the text after EXPEDICION:CANALES: is passed on, so
                            ' EXPEDICION:CANALES:X opens the channel screen for X.
                            If InStr(Opc1, "EXPEDICION:CANALES:") > 0 Then
                                Opc1 = Opc1.Replace("EXPEDICION:CANALES:", "")
                                _ST.Core.Empresa.Docs.AlbV.WinPantallaExpedicionCanales(Opc1)
                                End
                            End If

                            ' Closes a pallet from colon-separated fields in the order the help
                            ' line shows: sscc, sales order, article, EAN-13 expiry text, format,
                            ' report and use-origin flag. A message then reports success or error
                            ' before the process ends.
                            If InStr(Opc1, "ETI:PALE:") > 0 Then
                                Opc1 = Opc1.Replace("ETI:PALE:", "")
                                Dim Param As String = Opc1
                                ' The raw parameter text is shown in a message before any field is
                                ' parsed.
                                SW.Util.DarMensaje("ETI " & Param)
                                ' Successive VCad calls on the same Param read the fields one
                                ' after another, so their order here must match the layout of the
                                ' command-line text.
                                Dim Sscc As String = SL.Datos.VCad(Param, ":")
                                Dim CodPedVenta As String = SL.Datos.VCad(Param, ":")
                                Dim CodArt As String = SL.Datos.VCad(Param, ":")
                                Dim Ean13_FechaCad As String = SL.Datos.VCad(Param, ":")
                                Dim Formato As String = SL.Datos.VCad(Param, ":")
                                Dim Informe As String = SL.Datos.VCad(Param, ":")
                                ' The last field is turned into a Boolean with the A_Boolean
                                ' extension imported from StrExtensiones.
                                Dim UsarDatosProcedencia As Boolean = SL.Datos.VCad(Param, ":").A_Boolean
                                If _ST.Core.Empresa.ProduccionAgrupaciones.CerrarPalet(Sscc, False, CodPedVenta, CodArt, Ean13_FechaCad, UsarDatosProcedencia, Formato, Informe, True) Then
                                    SW.Util.DarMensaje("Fin eti pale")
                                Else
                                    SW.Util.DarMensaje("Error eti pale")
                                End If
                                End
                            End If

                            ' TARIFAS:LISTA takes an optional :type:name suffix. For example,
                            ' TARIFAS:LISTA:A:Carne leaves :A:Carne; the leading colon is
                            ' stripped, CodTipo becomes A and NombreTipo becomes Carne. Without a
                            ' suffix, both stay empty and the unfiltered list opens.
                            If InStr(Opc1, "TARIFAS:LISTA") > 0 Then
                                Opc1 = Opc1.Replace("TARIFAS:LISTA", "")
                                Dim CodTipo As String = ""
                                Dim NombreTipo As String = ""
                                If Opc1 <> "" Then
                                    ' Text after TARIFAS:LISTA that does not start with a colon is
                                    ' ignored, and both filters stay empty.
                                    If Opc1.Substring(0, 1) = ":" Then
                                        Opc1 = Opc1.Substring(1)
                                        CodTipo = SL.Datos.VCad(Opc1, ":")
                                        NombreTipo = Opc1
                                    End If
                                End If
                                StrTrazabilidad.StrT.Datos.Tarifas.PantallaLista(Nothing, CodTipo, NombreTipo)
                                End
                            End If

                            ' The first two VCad calls drop DEPO and ELEMENTOS, so Opc2 keeps the
                            ' rest; DEPO:ELEMENTOS:X passes X as the third argument of the
                            ' elements screen.
                            If InStr(Opc1, "DEPO:ELEMENTOS:") > 0 Then
                                Dim Opc2 = Opc1
                                Dim Param1 As String = SL.Datos.VCad(Opc2, ":")
                                SL.Datos.VCad(Opc2, ":")
                                StrTrazabilidad.StrT.Doc.Depo.PantallaElementos(Nothing, "", Opc2, "", "")
                                End
                            End If

                            ' Like the next block, one VCad call drops the leading keyword and the
                            ' remaining text is passed on as the screen's parameter.
                            If InStr(Opc1, "ALBC_CALIDAD:") > 0 Then
                                Dim Opc2 = Opc1
                                Dim Param As String = SL.Datos.VCad(Opc2, ":")
                                StrTrazabilidad.StrT.Datos.FichasCalidad.MostrarPantallaCalidadAlbC(Opc2)
                                End
                            End If

                            If InStr(Opc1, "ESCANEAR_ETI_PROVE:") > 0 Then
                                Dim Opc2 = Opc1
                                Dim Param As String = SL.Datos.VCad(Opc2, ":")
                                StrTrazabilidad.StrT.Doc.AlbC.PantallaEscanearCodigoProveedor(Opc2)
                                End
                            End If

                            ' Substring(12) skips the twelve characters of ALBC:EDITAR:, so the
                            ' command must start with that prefix; ALBC:EDITAR:P1 edits P1.
                            ' FRAC:EDITAR:, FRAV:EDITAR: and ALBV:EDITAR: below have the same
                            ' length and use the same offset.
                            If InStr(Opc1, "ALBC:EDITAR:") > 0 Then
                                Dim CodPedido = Opc1.Substring(12)
                                StrTrazabilidad.StrT.Doc.AlbC.PantallaEditar(CodPedido, False, "", False)
                                End
                            End If

                            If InStr(Opc1, "FRAC:EDITAR:") > 0 Then
                                Dim CodFra = Opc1.Substring(12)
                                StrTrazabilidad.StrT.Doc.Fra.PantallaEditar(Nothing, True, CodFra)
                                End
                            End If

                            If InStr(Opc1, "FRAV:EDITAR:") > 0 Then
                                Dim CodFra = Opc1.Substring(12)
                                StrTrazabilidad.StrT.Doc.Fra.PantallaEditar(Nothing, False, CodFra)
                                End
                            End If

                            If InStr(Opc1, "ALBV:EDITAR:") > 0 Then
                                Dim CodPedido = Opc1.Substring(12)
                                _ST.Core.Empresa.Docs.AlbV.WinPantallaEditarAlbV(CodPedido, Nothing)
                                End
                            End If

                            ' The text after IMPORTAR_XML: is given to ListaArchivos. Each
                            ' non-empty returned name is imported on its own, and successes and
                            ' failures are counted in ImpOk and ImpMal.
                            If InStr(Opc1, "IMPORTAR_XML:") > 0 Then
                                Dim NombreArchivoXml As String = Opc1.Replace("IMPORTAR_XML:", "")
                                Dim ImpOk As Integer
                                Dim ImpMal As Integer
                                For Each Arch1 In SL.Sistema.Archivo.ListaArchivos(NombreArchivoXml, False)
                                    If Arch1 = "" Then Continue For
                                    If StrTrazabilidad.StrT.Doc.ImportarArchivoXml(Arch1, "") Then ImpOk += 1 Else ImpMal += 1
                                Next
                                End
                            End If

                            ' One VCad call removes ENVASES_MOV, leaving the sales order code for
                            ' the containers screen.
                            If InStr(Opc1, "ENVASES_MOV:") > 0 Then
                                Dim Opc2 = Opc1
                                SL.Datos.VCad(Opc2, ":")
                                _ST.Core.Empresa.Envases.WinPantallaControlEnvases(Opc2, Nothing)
                                End
                            End If

                            ' Substring(23) skips TRANSFORMACION:ENTRADA:. A numeric rest such as
                            ' 3 sets AgrupEntradaTransf to 3, and any other text leaves it at 0.
                            ' The exact CUARTOS and PALETS forms never get here, because their
                            ' Select cases end the process first.
                            If InStr(Opc1, "TRANSFORMACION:ENTRADA:") > 0 Then
                                Dim LineaP As String = Opc1.Substring(23)
                                Dim AgrupEntradaTransf As Integer
                                If IsNumeric(LineaP) Then AgrupEntradaTransf = CInt(LineaP)
                                StrTrazabilidad.StrT.Operaciones.EntradaTransformacion.Iniciar(0, AgrupEntradaTransf, Minimizado, Nothing, "")
                                End
                            End If


                            ' Opens the record of a third party when a code follows the keyword.
                            ' With nothing after it, the block does nothing and processing
                            ' continues.
                            If InStr(Opc1, "TERCERO:") > 0 Then
                                Dim Opc2 = Opc1
                                SL.Datos.VCad(Opc2, ":")
                                If Opc2 <> "" Then
                                    StrTrazabilidad.StrT.Datos.Terceros.PantallaEditar(Opc2)
                                    End
                                End If

                            ElseIf Opc1.Length > 15 Then

                                ' The length test makes the 16-character Substring checks valid.
                                ' The StartsWith branches compare case-sensitively with ordinal
                                ' comparison, so their prefixes must be typed exactly, including
                                ' the mixed case of ALBV:PorArticulos:.
                                If Opc1.Substring(0, 16) = "CONTROL_TIEMPOS:" Then
                                    Opc1 = Opc1.Substring(16)
                                    Select Case Opc1
                                        ' FIN or FINALIZAR ends the process only when
                                        ' FinalizarRegistro reports success; otherwise the loop
                                        ' moves on to the next option.
                                        Case "FIN", "FINALIZAR"
                                            If ClControlTiempos.FinalizarRegistro() Then
                                                End
                                            End If

                                        Case Else
                                            ' NUEVO, INICIAR and INICIO all start a new record
                                            ' with an empty argument. Any other text is passed as
                                            ' given, and the process then ends.
                                            If Opc1 = "NUEVO" Or Opc1 = "INICIAR" Or Opc1 = "INICIO" Then Opc1 = ""
                                            ClControlTiempos.NuevoRegistro(Opc1)
                                            End
                                    End Select

                                ElseIf Opc1.Substring(0, 16) = "LISTA_ELEMENTOS:" Then
                                    ' The text after LISTA_ELEMENTOS: becomes the third argument
                                    ' of the elements list, which opens without ending the
                                    ' process.
                                    Opc1 = Opc1.Substring(16)
                                    StrTrazabilidad.StrT.Doc.Elementos.PantallaLista(Nothing, FElementosLista.tiposRegistros.Todos, Opc1, True, "", "", "", "", "", "", "", "", "", "", "", 0, "", "", "", "", 0, 0, "", "", "")

                                ElseIf Opc1.StartsWith("PROCESOS:ENTRADA:", StringComparison.Ordinal) Then
                                    ' 17 is the length of PROCESOS:ENTRADA:, so the rest is the
                                    ' process code; the SALIDA form below uses 16 for
                                    ' PROCESOS:SALIDA:.
                                    Opc1 = Opc1.Substring(17)
                                    Dim CodProcesoT As String = Opc1
                                    StrTrazabilidad.StrT.Operaciones.Procesos.IniciarEntrada(CodProcesoT, True)

                                ElseIf Opc1.Substring(0, 16) = "PROCESOS:SALIDA:" Then
                                    Opc1 = Opc1.Substring(16)
                                    Dim CodProcesoT As String = Opc1
                                    StrTrazabilidad.StrT.Operaciones.Procesos.IniciarSalida(CodProcesoT, True)

                                ElseIf Opc1.StartsWith("ARTICULOS:EDITAR:", StringComparison.Ordinal) Then
                                    Opc1 = Opc1.Substring(17)
                                    StrTrazabilidad.StrT.Datos.Articulos.PantallaEditar(Opc1, Nothing, True)

                                ElseIf Opc1.StartsWith("ALBV:PorArticulos:", StringComparison.Ordinal) Then
                                    ' The text after the 18-character prefix is the article passed
                                    ' to the per-article report, which does not end the process.
                                    Opc1 = Opc1.Substring(18)
                                    Dim Articulo As String = Opc1
                                    StrTrazabilidad.StrT.Doc.AlbV.InformePorArticulos(Articulo, Nothing, True, "", "")

                                ElseIf Opc1.StartsWith("ALBV:INFORMES:ARTICULOS:", StringComparison.Ordinal) Then
                                    ' 24 characters cover ALBV:INFORMES:ARTICULOS:; the rest goes
                                    ' to the per-article list with the _EUR argument, and the
                                    ' process then ends.
                                    Opc1 = Opc1.Substring(24)
                                    StrTrazabilidad.StrT.Doc.AlbV.Lista.PorArticulos(Opc1, "_EUR", "", "")
                                    End

                                ElseIf Opc1.StartsWith("ALBV:PALETS:GENERAR:", StringComparison.Ordinal) Then
                                    ' The 20-character prefix is dropped and the rest goes to the
                                    ' pallet-generation screen, which opens without ending the
                                    ' process.
                                    Opc1 = Opc1.Substring(20)
                                    StrTrazabilidad.StrT.Doc.AlbV.Palets.MostrarPantallaGenerarPalets(Opc1, True)

                                End If
                            End If
                        End If

                    End If
                Next
            End If
            ' Reached only when no option ended the process.
            Return True
        Catch ex As Exception
            ' Any failure in the checks or in an option shows the error and ends the program, so
            ' this function never returns False.
            SW.Util.MostrarError(ex, "")
            End
        End Try

    End Function

    ''' <summary>
    ''' Reads the FechaLimite parameter as digits followed by a check digit and ends the program
    ''' with a message when the date it encodes is earlier than now. An empty parameter only shows a
    ''' warning and lets start-up continue.
    ''' </summary>
    Public Function ComprobarFechaLimite() As Boolean
        Try
            Dim FechaLimiteV = Now
            Dim FL = _ST.Core.ParametroConfiguracion("FechaLimite")
            Dim Fl1 = Trim(FL)
            If Fl1 = "" Then
                MsgBox("Parámetros incompletos FL")
                Return True
            End If
            ' The last character is the check digit and the rest is the encoded date; text AABBCC
            ' plus one digit splits into Dig and AABBCC.
            Dim Dig = Right(FL, 1)
            FL = Left(FL, Len(FL) - 1)

            ' The digit must equal the EAN check digit computed over the remaining text. Only then
            ' is a six-character value read as year, month and day, building CC/BB/20AA from
            ' AABBCC.
            If Dig = SL.Datos.__CodigosBarras.__DigitoEan(FL, 0) Then
                If Len(FL) = 6 Then FechaLimiteV = DateValue(Right(FL, 2) & "/" & Mid(FL, 3, 2) & "/" & "20" & Left(FL, 2))
            Else
                ' A wrong check digit replaces the limit with a fixed date literal, which the
                ' comparison below tests like any other value.
                FechaLimiteV = DateValue("1/2/2020")
            End If
            ' Ending here stops the whole process from inside the check, so IniciarPrograma never
            ' goes on to read the tables.
            If FechaLimiteV < Now Then
                MsgBox("Error al leer la base de datos. Pongase en contacto con Soporte:   soporte@proveedor.example")
                End
            End If
        Catch ex As Exception
            ' Errors are shown but not rethrown, so start-up continues after a failed check.
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Sets default table names and replaces some of them with views listed in TB_VIEWS. It then
    ''' derives the amount and price formats and their decimal counts from the currency records.
    ''' </summary>
    Private Function LeerTablas() As Boolean
        Try
            ' Without a company database connection, it returns False before touching any global,
            ' leaving table names and formats as they were.
            If _ST.Core.dbE Is Nothing Then Return False

            ' Each TB_VIEWS row maps a base table in column 0 to a view in column 1 that takes its
            ' place.
            Dim Sql = "SELECT NOMBRE_TABLA,NOMBRE_VIEW FROM TB_VIEWS"
            Dim Tabla = _Sesion.Db.DataTable(Sql, Nothing, "Table", False)

            ' Defaults are assigned before the overrides are read, so a table with no TB_VIEWS
            ' row, or a query that returns Nothing, keeps its own name.
            _ST.Core.Empresa.TablaTerceros = "TB_TERCEROS"
            _ST.Core.Empresa.TablaCentros = "TB_CENTROS"

            TablaFraVCab = "TB_CABFACT" : TablaFraVLin = "TB_LINFACT" : TablaFraVRes = "TB_RESFACT" : TablaFraVObs = "TB_FACT_OBS"
            TablaFraCCab = "TB_CABFACTC" : TablaFraCLin = "TB_LINFACTC" : TablaFraCRes = "TB_RESFACTC" : TablaFraCObs = "TB_FACTC_OBS"

            TablaZonas = "TB_ZONAS"
            TablaProvincias = "TB_PROVINCIAS"
            TablaContactos = "TB_TERC_CONTACTOS"
            TablaTiposArt = "TB_ART_TIPOS"

            If Tabla IsNot Nothing Then
                For Each PrmDat As DataRow In Tabla.Rows
                    Dim NombreView As String = PrmDat.Item(1).ToString
                    ' Rows with an empty view name are skipped and leave the default in place.
                    If NombreView = "" Then Continue For
                    Dim tablaAsociada As String = PrmDat.Item(0).ToString
                    Select Case tablaAsociada
                        ' Rows for TB_TERCEROS and TB_CENTROS match but assign nothing, so those
                        ' two keep their fixed names whatever view is listed. Tables not named in
                        ' any case are ignored.
                        Case "TB_TERCEROS"
                        Case "TB_CENTROS"

                        Case "TB_CABFACT" : TablaFraVCab = NombreView
                        Case "TB_LINFACT" : TablaFraVLin = NombreView
                        Case "TB_RESFACT" : TablaFraVRes = NombreView
                        Case "TB_FACT_OBS" : TablaFraVObs = NombreView
                        Case "TB_CABFACTC" : TablaFraCCab = NombreView
                        Case "TB_LINFACTC" : TablaFraCLin = NombreView
                        Case "TB_RESFACTC" : TablaFraCRes = NombreView
                        Case "TB_FACTC_OBS" : TablaFraCObs = NombreView

                        Case "TB_ZONAS" : TablaZonas = NombreView
                        Case "TB_PROVINCIAS" : TablaProvincias = NombreView
                        Case "TB_TERC_CONTACTOS" : TablaContactos = NombreView
                        Case "TB_ART_TIPOS" : TablaTiposArt = NombreView
                    End Select
                Next
            End If

            ' The stored format is read as text, and an empty value falls back to a built-in
            ' pattern: whole numbers for the Pts currency here, two decimals for the euro below.
            Gl_FormatoPts = Format(_ST.Core.Sistema.Monedas.ValorCampo(_ST.Core.MonedaPts, "FormatoImportes", False), "")
            If Gl_FormatoPts = "" Then Gl_FormatoPts = "#,###,###,##0"

            Gl_FormatoEur = Format(_ST.Core.Sistema.Monedas.ValorCampo(_ST.Core.MonedaEur, "FormatoImportes", False), "")
            If Gl_FormatoEur = "" Then Gl_FormatoEur = "#,###,##0.00"
            ' The decimal count is derived from the final euro format, so it reflects the fallback
            ' when no format is stored.
            Gl_NDecimalesEur = _ST.Core.Utilidades.erp.NumeroDecimales(Gl_FormatoEur)

            Gl_FormatoPrecioEur = Format(_ST.Core.Sistema.Monedas.ValorCampo(_ST.Core.MonedaEur, "FormatoPrecios", False), "")
            ' Prices fall back to the euro amount format, and their decimal count is then derived
            ' from whichever format was chosen.
            If Gl_FormatoPrecioEur = "" Then Gl_FormatoPrecioEur = Gl_FormatoEur
            Gl_NDecimalesPrecioEur = _ST.Core.Utilidades.erp.NumeroDecimales(Gl_FormatoPrecioEur)
            Return True
        Catch ex As Exception
            SW.Util.MostrarError(ex, "")
        End Try
    End Function

    ''' <summary>
    ''' Scans the arguments for USUARIO: and PUESTO: and returns the user code. The station goes out
    ''' through the optional ByRef parameter, which keeps the caller's value when no PUESTO:
    ''' argument is present.
    ''' </summary>
    Public Function UsuarioDado(ParametrosExe() As String, Optional ByRef puestoForzado As String = "") As String
        Try
            Dim CodUsuario As String = ""
            If ParametrosExe IsNot Nothing Then
                For Each Opc1 As String In ParametrosExe
                    If Opc1 <> "" Then
                        ' Arguments of eight characters or fewer are ignored. Both prefixes are
                        ' compared upper-cased, so usuario:X also works.
                        If Opc1.Length > 8 Then
                            Dim Opc2 As String
                            ' A later USUARIO: or PUESTO: argument overwrites an earlier one, so
                            ' the last one wins; USUARIO:A1 followed by USUARIO:B2 returns B2.
                            If Opc1.Substring(0, 8).ToUpper = "USUARIO:" Then
                                ' The value keeps its original case; only the prefix comparison
                                ' ignores case.
                                Opc1 = Opc1.Substring(8)
                                Opc2 = Opc1
                                CodUsuario = Opc2
                            ElseIf Opc1.Substring(0, 7).ToUpper = "PUESTO:" Then
                                Opc1 = Opc1.Substring(7)
                                Opc2 = Opc1
                                puestoForzado = Opc2
                            End If
                        End If
                    End If
                Next
            End If
            ' Returns an empty string when the array is Nothing or holds no USUARIO: argument.
            Return CodUsuario
        Catch ex As Exception
            ' On error the message is shown and an empty user is returned instead of rethrowing.
            SW.Util.MostrarError(ex, "")
            Return ""
        End Try
    End Function

End Module

End Namespace
