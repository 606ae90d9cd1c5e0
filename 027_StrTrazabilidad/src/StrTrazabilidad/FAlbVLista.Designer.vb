Namespace StrTrazabilidad
Partial Class FAlbVLista
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TCodPostal As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents L_L_24 As System.Windows.Forms.Label
    Friend WithEvents TProvincia As System.Windows.Forms.TextBox
    Friend WithEvents L_L_4 As System.Windows.Forms.Label
    Public WithEvents TRepart As System.Windows.Forms.TextBox
    Public WithEvents BRepart As System.Windows.Forms.Button
    Public WithEvents TRutas As System.Windows.Forms.TextBox
    Public WithEvents BRutas As System.Windows.Forms.Button
    Public WithEvents L_L_3 As System.Windows.Forms.Label
    Friend WithEvents CoTipo As System.Windows.Forms.ComboBox
    Friend WithEvents L_L_8 As System.Windows.Forms.Label
    Friend WithEvents ChModificados As System.Windows.Forms.CheckBox
    Friend WithEvents CoFinalizados As System.Windows.Forms.ComboBox
    Friend WithEvents L_L_23 As System.Windows.Forms.Label
    Public WithEvents CoMarcados As System.Windows.Forms.ComboBox
    Public WithEvents CoExportados As System.Windows.Forms.ComboBox
    Public WithEvents CoFacturados As System.Windows.Forms.ComboBox
    Public WithEvents CoConformados As System.Windows.Forms.ComboBox
    Public WithEvents L_L_19 As System.Windows.Forms.Label
    Public WithEvents LExportados As System.Windows.Forms.Label
    Public WithEvents LFacturados As System.Windows.Forms.Label
    Public WithEvents LConformado As System.Windows.Forms.Label
    Public WithEvents L_L_15 As System.Windows.Forms.Label
    Public WithEvents FrDivisa As System.Windows.Forms.GroupBox
    Public WithEvents RaEur As System.Windows.Forms.RadioButton
    Public WithEvents RaPts As System.Windows.Forms.RadioButton
    Public WithEvents GrFacturas As System.Windows.Forms.GroupBox
    Public WithEvents LNumDefinitivoFra As System.Windows.Forms.Label
    Public WithEvents TNumDefinitivoFra As System.Windows.Forms.TextBox
    Public WithEvents LSerieFra As System.Windows.Forms.Label
    Public WithEvents LCodFra As System.Windows.Forms.Label
    Public WithEvents TTipFac As System.Windows.Forms.TextBox
    Public WithEvents BTipFac As System.Windows.Forms.Button
    Public WithEvents TSerieFra As System.Windows.Forms.TextBox
    Public WithEvents TFactura As System.Windows.Forms.TextBox
    Public WithEvents L_L_14 As System.Windows.Forms.Label
    Public WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TComercialInt As System.Windows.Forms.TextBox
    Public WithEvents BComercialInt As System.Windows.Forms.Button
    Public WithEvents TAgente3 As System.Windows.Forms.TextBox
    Public WithEvents L_L_20 As System.Windows.Forms.Label
    Public WithEvents BAgente3 As System.Windows.Forms.Button
    Public WithEvents TAgente2 As System.Windows.Forms.TextBox
    Public WithEvents L_L_17 As System.Windows.Forms.Label
    Public WithEvents BAgente2 As System.Windows.Forms.Button
    Public WithEvents L_L_18 As System.Windows.Forms.Label
    Public WithEvents TAgente As System.Windows.Forms.TextBox
    Public WithEvents L_L_9 As System.Windows.Forms.Label
    Public WithEvents BAgente As System.Windows.Forms.Button
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TCodCadena As System.Windows.Forms.TextBox
    Friend WithEvents TCodCanal As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents TTipo As System.Windows.Forms.TextBox
    Public WithEvents L_L_5 As System.Windows.Forms.Label
    Public WithEvents BTipo As System.Windows.Forms.Button
    Friend WithEvents BTerceroInterno As System.Windows.Forms.Button
    Friend WithEvents L_L_22 As System.Windows.Forms.Label
    Public WithEvents L_L_21 As System.Windows.Forms.Label
    Public WithEvents TCliente As System.Windows.Forms.TextBox
    Public WithEvents L_L_1 As System.Windows.Forms.Label
    Public WithEvents BCliente As System.Windows.Forms.Button
    Friend WithEvents TCentro As System.Windows.Forms.TextBox
    Public WithEvents L_L_2 As System.Windows.Forms.Label
    Public WithEvents BCentro As System.Windows.Forms.Button
    Friend WithEvents L_L_16 As System.Windows.Forms.Label
    Friend WithEvents GrFFacturacion As System.Windows.Forms.GroupBox
    Friend WithEvents BFFacturacionFin As System.Windows.Forms.Button
    Friend WithEvents TFFacturacionFin As System.Windows.Forms.TextBox
    Friend WithEvents TFFacturacionIni As System.Windows.Forms.TextBox
    Friend WithEvents BFFacturacionIni As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GrFExportacion As System.Windows.Forms.GroupBox
    Friend WithEvents BFExportacionFin As System.Windows.Forms.Button
    Friend WithEvents TFExportacionFin As System.Windows.Forms.TextBox
    Friend WithEvents TFExportacionIni As System.Windows.Forms.TextBox
    Friend WithEvents BFExportacionIni As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GrFConformacion As System.Windows.Forms.GroupBox
    Friend WithEvents BFConformacionFin As System.Windows.Forms.Button
    Friend WithEvents TFConformacionFin As System.Windows.Forms.TextBox
    Friend WithEvents TFConformacionIni As System.Windows.Forms.TextBox
    Friend WithEvents BFConformacionIni As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GrFCierre As System.Windows.Forms.GroupBox
    Friend WithEvents BFCierreFin As System.Windows.Forms.Button
    Friend WithEvents TFCierreFin As System.Windows.Forms.TextBox
    Friend WithEvents TFCierreIni As System.Windows.Forms.TextBox
    Friend WithEvents BFCierreIni As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GrFPedido As System.Windows.Forms.GroupBox
    Friend WithEvents BFPedidoFin As System.Windows.Forms.Button
    Friend WithEvents BFPedidoIni As System.Windows.Forms.Button
    Friend WithEvents TFPedidoFin As System.Windows.Forms.TextBox
    Friend WithEvents TFPedidoIni As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GrFEntrega As System.Windows.Forms.GroupBox
    Friend WithEvents BFEntregaFin As System.Windows.Forms.Button
    Friend WithEvents BFEntregaIni As System.Windows.Forms.Button
    Friend WithEvents TFEntregaFin As System.Windows.Forms.TextBox
    Friend WithEvents TFEntregaIni As System.Windows.Forms.TextBox
    Friend WithEvents LFecha_1 As System.Windows.Forms.Label
    Friend WithEvents LFecha_0 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents LPreparacion As System.Windows.Forms.Label
    Public WithEvents TPedido As System.Windows.Forms.TextBox
    Public WithEvents TNumero As System.Windows.Forms.TextBox
    Public WithEvents TSerie As System.Windows.Forms.TextBox
    Public WithEvents TEjerci As System.Windows.Forms.TextBox
    Public WithEvents TDelega As System.Windows.Forms.TextBox
    Public WithEvents TEmpresa As System.Windows.Forms.TextBox
    Public WithEvents LEmpr As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TS_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_CopiarLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents NuevoPedidoMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoAlbaranMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoTraspasoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS_Preparar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_PackingList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents TSB_VistaPrevia As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Public WithEvents PB As System.Windows.Forms.ToolStripProgressBar
    Public WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Public WithEvents ListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents RehacerListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CopiarListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OrigenDatosMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionarEjercicioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionarTablasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SelTablaCabeceraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SelTablaLineasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SelTablaResumenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator40 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ÚltimaSQLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClientesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArticulosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContadoresMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarPantallaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NuevoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoPedidoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NuevoAlbaranMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EditarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualPrepararMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents TSM_Packing As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualPesadasMatanzaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MostrarDetalleCanalesVaqueroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MostrarFichaClienteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator37 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualAlbaranPacking As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_ActualGenerarAlbServicios As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ActualImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirConfirmacionPedidoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirPEDIDOToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirALBARANToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualImprimirPacking As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ActualImprimirDocumentosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator31 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ConfiguracionDeImpresoraMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualGenerarExcelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents GenerarHTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ActualAnularMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualBorrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ActualExportarArchivoMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents KJCompletarAlbaran As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualEdiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualEdiDatosPedAlbVMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator49 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ActualEdiPaletsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualEdiContenidoPaletsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator50 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ActualEdiGenerardesadvMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EnvasesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ControlEnvasesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CrearAlbaranEnvasesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualVerDocControltte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator28 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ActualMostrarClienteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualMostrarObservacionesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualMostrarPreciosRefMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ActualVerFacturaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator48 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents AsignarPasadasDepoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator47 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ActualClonarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ClonarDocMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator56 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents EditarRegistrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CabeceraToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents LíneasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ResumenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents IncidenciasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SeleccionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AsignarDatosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AsignarAGENTEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents AsignarRUTAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AsignarREPARTIDORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SelAsignarVehiculo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents AsignarTRANSPORTISTAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AsignarCOSTEDETRANSPORTEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents AsignarEXPEDIENTEToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents AsignarDescuentoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SelMarcarComoMuestra As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator30 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents AsignarOtroCampoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SeleccionImprimirPedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SeleccionImprimirAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SeleccionDocAsociadosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator22 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SeleccionAnularMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SeleccionBorrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator25 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SeleccionExportarMenu As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SeleccionExportarAArchivoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SeleccionExportarAOtraConexionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ExportarStrSincroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator51 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SeleccionMoverPedidosOtraEmpresa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator53 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SeleccionCopiarLineasExcelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator55 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ExportarASGAMecaluxMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator60 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ExportarSeleccionSgiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SelGenerarPrevisionPaletsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SelReemplazarUdPesoPiezasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SeleccionGenerarDocControlTte As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SeleccionDesadvMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EdiBorrarReferenciasDesadvMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator57 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SelGenerarAlbMaquilaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator26 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ConformarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AnularConformaciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator27 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents AgruparPedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents AgruparAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator32 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SeleccionCerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents QuitarFechaDeCierreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator29 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents SeleccionClonarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator38 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ReasignarDatosClienteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ReasignarConceptoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ReasignarPreciosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ReasignarPuntoVerdeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator36 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents RecalcularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FiltroActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FiltroActualExportarTextoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator43 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents FicheroExportacionDIAMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents InformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesStrInformesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComparativosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VentasPorClientesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents NºPedidosImporteKGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CliKgCodigoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CliKgNombreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CliKgImporteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CliKgNPedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CliKgVentaMediaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImporteIvaReTotalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImporteIvaOrdCodigoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImporteIvaOrdenNombreMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImporteIvaOrdenadoImporteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImporteIvaOrdenadoPorNPedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImporteIvaOrdenadoPorVentaMediaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents CliAgrupadasPorTiposDeClientesimporteivaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CliAgrupadasTipoCliImporteKgMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CliAgrupadasPorFechaDeEntregaYClienteMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents CliPorCentrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CliPorCodigoDeCadenaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CliPorCodigoDeCanalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuCuadro As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CuadroKgServidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CuadroUdServidasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CuadroKgPedidosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents CuadroUdPedidasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator33 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents InformesClientesReferenciasCadaCentroMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator41 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents VentasPorTiposDeClientesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents VentasPorArticulosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents InformesCualquierCampoMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents VentasPorAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents InformeListaDeAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents InformePorLineasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator42 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents LineasSinPrecioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents LineasPrecioMayorValorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator46 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents VentasPorAgentesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents InformeAgenteResumenPorCLIENTESDeMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator44 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents InformeAgenteResumenPorAlbaranesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents InformeAgentesResumenPorLineasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator45 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents InformeAgentesPorFamiliasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents VentasPorRepartidoresMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ListadoRepartidorPorAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ListadoRepartidorPorLineasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ControlDeEnvasesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EnvasesPorALBARANMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EnvasesPorCLIENTESMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EnvasesResumenDeSALDOSMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ControlDePreciosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents DifPreciosRefMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator39 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents InformesPorLineasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents InformesStrInformesLineasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator54 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents HerrramientasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImportarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImportarPedidosEdiMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImportarRecadvMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ImportarAlbSGIMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator58 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ImportarPedidosSAPMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator52 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ImportarRegistrosAvanzasysMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ConformarAlbaranesLectorMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolStripSeparator59 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents EDIVisualizarAvisosDeRecepcionMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents RecAdvCabecerasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents EdiLineasRecAdvMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ObservacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents DetalleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator61 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents CasacionAlbaranesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator62 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents ReasignarUnidadesDesdeExcelMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents CoLista As System.Windows.Forms.ComboBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents LListado As System.Windows.Forms.Label
    Public WithEvents LNRegistros As System.Windows.Forms.Label
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Public WithEvents BModificados As System.Windows.Forms.Button
    Public WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Public WithEvents XtraTabPageCab As DevExpress.XtraTab.XtraTabPage
    Public WithEvents SplitCCab As DevExpress.XtraEditors.SplitContainerControl
    Public WithEvents PanelInfCab As DevExpress.XtraEditors.PanelControl
    Public WithEvents XtraTabPageLin As DevExpress.XtraTab.XtraTabPage
    Public WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Public WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Public WithEvents LInfoLin As System.Windows.Forms.Label
    Public WithEvents CoListaLin As System.Windows.Forms.ComboBox
    Public WithEvents LNRegistrosLin As System.Windows.Forms.Label
    Public WithEvents XtraTabPageBI As DevExpress.XtraTab.XtraTabPage
    Public WithEvents XtraTabControlFiltros As DevExpress.XtraTab.XtraTabControl
    Public WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Protected WithEvents PictTrazaDocs As System.Windows.Forms.PictureBox
    Public WithEvents GrFiltrosLineas As System.Windows.Forms.GroupBox
    Public WithEvents BCodFamilia As System.Windows.Forms.Button
    Public WithEvents BCodArticulo As System.Windows.Forms.Button
    Public WithEvents TCodFamilia As System.Windows.Forms.TextBox
    Public WithEvents TCodArticulo As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents BPreparacionPrevFin As System.Windows.Forms.Button
    Friend WithEvents BPreparacionPrevIni As System.Windows.Forms.Button
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BCierrePrevFin As System.Windows.Forms.Button
    Friend WithEvents BCierrePrevIni As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Public WithEvents FechaDePreparacionPrevistaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents FechaDeCierrePrevistaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator63 As ToolStripSeparator

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BPais = New System.Windows.Forms.Button()
        Me.TPais = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TDocTte = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TCodPostal = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.L_L_24 = New System.Windows.Forms.Label()
        Me.TProvincia = New System.Windows.Forms.TextBox()
        Me.L_L_4 = New System.Windows.Forms.Label()
        Me.TRepart = New System.Windows.Forms.TextBox()
        Me.BRepart = New System.Windows.Forms.Button()
        Me.TRutas = New System.Windows.Forms.TextBox()
        Me.BRutas = New System.Windows.Forms.Button()
        Me.L_L_3 = New System.Windows.Forms.Label()
        Me.CoTipoAccion = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CoTipo = New System.Windows.Forms.ComboBox()
        Me.L_L_8 = New System.Windows.Forms.Label()
        Me.TModificados = New System.Windows.Forms.TextBox()
        Me.ChModificados = New System.Windows.Forms.CheckBox()
        Me.CoFinalizados = New System.Windows.Forms.ComboBox()
        Me.L_L_23 = New System.Windows.Forms.Label()
        Me.CoTipoMarca = New System.Windows.Forms.ComboBox()
        Me.CoMarcados = New System.Windows.Forms.ComboBox()
        Me.CoExportados = New System.Windows.Forms.ComboBox()
        Me.CoFacturados = New System.Windows.Forms.ComboBox()
        Me.CoConformados = New System.Windows.Forms.ComboBox()
        Me.CoPreparados = New System.Windows.Forms.ComboBox()
        Me.L_L_19 = New System.Windows.Forms.Label()
        Me.LExportados = New System.Windows.Forms.Label()
        Me.LFacturados = New System.Windows.Forms.Label()
        Me.LConformado = New System.Windows.Forms.Label()
        Me.L_L_15 = New System.Windows.Forms.Label()
        Me.FrDivisa = New System.Windows.Forms.GroupBox()
        Me.RaEur = New System.Windows.Forms.RadioButton()
        Me.RaPts = New System.Windows.Forms.RadioButton()
        Me.GrFacturas = New System.Windows.Forms.GroupBox()
        Me.LNumDefinitivoFra = New System.Windows.Forms.Label()
        Me.TNumDefinitivoFra = New System.Windows.Forms.TextBox()
        Me.LSerieFra = New System.Windows.Forms.Label()
        Me.LCodFra = New System.Windows.Forms.Label()
        Me.TTipFac = New System.Windows.Forms.TextBox()
        Me.BTipFac = New System.Windows.Forms.Button()
        Me.TSerieFra = New System.Windows.Forms.TextBox()
        Me.TFactura = New System.Windows.Forms.TextBox()
        Me.L_L_14 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TComercialInt = New System.Windows.Forms.TextBox()
        Me.BComercialInt = New System.Windows.Forms.Button()
        Me.TAgente3 = New System.Windows.Forms.TextBox()
        Me.L_L_20 = New System.Windows.Forms.Label()
        Me.BAgente3 = New System.Windows.Forms.Button()
        Me.TAgente2 = New System.Windows.Forms.TextBox()
        Me.L_L_17 = New System.Windows.Forms.Label()
        Me.BAgente2 = New System.Windows.Forms.Button()
        Me.L_L_18 = New System.Windows.Forms.Label()
        Me.TAgente = New System.Windows.Forms.TextBox()
        Me.L_L_9 = New System.Windows.Forms.Label()
        Me.BAgente = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CoFiltroTerceros = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TCodCadena = New System.Windows.Forms.TextBox()
        Me.TCodCanal = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TTipo = New System.Windows.Forms.TextBox()
        Me.L_L_5 = New System.Windows.Forms.Label()
        Me.BTipo = New System.Windows.Forms.Button()
        Me.BTerceroInterno = New System.Windows.Forms.Button()
        Me.L_L_22 = New System.Windows.Forms.Label()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.TTerceroInterno = New System.Windows.Forms.TextBox()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.L_L_21 = New System.Windows.Forms.Label()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.L_L_1 = New System.Windows.Forms.Label()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.L_L_2 = New System.Windows.Forms.Label()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.L_L_16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GrFFacturacion = New System.Windows.Forms.GroupBox()
        Me.BFFacturacionFin = New System.Windows.Forms.Button()
        Me.TFFacturacionFin = New System.Windows.Forms.TextBox()
        Me.TFFacturacionIni = New System.Windows.Forms.TextBox()
        Me.BFFacturacionIni = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GrFExportacion = New System.Windows.Forms.GroupBox()
        Me.BFExportacionFin = New System.Windows.Forms.Button()
        Me.TFExportacionFin = New System.Windows.Forms.TextBox()
        Me.TFExportacionIni = New System.Windows.Forms.TextBox()
        Me.BFExportacionIni = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GrFConformacion = New System.Windows.Forms.GroupBox()
        Me.BFConformacionFin = New System.Windows.Forms.Button()
        Me.TFConformacionFin = New System.Windows.Forms.TextBox()
        Me.TFConformacionIni = New System.Windows.Forms.TextBox()
        Me.BFConformacionIni = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GrFCierre = New System.Windows.Forms.GroupBox()
        Me.BFCierreFin = New System.Windows.Forms.Button()
        Me.TFCierreFin = New System.Windows.Forms.TextBox()
        Me.TFCierreIni = New System.Windows.Forms.TextBox()
        Me.BFCierreIni = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrFPedido = New System.Windows.Forms.GroupBox()
        Me.BFPedidoFin = New System.Windows.Forms.Button()
        Me.BFPedidoIni = New System.Windows.Forms.Button()
        Me.TFPedidoFin = New System.Windows.Forms.TextBox()
        Me.TFPedidoIni = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GrFEntrega = New System.Windows.Forms.GroupBox()
        Me.BFEntregaFin = New System.Windows.Forms.Button()
        Me.BFEntregaIni = New System.Windows.Forms.Button()
        Me.TFEntregaFin = New System.Windows.Forms.TextBox()
        Me.TFEntregaIni = New System.Windows.Forms.TextBox()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LPreparacion = New System.Windows.Forms.Label()
        Me.TPedido = New System.Windows.Forms.TextBox()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.TEjerci = New System.Windows.Forms.TextBox()
        Me.TDelega = New System.Windows.Forms.TextBox()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.LEmpr = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TS_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TS_CopiarLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripSplitButton()
        Me.NuevoPedidoMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoAlbaranMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoTraspasoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TS_Preparar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_PackingList = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.PB = New System.Windows.Forms.ToolStripProgressBar()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.OrigenDatosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionarEjercicioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionarTablasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelTablaCabeceraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelTablaLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelTablaResumenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.ÚltimaSQLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClientesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContadoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPantallaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoPedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoAlbaranMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualPrepararMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Packing = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualPesadasMatanzaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarDetalleCanalesVaqueroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarFichaClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualAlbaranPacking = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_ActualGenerarAlbServicios = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirConfirmacionPedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirPEDIDOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirALBARANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualImprimirPacking = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualImprimirDocumentosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConfiguracionDeImpresoraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualGenerarExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarHTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualAnularMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualBorrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualExportarArchivoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.KJCompletarAlbaran = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualEdiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualEdiDatosPedAlbVMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualEdiPaletsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualEdiContenidoPaletsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator50 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualEdiGenerardesadvMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlEnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrearAlbaranEnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualVerDocControltte = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualMostrarClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualMostrarObservacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualMostrarPreciosRefMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualVerFacturaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator48 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsignarPasadasDepoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualClonarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClonarDocMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator56 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditarRegistrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CabeceraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LíneasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarAGENTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsignarRUTAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarREPARTIDORToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelAsignarVehiculo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsignarTRANSPORTISTAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarCOSTEDETRANSPORTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsignarEXPEDIENTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsignarDescuentoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelMarcarComoMuestra = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsignarOtroCampoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionImprimirPedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionImprimirAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionDocAsociadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionAnularMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionBorrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionExportarMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionExportarAArchivoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionExportarAOtraConexionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarStrSincroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator51 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionMoverPedidosOtraEmpresa = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator53 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionCopiarLineasExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator55 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarASGAMecaluxMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator60 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarSeleccionSgiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelGenerarPrevisionPaletsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelReemplazarUdPesoPiezasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionGenerarDocControlTte = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionDesadvMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdiBorrarReferenciasDesadvMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator57 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelGenerarAlbMaquilaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConformarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnularConformaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgruparPedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgruparAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionCerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitarFechaDeCierreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionClonarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReasignarDatosClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReasignarConceptoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReasignarPreciosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReasignarPuntoVerdeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecalcularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroActualExportarTextoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.FicheroExportacionDIAMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesStrInformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComparativosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.VentasPorClientesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NºPedidosImporteKGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CliKgCodigoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CliKgNombreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CliKgImporteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CliKgNPedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CliKgVentaMediaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporteIvaReTotalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporteIvaOrdCodigoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporteIvaOrdenNombreMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporteIvaOrdenadoImporteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporteIvaOrdenadoPorNPedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImporteIvaOrdenadoPorVentaMediaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CliAgrupadasPorTiposDeClientesimporteivaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CliAgrupadasTipoCliImporteKgMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CliAgrupadasPorFechaDeEntregaYClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CliPorCentrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CliPorCodigoDeCadenaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CliPorCodigoDeCanalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuCuadro = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuadroKgServidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuadroUdServidasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuadroKgPedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CuadroUdPedidasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformesClientesReferenciasCadaCentroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasPorTiposDeClientesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasPorArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesCualquierCampoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.VentasPorAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformeListaDeAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformePorLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.LineasSinPrecioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LineasPrecioMayorValorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator()
        Me.DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasPorAgentesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformeAgenteResumenPorCLIENTESDeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformeAgenteResumenPorAlbaranesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformeAgentesResumenPorLineasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformeAgentesPorFamiliasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasPorRepartidoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoRepartidorPorAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoRepartidorPorLineasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlDeEnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvasesPorALBARANMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvasesPorCLIENTESMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvasesResumenDeSALDOSMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.ControlDePreciosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifPreciosRefMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformesPorLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesStrInformesLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerrramientasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarPedidosEdiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarRecadvMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarAlbSGIMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator58 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarPedidosSAPMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator52 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarRegistrosAvanzasysMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConformarAlbaranesLectorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator59 = New System.Windows.Forms.ToolStripSeparator()
        Me.EDIVisualizarAvisosDeRecepcionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecAdvCabecerasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdiLineasRecAdvMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DetalleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator61 = New System.Windows.Forms.ToolStripSeparator()
        Me.CasacionAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator62 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReasignarUnidadesDesdeExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.BModificados = New System.Windows.Forms.Button()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageCab = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitCCab = New DevExpress.XtraEditors.SplitContainerControl()
        Me.PanelInfCab = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPageLin = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LInfoLin = New System.Windows.Forms.Label()
        Me.CoListaLin = New System.Windows.Forms.ComboBox()
        Me.LNRegistrosLin = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.XtraTabPageBI = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabControlFiltros = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.PictTrazaDocs = New System.Windows.Forms.PictureBox()
        Me.GrFiltrosLineas = New System.Windows.Forms.GroupBox()
        Me.BCodFamilia = New System.Windows.Forms.Button()
        Me.BCodArticulo = New System.Windows.Forms.Button()
        Me.TCodFamilia = New System.Windows.Forms.TextBox()
        Me.TCodArticulo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.BPreparacionPrevFin = New System.Windows.Forms.Button()
        Me.TPreparacionPrevFin = New System.Windows.Forms.TextBox()
        Me.TPreparacionPrevIni = New System.Windows.Forms.TextBox()
        Me.BPreparacionPrevIni = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BCierrePrevFin = New System.Windows.Forms.Button()
        Me.TCierrePrevFin = New System.Windows.Forms.TextBox()
        Me.TCierrePrevIni = New System.Windows.Forms.TextBox()
        Me.BCierrePrevIni = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.FechaDePreparacionPrevistaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FechaDeCierrePrevistaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator63 = New System.Windows.Forms.ToolStripSeparator()
        Me.GroupBox5.SuspendLayout()
        Me.FrDivisa.SuspendLayout()
        Me.GrFacturas.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GrFFacturacion.SuspendLayout()
        Me.GrFExportacion.SuspendLayout()
        Me.GrFConformacion.SuspendLayout()
        Me.GrFCierre.SuspendLayout()
        Me.GrFPedido.SuspendLayout()
        Me.GrFEntrega.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageCab.SuspendLayout()
        CType(Me.SplitCCab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCCab.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCCab.Panel1.SuspendLayout()
        CType(Me.SplitCCab.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCCab.SuspendLayout()
        CType(Me.PanelInfCab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInfCab.SuspendLayout()
        Me.XtraTabPageLin.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.XtraTabControlFiltros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControlFiltros.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.PictTrazaDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFiltrosLineas.SuspendLayout()
        Me.XtraTabPage2.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.BPais)
        Me.GroupBox5.Controls.Add(Me.TPais)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.TDocTte)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.TCodPostal)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.L_L_24)
        Me.GroupBox5.Controls.Add(Me.TProvincia)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox5.Location = New System.Drawing.Point(197, 77)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(369, 87)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Localización"
        '
        'BPais
        '
        Me.BPais.BackColor = System.Drawing.SystemColors.Control
        Me.BPais.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPais.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPais.Location = New System.Drawing.Point(330, 61)
        Me.BPais.Name = "BPais"
        Me.BPais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPais.Size = New System.Drawing.Size(33, 21)
        Me.BPais.TabIndex = 14
        Me.BPais.Text = "..."
        Me.BPais.UseVisualStyleBackColor = False
        '
        'TPais
        '
        Me.TPais.AcceptsReturn = True
        Me.TPais.BackColor = System.Drawing.SystemColors.Window
        Me.TPais.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPais.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPais.Location = New System.Drawing.Point(226, 62)
        Me.TPais.MaxLength = 0
        Me.TPais.Name = "TPais"
        Me.TPais.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPais.Size = New System.Drawing.Size(102, 21)
        Me.TPais.TabIndex = 13
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(173, 66)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(26, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Pais"
        '
        'TDocTte
        '
        Me.TDocTte.AcceptsReturn = True
        Me.TDocTte.BackColor = System.Drawing.SystemColors.Window
        Me.TDocTte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDocTte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDocTte.Location = New System.Drawing.Point(50, 41)
        Me.TDocTte.MaxLength = 0
        Me.TDocTte.Name = "TDocTte"
        Me.TDocTte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDocTte.Size = New System.Drawing.Size(75, 21)
        Me.TDocTte.TabIndex = 7
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(3, 45)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(49, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Doc.Tte."
        '
        'TCodPostal
        '
        Me.TCodPostal.AcceptsReturn = True
        Me.TCodPostal.BackColor = System.Drawing.SystemColors.Window
        Me.TCodPostal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodPostal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodPostal.Location = New System.Drawing.Point(226, 41)
        Me.TCodPostal.MaxLength = 0
        Me.TCodPostal.Name = "TCodPostal"
        Me.TCodPostal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodPostal.Size = New System.Drawing.Size(102, 21)
        Me.TCodPostal.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(173, 23)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(50, 13)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Provincia"
        '
        'L_L_24
        '
        Me.L_L_24.AutoSize = True
        Me.L_L_24.BackColor = System.Drawing.Color.Transparent
        Me.L_L_24.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_24.Location = New System.Drawing.Point(173, 45)
        Me.L_L_24.Name = "L_L_24"
        Me.L_L_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_24.Size = New System.Drawing.Size(49, 13)
        Me.L_L_24.TabIndex = 10
        Me.L_L_24.Text = "CdPostal"
        '
        'TProvincia
        '
        Me.TProvincia.AcceptsReturn = True
        Me.TProvincia.BackColor = System.Drawing.SystemColors.Window
        Me.TProvincia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TProvincia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TProvincia.Location = New System.Drawing.Point(226, 20)
        Me.TProvincia.MaxLength = 0
        Me.TProvincia.Name = "TProvincia"
        Me.TProvincia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TProvincia.Size = New System.Drawing.Size(102, 21)
        Me.TProvincia.TabIndex = 9
        '
        'L_L_4
        '
        Me.L_L_4.AutoSize = True
        Me.L_L_4.BackColor = System.Drawing.Color.Transparent
        Me.L_L_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_4.Location = New System.Drawing.Point(6, 127)
        Me.L_L_4.Name = "L_L_4"
        Me.L_L_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_4.Size = New System.Drawing.Size(44, 13)
        Me.L_L_4.TabIndex = 3
        Me.L_L_4.Text = "Repart."
        '
        'TRepart
        '
        Me.TRepart.AcceptsReturn = True
        Me.TRepart.BackColor = System.Drawing.SystemColors.Window
        Me.TRepart.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRepart.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRepart.Location = New System.Drawing.Point(50, 124)
        Me.TRepart.MaxLength = 0
        Me.TRepart.Name = "TRepart"
        Me.TRepart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRepart.Size = New System.Drawing.Size(43, 21)
        Me.TRepart.TabIndex = 4
        '
        'BRepart
        '
        Me.BRepart.BackColor = System.Drawing.SystemColors.Control
        Me.BRepart.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRepart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRepart.Location = New System.Drawing.Point(93, 124)
        Me.BRepart.Name = "BRepart"
        Me.BRepart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRepart.Size = New System.Drawing.Size(33, 21)
        Me.BRepart.TabIndex = 5
        Me.BRepart.Text = "..."
        Me.BRepart.UseVisualStyleBackColor = False
        '
        'TRutas
        '
        Me.TRutas.AcceptsReturn = True
        Me.TRutas.BackColor = System.Drawing.SystemColors.Window
        Me.TRutas.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRutas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRutas.Location = New System.Drawing.Point(160, 125)
        Me.TRutas.MaxLength = 0
        Me.TRutas.Name = "TRutas"
        Me.TRutas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRutas.Size = New System.Drawing.Size(46, 21)
        Me.TRutas.TabIndex = 1
        '
        'BRutas
        '
        Me.BRutas.BackColor = System.Drawing.SystemColors.Control
        Me.BRutas.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRutas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRutas.Location = New System.Drawing.Point(206, 125)
        Me.BRutas.Name = "BRutas"
        Me.BRutas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRutas.Size = New System.Drawing.Size(33, 21)
        Me.BRutas.TabIndex = 2
        Me.BRutas.Text = "..."
        Me.BRutas.UseVisualStyleBackColor = False
        '
        'L_L_3
        '
        Me.L_L_3.AutoSize = True
        Me.L_L_3.BackColor = System.Drawing.Color.Transparent
        Me.L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_3.Location = New System.Drawing.Point(126, 129)
        Me.L_L_3.Name = "L_L_3"
        Me.L_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_3.Size = New System.Drawing.Size(30, 13)
        Me.L_L_3.TabIndex = 0
        Me.L_L_3.Text = "Ruta"
        '
        'CoTipoAccion
        '
        Me.CoTipoAccion.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipoAccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoAccion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoAccion.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoAccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoAccion.Location = New System.Drawing.Point(257, 40)
        Me.CoTipoAccion.Name = "CoTipoAccion"
        Me.CoTipoAccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoAccion.Size = New System.Drawing.Size(81, 22)
        Me.CoTipoAccion.TabIndex = 19
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(186, 46)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 18
        Me.Label16.Text = "Acción"
        '
        'CoTipo
        '
        Me.CoTipo.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipo.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipo.Location = New System.Drawing.Point(79, 40)
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipo.Size = New System.Drawing.Size(97, 22)
        Me.CoTipo.TabIndex = 17
        '
        'L_L_8
        '
        Me.L_L_8.AutoSize = True
        Me.L_L_8.BackColor = System.Drawing.Color.Transparent
        Me.L_L_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_8.Location = New System.Drawing.Point(4, 43)
        Me.L_L_8.Name = "L_L_8"
        Me.L_L_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_8.Size = New System.Drawing.Size(27, 13)
        Me.L_L_8.TabIndex = 16
        Me.L_L_8.Text = "Tipo"
        '
        'TModificados
        '
        Me.TModificados.AcceptsReturn = True
        Me.TModificados.BackColor = System.Drawing.SystemColors.Window
        Me.TModificados.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TModificados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TModificados.Location = New System.Drawing.Point(83, 59)
        Me.TModificados.MaxLength = 0
        Me.TModificados.Name = "TModificados"
        Me.TModificados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TModificados.Size = New System.Drawing.Size(63, 21)
        Me.TModificados.TabIndex = 15
        '
        'ChModificados
        '
        Me.ChModificados.AutoSize = True
        Me.ChModificados.BackColor = System.Drawing.Color.Transparent
        Me.ChModificados.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChModificados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChModificados.Location = New System.Drawing.Point(4, 61)
        Me.ChModificados.Name = "ChModificados"
        Me.ChModificados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChModificados.Size = New System.Drawing.Size(82, 17)
        Me.ChModificados.TabIndex = 14
        Me.ChModificados.Text = "Modificados"
        Me.ChModificados.UseVisualStyleBackColor = False
        '
        'CoFinalizados
        '
        Me.CoFinalizados.BackColor = System.Drawing.SystemColors.Window
        Me.CoFinalizados.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFinalizados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFinalizados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFinalizados.Location = New System.Drawing.Point(83, 37)
        Me.CoFinalizados.Name = "CoFinalizados"
        Me.CoFinalizados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFinalizados.Size = New System.Drawing.Size(97, 21)
        Me.CoFinalizados.TabIndex = 13
        '
        'L_L_23
        '
        Me.L_L_23.AutoSize = True
        Me.L_L_23.BackColor = System.Drawing.Color.Transparent
        Me.L_L_23.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_23.Location = New System.Drawing.Point(5, 40)
        Me.L_L_23.Name = "L_L_23"
        Me.L_L_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_23.Size = New System.Drawing.Size(59, 13)
        Me.L_L_23.TabIndex = 12
        Me.L_L_23.Text = "Finalizados"
        '
        'CoTipoMarca
        '
        Me.CoTipoMarca.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipoMarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoMarca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoMarca.DropDownWidth = 120
        Me.CoTipoMarca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoMarca.Location = New System.Drawing.Point(223, 18)
        Me.CoTipoMarca.Name = "CoTipoMarca"
        Me.CoTipoMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoMarca.Size = New System.Drawing.Size(33, 21)
        Me.CoTipoMarca.TabIndex = 11
        Me.CoTipoMarca.Visible = False
        '
        'CoMarcados
        '
        Me.CoMarcados.BackColor = System.Drawing.SystemColors.Window
        Me.CoMarcados.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoMarcados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoMarcados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoMarcados.Location = New System.Drawing.Point(257, 18)
        Me.CoMarcados.Name = "CoMarcados"
        Me.CoMarcados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoMarcados.Size = New System.Drawing.Size(81, 21)
        Me.CoMarcados.TabIndex = 10
        '
        'CoExportados
        '
        Me.CoExportados.BackColor = System.Drawing.SystemColors.Window
        Me.CoExportados.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoExportados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoExportados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoExportados.Location = New System.Drawing.Point(83, 15)
        Me.CoExportados.Name = "CoExportados"
        Me.CoExportados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoExportados.Size = New System.Drawing.Size(97, 21)
        Me.CoExportados.TabIndex = 8
        Me.CoExportados.Visible = False
        '
        'CoFacturados
        '
        Me.CoFacturados.BackColor = System.Drawing.SystemColors.Window
        Me.CoFacturados.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFacturados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFacturados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFacturados.Location = New System.Drawing.Point(72, 16)
        Me.CoFacturados.Name = "CoFacturados"
        Me.CoFacturados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFacturados.Size = New System.Drawing.Size(88, 21)
        Me.CoFacturados.TabIndex = 6
        Me.CoFacturados.Visible = False
        '
        'CoConformados
        '
        Me.CoConformados.BackColor = System.Drawing.SystemColors.Window
        Me.CoConformados.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoConformados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoConformados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoConformados.Location = New System.Drawing.Point(79, 18)
        Me.CoConformados.Name = "CoConformados"
        Me.CoConformados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoConformados.Size = New System.Drawing.Size(97, 21)
        Me.CoConformados.TabIndex = 4
        Me.CoConformados.Visible = False
        '
        'CoPreparados
        '
        Me.CoPreparados.BackColor = System.Drawing.SystemColors.Window
        Me.CoPreparados.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoPreparados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPreparados.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoPreparados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoPreparados.Location = New System.Drawing.Point(75, 110)
        Me.CoPreparados.Name = "CoPreparados"
        Me.CoPreparados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoPreparados.Size = New System.Drawing.Size(101, 21)
        Me.CoPreparados.TabIndex = 2
        '
        'L_L_19
        '
        Me.L_L_19.AutoSize = True
        Me.L_L_19.BackColor = System.Drawing.Color.Transparent
        Me.L_L_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_19.Location = New System.Drawing.Point(186, 21)
        Me.L_L_19.Name = "L_L_19"
        Me.L_L_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_19.Size = New System.Drawing.Size(36, 13)
        Me.L_L_19.TabIndex = 9
        Me.L_L_19.Text = "Marca"
        '
        'LExportados
        '
        Me.LExportados.AutoSize = True
        Me.LExportados.BackColor = System.Drawing.Color.Transparent
        Me.LExportados.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExportados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExportados.Location = New System.Drawing.Point(5, 20)
        Me.LExportados.Name = "LExportados"
        Me.LExportados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExportados.Size = New System.Drawing.Size(62, 13)
        Me.LExportados.TabIndex = 7
        Me.LExportados.Text = "Exportados"
        Me.LExportados.Visible = False
        '
        'LFacturados
        '
        Me.LFacturados.AutoSize = True
        Me.LFacturados.BackColor = System.Drawing.Color.Transparent
        Me.LFacturados.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFacturados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFacturados.Location = New System.Drawing.Point(6, 20)
        Me.LFacturados.Name = "LFacturados"
        Me.LFacturados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFacturados.Size = New System.Drawing.Size(61, 13)
        Me.LFacturados.TabIndex = 5
        Me.LFacturados.Text = "Facturados"
        Me.LFacturados.Visible = False
        '
        'LConformado
        '
        Me.LConformado.AutoSize = True
        Me.LConformado.BackColor = System.Drawing.Color.Transparent
        Me.LConformado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LConformado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LConformado.Location = New System.Drawing.Point(2, 21)
        Me.LConformado.Name = "LConformado"
        Me.LConformado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LConformado.Size = New System.Drawing.Size(73, 13)
        Me.LConformado.TabIndex = 3
        Me.LConformado.Text = "Conformación"
        Me.LConformado.Visible = False
        '
        'L_L_15
        '
        Me.L_L_15.AutoSize = True
        Me.L_L_15.BackColor = System.Drawing.Color.Transparent
        Me.L_L_15.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_L_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_15.Location = New System.Drawing.Point(1, 114)
        Me.L_L_15.Name = "L_L_15"
        Me.L_L_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_15.Size = New System.Drawing.Size(75, 13)
        Me.L_L_15.TabIndex = 1
        Me.L_L_15.Text = "Preparación"
        '
        'FrDivisa
        '
        Me.FrDivisa.BackColor = System.Drawing.Color.Transparent
        Me.FrDivisa.Controls.Add(Me.RaEur)
        Me.FrDivisa.Controls.Add(Me.RaPts)
        Me.FrDivisa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDivisa.Location = New System.Drawing.Point(773, 132)
        Me.FrDivisa.Name = "FrDivisa"
        Me.FrDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDivisa.Size = New System.Drawing.Size(114, 27)
        Me.FrDivisa.TabIndex = 12
        Me.FrDivisa.TabStop = False
        '
        'RaEur
        '
        Me.RaEur.AutoSize = True
        Me.RaEur.BackColor = System.Drawing.Color.Transparent
        Me.RaEur.Checked = True
        Me.RaEur.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaEur.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaEur.Location = New System.Drawing.Point(60, 9)
        Me.RaEur.Name = "RaEur"
        Me.RaEur.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaEur.Size = New System.Drawing.Size(45, 17)
        Me.RaEur.TabIndex = 1
        Me.RaEur.TabStop = True
        Me.RaEur.Text = "EUR"
        Me.RaEur.UseVisualStyleBackColor = False
        '
        'RaPts
        '
        Me.RaPts.AutoSize = True
        Me.RaPts.BackColor = System.Drawing.Color.Transparent
        Me.RaPts.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaPts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaPts.Location = New System.Drawing.Point(4, 9)
        Me.RaPts.Name = "RaPts"
        Me.RaPts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaPts.Size = New System.Drawing.Size(43, 17)
        Me.RaPts.TabIndex = 0
        Me.RaPts.TabStop = True
        Me.RaPts.Text = "PTS"
        Me.RaPts.UseVisualStyleBackColor = False
        '
        'GrFacturas
        '
        Me.GrFacturas.Controls.Add(Me.LNumDefinitivoFra)
        Me.GrFacturas.Controls.Add(Me.TNumDefinitivoFra)
        Me.GrFacturas.Controls.Add(Me.LSerieFra)
        Me.GrFacturas.Controls.Add(Me.LCodFra)
        Me.GrFacturas.Controls.Add(Me.TTipFac)
        Me.GrFacturas.Controls.Add(Me.BTipFac)
        Me.GrFacturas.Controls.Add(Me.TSerieFra)
        Me.GrFacturas.Controls.Add(Me.TFactura)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub
End Class
End Namespace
