Namespace LorvaRa
Partial Class FMain
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Me.SB = New System.Windows.Forms.StatusBar()
        Me.SBP_Conexion = New System.Windows.Forms.StatusBarPanel()
        Me.SBP_Delegacion = New System.Windows.Forms.StatusBarPanel()
        Me.SBP_Usuario = New System.Windows.Forms.StatusBarPanel()
        Me.SBP_Ficha = New System.Windows.Forms.StatusBarPanel()
        Me.SBP_Perfil = New System.Windows.Forms.StatusBarPanel()
        Me.SBP_Puesto = New System.Windows.Forms.StatusBarPanel()
        Me.SBP_Fecha = New System.Windows.Forms.StatusBarPanel()
        Me.SGM_Msg = New System.Windows.Forms.StatusBarPanel()
        Me.SBP_Info = New System.Windows.Forms.StatusBarPanel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ConexiónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarUsuarioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionarEmpresaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EmpresaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BackUpDatabaseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionarBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConexionPropiedadesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator70 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformesGeneralesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarHtmlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RistraEtiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConexionRemotaConStrMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator66 = New System.Windows.Forms.ToolStripSeparator()
        Me.SalirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MantenimientoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBásicosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBásicosGeneralesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContadoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContadoresNumericosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContadoresAlfanumericosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeContadoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormasPagoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FichasDeCalidadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBasicosMarcasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocalizacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocalizacionZonasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocalizacionMercadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SectoresLocalizacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocalizacionZonasNielsenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBasicosEquivalenciasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EstructurasCodigosBarrasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CondicionesCompraVentaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnidadesDeMedidaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservacionesPredefinidasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MotivosDevolucionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBasicosMatanzaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBasicosMatanzaTiposSacrificioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepositosOrigenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasificacionRecepcionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasObservacionesRecepcionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObservacionesPredefinidasDesgloseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBásicosDeVentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasAgentesYRepartidoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasRutasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VehiculosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator99 = New System.Windows.Forms.ToolStripSeparator()
        Me.TiposDeFacturacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasEnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasMotivosModificacionAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasAlbChecksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator36 = New System.Windows.Forms.ToolStripSeparator()
        Me.LíneasCalculadasEnAlbaranesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBasicosTransformacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeRegistrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeTransformacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransformacionProcesosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator107 = New System.Windows.Forms.ToolStripSeparator()
        Me.DespiecesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransformacionSeriesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransformacionOperariosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransformacionAcabadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransformacionTiposDeCajaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransformacionTiposPaletMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator97 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModuloProduccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBasicosAlmacenesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBasicosAlmacenesMaestroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DatosBasicosAlmacenesTiposMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator31 = New System.Windows.Forms.ToolStripSeparator()
        Me.UbicacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AmacenPosicionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator90 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlamcenEtiquetasDeUbicacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenEtiquetasDePosicionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator89 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefinicionEtiquetasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefinicionInformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArtículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TercerosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreciosYTarifasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.OperacionesDeRegistroDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Rol = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductividadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpedientesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.VisitasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_Scic = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicProgramaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicOperacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator78 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScicRomaneoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicTransformacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicEscandalloMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator79 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScicEntradaTransformacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicPesajePiezasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicPesajeProductoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator80 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScicListaPtMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicListaLotesFinalesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicVentasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicNuevoPedidoVentaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicListaPedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator81 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScicNuevoAlbaranDirectoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicNuevoAlbaranDevolucionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicNuevoAlbaranFicticioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicListaAlbaranesVentaMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator86 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScicNuevoMovInternoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicGenerarAbonosPorConsumoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator87 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScicConfiguracionVentasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator77 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScicObsoletoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicComprasRecepcionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicExpedicionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator84 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScicEdiOrdersMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicEdiDesadvMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator85 = New System.Windows.Forms.ToolStripSeparator()
        Me.ScicBtpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicAgendaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicIncidenciasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicExpedientesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicTpvMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicDevolucionDeEnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator88 = New System.Windows.Forms.ToolStripSeparator()
        Me.PocketPcMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicPocketPCExportarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScicPocketPCImportarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator74 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BizerbaImportarRegistrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BizerbaExportarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CálculoDeDígitoDeControlDeCódigosEANToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CálculoDeLetraDeNIFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculoDeDCDeCuentasBancariasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.FechasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculoFechaJulianaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcularFechaDelIDMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdadMesesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TareasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadProcesarArchivosTextoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemporizadorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.PruebasPlcMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator69 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirLasEtiquetasDeOtroTerminalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator76 = New System.Windows.Forms.ToolStripSeparator()
        Me.EjecutarComandoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator100 = New System.Windows.Forms.ToolStripSeparator()
        Me.CambiarMotorInformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvíoDeEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoEmailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MensajesInstantaneosEnRedWindowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator96 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnviarEmailDeTestMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAdministrador = New System.Windows.Forms.ToolStripMenuItem()
        Me.MantenimientoDeUsuariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfiguraciónDePuestosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BasculasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EtiquetadorasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.TiposDeBásculasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposDeEtiquetadorasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClasificadoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator44 = New System.Windows.Forms.ToolStripSeparator()
        Me.EtiquetasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametrizacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Log = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogCfgMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator91 = New System.Windows.Forms.ToolStripSeparator()
        Me.LogMaestrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.UtilidadesDelAdministradorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniciarStrInformesAplicaciónParaDefiniciónDeInformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrInformesVariablesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZalsaNiaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrExceleratorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrMailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniciarStrGeneradorArchivosMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniciarStrSincroMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefinicionMaestrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UtilidadesPropControlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EventosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministradorFichasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IniciarPelveDorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator75 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrMenuDesignMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator()
        Me.AdministradorA3MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarApuntesDeCarteraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarAsientosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NexusActualizarRiesgoClientesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EquivalenciasDeCamposDeNexusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.InsertarRegistrosPegandoDesdeExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefinicionDeTraspasosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefinicionExportacionArchivosTextoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AdministradorBBDDMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EjecutarSqlMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator105 = New System.Windows.Forms.ToolStripSeparator()
        Me.DiccionarioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator106 = New System.Windows.Forms.ToolStripSeparator()
        Me.DalteTixMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrDbSchemaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GridsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReglasFormatoGridsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizarProgramaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprobarBaseDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportaciónDeDatosAArchivosDeTextoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SqlPredefinidasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatanzaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatanzaVacunoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVPartidasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVRomaneosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVCuerosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVPCalidadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVInfoGanaderosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator47 = New System.Windows.Forms.ToolStripSeparator()
        Me.MatVDatosBasicosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVRazasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVSexosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator61 = New System.Windows.Forms.ToolStripSeparator()
        Me.MatVEstadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVInspeccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVTRitosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator93 = New System.Windows.Forms.ToolStripSeparator()
        Me.MatVIncidenciasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVClasificacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVLiquidacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVOperacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVRegistroOrdenMatanzaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatVClasificacionTasadoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatanzaPorcinoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatPRomaneoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatPResumenMatanzaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator72 = New System.Windows.Forms.ToolStripSeparator()
        Me.MatPLiquidacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatPPartidasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator73 = New System.Windows.Forms.ToolStripSeparator()
        Me.MatPPlanificacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatPClasificacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator94 = New System.Windows.Forms.ToolStripSeparator()
        Me.GeneradorDeLiquidacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OfertasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuevaOfertaDeProveedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeOfertasDeProveedorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoPedidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasListaDePedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecepcionPedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlbaranesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasNuevoAlbaranMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeAlbaranesDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaDeElementosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeguimientoDePartidasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevaFacturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeFacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator102 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContratosCompraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator108 = New System.Windows.Forms.ToolStripSeparator()
        Me.MrpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenConTrazabilidadMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenKjMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacenMecaluxMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlmacenPorSaldosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransformacionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EscandallosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EscandallosTeoricosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaDeMateriaPrimaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeProductoTerminadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.TrazabilidadMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator92 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefiniciónYSeguimientoDePartidasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlDeTiemposDeOperacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.PartesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartesDeDespieceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartesDeFileteadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartesDePulidoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormulasSeparadorMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.FormulasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CYESeparadorMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.LotesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator112 = New System.Windows.Forms.ToolStripSeparator()
        Me.DespieceMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CYEMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParteCYEMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GraficoCYEMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator104 = New System.Windows.Forms.ToolStripSeparator()
        Me.OrdenesCYEMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OfertasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OfeCNuevaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaOfeVMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PedidosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasNuevoPedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoPedidoBarquetasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.VentasListaDePedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.VentasListaDeArticulosAPrepararMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator46 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarEtiquetasArticulosAPrepararMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator83 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarPedidosTXTMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualizarPreciosDePedidosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirPedidosPendientesPorRutaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpedicionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PantallaExpedicionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator49 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExpedicionDirectaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpedicionPesajeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpedicionLectorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpedicionEscaneoDeEtiquetasDePedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpedicionesDeCanalesYCuartosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator48 = New System.Windows.Forms.ToolStripSeparator()
        Me.CrearAlbaranDirectoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlbaranesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoAlbaránToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeAlbaranesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator64 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlbVPackingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComparativosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HojasDeControlDeTransporteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator82 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlbVModificarRepartidorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConformarAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevaFacturaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentasAlbVAgruparMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeFacturasToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator65 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarFacturasDeAlmacenamientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator109 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContratosVentaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.TPVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.PocketPCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator53 = New System.Windows.Forms.ToolStripSeparator()
        Me.EnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlEnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevolucionEnvasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator50 = New System.Windows.Forms.ToolStripSeparator()
        Me.EdiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdiImportarPedidosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdiImportarRecadvMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator101 = New System.Windows.Forms.ToolStripSeparator()
        Me.CasacionAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator51 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesReportsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesEmailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesDashboardMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesListadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator103 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformesDefinirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepositoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntradaADepósitoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepoCliSalidaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepoCliRegistrarProcesoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator56 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaDocumentosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaPorPesadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaldosPorArtículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosPorArtículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MovimientosDeUnClienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator57 = New System.Windows.Forms.ToolStripSeparator()
        Me.TarifasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GeneraciónDeFacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepoListaFacturasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator58 = New System.Windows.Forms.ToolStripSeparator()
        Me.ConfiguraciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepoConceptosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepoArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepoPaisesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepoProcesosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator59 = New System.Windows.Forms.ToolStripSeparator()
        Me.DepoTiposDeDepositoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DepoTiposDeMovimientosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator60 = New System.Windows.Forms.ToolStripSeparator()
        Me.DepoConfiguracionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Nexus = New System.Windows.Forms.ToolStripMenuItem()
        Me.A3ErpCarteraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NexusEfectosVMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarACobradorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecepciónDeEfectosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator52 = New System.Windows.Forms.ToolStripSeparator()
        Me.NexusListaEfectosVMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NexusEfectosCMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NexusListaEfectosCMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator95 = New System.Windows.Forms.ToolStripSeparator()
        Me.A3erpMontarRemesas = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator98 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarArchivoConfirmingMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnvioCartaPagoEmailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContabilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NexusContaAsientoLiquidacionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsientosDesdeExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoCorreoElectrónicoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.TareasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ControlDeTiemposToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator45 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImportarXMLDeDocumentosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarDeSGIMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgramasMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.CalculadoraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator110 = New System.Windows.Forms.ToolStripSeparator()
        Me.StrOfficeMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StrTextMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SquareMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiagramasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator111 = New System.Windows.Forms.ToolStripSeparator()
        Me.SnapMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentanaMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarBarraHerramientasMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarBuscadorMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarPanelMdi = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarBarraVerticalMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator()
        Me.VentanaHorizontalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentanaVerticalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VentanaCascadaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaPrincipalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GestionCambiosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator54 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_CapturarPantalla = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator63 = New System.Windows.Forms.ToolStripSeparator()
        Me.PaginaWebStr = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiosVersionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescargasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator67 = New System.Windows.Forms.ToolStripSeparator()
        Me.LinksMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator55 = New System.Windows.Forms.ToolStripSeparator()
        Me.AcercaDeStrTrazabilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitPanelIzda = New System.Windows.Forms.SplitContainer()
        Me.TS_MatanzaPorcino = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.MatanzaPorcinoButton = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MatanzaPorcinoResumen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator62 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.TsbMatanzaPorcinoPartidas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator68 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_PreciosPrimera = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator71 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Planificacion = New System.Windows.Forms.ToolStripButton()
        Me.TSB_MatanzaClasificacion = New System.Windows.Forms.ToolStripButton()
        Me.TS_MostrarPanel = New System.Windows.Forms.ToolStrip()
        Me.ToolStripMostrarPanel = New System.Windows.Forms.ToolStripButton()
        Me.TS_Compras = New System.Windows.Forms.ToolStrip()
        Me.ComprasLOfertas = New System.Windows.Forms.ToolStripLabel()
        Me.ComprasOfertaNueva = New System.Windows.Forms.ToolStripButton()
        Me.ComprasOfertaLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.ComprasPedNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ComprasPedLista = New System.Windows.Forms.ToolStripButton()
        Me.ComprasRecepcion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator37 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.ComprasAlbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.ComprasAlbLista = New System.Windows.Forms.ToolStripButton()
        Me.ComprasAlbListaElementos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator38 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel5 = New System.Windows.Forms.ToolStripLabel()
        Me.ComprasFraNueva = New System.Windows.Forms.ToolStripButton()
        Me.ComprasFraLista = New System.Windows.Forms.ToolStripButton()
        Me.TS_Almacen = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel11 = New System.Windows.Forms.ToolStripLabel()
        Me.AlmacenButton = New System.Windows.Forms.ToolStripButton()
        Me.SeparadorAlmacen = New System.Windows.Forms.ToolStripSeparator()
        Me.LAlmacenKj = New System.Windows.Forms.ToolStripLabel()
        Me.AlmacenKjListado = New System.Windows.Forms.ToolStripButton()
        Me.AlmacenKjSolicitud = New System.Windows.Forms.ToolStripButton()
        Me.SeparadorAlmacenKj = New System.Windows.Forms.ToolStripSeparator()
        Me.LAlmacenMecalux = New System.Windows.Forms.ToolStripLabel()
        Me.AlmacenMecaluxListado = New System.Windows.Forms.ToolStripButton()
        Me.AlmacenMecaluxReferencias = New System.Windows.Forms.ToolStripButton()
        Me.SeparadorAlmacenMecalux = New System.Windows.Forms.ToolStripSeparator()
        Me.TS_Ventas = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel6 = New System.Windows.Forms.ToolStripLabel()
        Me.TSB_OfeVNueva = New System.Windows.Forms.ToolStripButton()
        Me.TSB_OfeVLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator40 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel8 = New System.Windows.Forms.ToolStripLabel()
        Me.VentasPedNuevo = New System.Windows.Forms.ToolStripButton()
        Me.VentasPedLista = New System.Windows.Forms.ToolStripButton()
        Me.VentasPedResumen = New System.Windows.Forms.ToolStripButton()
        Me.VentasPedPocketPC = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator42 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel9 = New System.Windows.Forms.ToolStripLabel()
        Me.VentasAlbNuevo = New System.Windows.Forms.ToolStripButton()
        Me.VentasAlbLista = New System.Windows.Forms.ToolStripButton()
        Me.VentasAlbElementos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator43 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel10 = New System.Windows.Forms.ToolStripLabel()
        Me.VentasFraNuevo = New System.Windows.Forms.ToolStripButton()
        Me.VentasFraAgruparAlb = New System.Windows.Forms.ToolStripButton()
        Me.VentasFraLista = New System.Windows.Forms.ToolStripButton()
        Me.VentasFraTpv = New System.Windows.Forms.ToolStripButton()
        Me.TS_Transformacion = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel7 = New System.Windows.Forms.ToolStripLabel()
        Me.EscandallosButton = New System.Windows.Forms.ToolStripButton()
        Me.MPButton = New System.Windows.Forms.ToolStripButton()
        Me.PTButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator41 = New System.Windows.Forms.ToolStripSeparator()
        Me.EscandalloTeoricoButton = New System.Windows.Forms.ToolStripButton()
        Me.TransformacionPartidas = New System.Windows.Forms.ToolStripButton()
        Me.TransformacionProcesos = New System.Windows.Forms.ToolStripButton()
        Me.BarraSuperiorIzq = New System.Windows.Forms.ToolStrip()
        Me.ArticulosButton = New System.Windows.Forms.ToolStripButton()
        Me.TercerosButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.ProveedoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TarifasButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ProductividadButton = New System.Windows.Forms.ToolStripButton()
        Me.CalculadoraButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator39 = New System.Windows.Forms.ToolStripSeparator()
        Me.OperacionesButton = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Rol = New System.Windows.Forms.ToolStripButton()
        Me.PanelIzdaSup = New System.Windows.Forms.Panel()
        Me.BPanelOcultar = New System.Windows.Forms.Button()
        Me.LTituloBarra = New System.Windows.Forms.Label()
        Me.BPanelMostrar = New System.Windows.Forms.Button()
        Me.BPanelIzqCerrar = New System.Windows.Forms.Button()
        Me.RaP_Deposito = New System.Windows.Forms.RadioButton()
        Me.RaP_MatanzaPorcino = New System.Windows.Forms.RadioButton()
        Me.RaP_Ventas = New System.Windows.Forms.RadioButton()
        Me.RaP_Compras = New System.Windows.Forms.RadioButton()
        Me.RaP_Transformacion = New System.Windows.Forms.RadioButton()
        Me.RaP_Almacen = New System.Windows.Forms.RadioButton()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TS_Barra = New System.Windows.Forms.ToolStrip()
        Me.PanelMdi = New System.Windows.Forms.FlowLayoutPanel()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.TimerMdi = New System.Windows.Forms.Timer(Me.components)
        Me.PanelMsg = New System.Windows.Forms.Panel()
        Me.BMensajeNuevo = New System.Windows.Forms.Button()
        Me.BMensajeVer = New System.Windows.Forms.Button()
        Me.LMensaje = New System.Windows.Forms.Label()
        Me.LInfoMensajes = New System.Windows.Forms.Label()
        Me.BOffice = New DevExpress.XtraEditors.SimpleButton()
        Me.BBuscar = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.SBP_Conexion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Delegacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Usuario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Ficha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Perfil, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Puesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Fecha, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SGM_Msg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SBP_Info, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.SplitPanelIzda, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanelIzda.Panel1.SuspendLayout()
        Me.SplitPanelIzda.Panel2.SuspendLayout()
        Me.SplitPanelIzda.SuspendLayout()
        Me.TS_MatanzaPorcino.SuspendLayout()
        Me.TS_MostrarPanel.SuspendLayout()
        Me.TS_Compras.SuspendLayout()
        Me.TS_Almacen.SuspendLayout()
        Me.TS_Ventas.SuspendLayout()
        Me.TS_Transformacion.SuspendLayout()
        Me.BarraSuperiorIzq.SuspendLayout()
        Me.PanelIzdaSup.SuspendLayout()
        Me.PanelMdi.SuspendLayout()
        Me.PanelMsg.SuspendLayout()
        Me.SuspendLayout()
        '
        'SB
        '
        Me.SB.Location = New System.Drawing.Point(0, 573)
        Me.SB.Name = "SB"
        Me.SB.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.SBP_Conexion, Me.SBP_Delegacion, Me.SBP_Usuario, Me.SBP_Ficha, Me.SBP_Perfil, Me.SBP_Puesto, Me.SBP_Fecha, Me.SGM_Msg, Me.SBP_Info})
        Me.SB.ShowPanels = True
        Me.SB.Size = New System.Drawing.Size(1085, 24)
        Me.SB.TabIndex = 5
        '
        'SBP_Conexion
        '
        Me.SBP_Conexion.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.SBP_Conexion.Icon = CType(resources.GetObject("SBP_Conexion.Icon"), System.Drawing.Icon)
        Me.SBP_Conexion.MinWidth = 20
        Me.SBP_Conexion.Name = "SBP_Conexion"
        Me.SBP_Conexion.Text = "SBP_Conexion"
        Me.SBP_Conexion.ToolTipText = "Empresa"
        Me.SBP_Conexion.Width = 112
        '
        'SBP_Delegacion
        '
        Me.SBP_Delegacion.Name = "SBP_Delegacion"
        Me.SBP_Delegacion.ToolTipText = "Delegación"
        Me.SBP_Delegacion.Width = 40
        '
        'SBP_Usuario
        '
        Me.SBP_Usuario.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.SBP_Usuario.Icon = CType(resources.GetObject("SBP_Usuario.Icon"), System.Drawing.Icon)
        Me.SBP_Usuario.MinWidth = 20
        Me.SBP_Usuario.Name = "SBP_Usuario"
        Me.SBP_Usuario.Text = "SBP_Usuario"
        Me.SBP_Usuario.ToolTipText = "Usuario"
        Me.SBP_Usuario.Width = 103
        '
        'SBP_Ficha
        '
        Me.SBP_Ficha.MinWidth = 0
        Me.SBP_Ficha.Name = "SBP_Ficha"
        Me.SBP_Ficha.Text = "Ficha"
        Me.SBP_Ficha.ToolTipText = "Ficha de usuario"
        Me.SBP_Ficha.Width = 35
        '
        'SBP_Perfil
        '
        Me.SBP_Perfil.Icon = CType(resources.GetObject("SBP_Perfil.Icon"), System.Drawing.Icon)
        Me.SBP_Perfil.Name = "SBP_Perfil"
        Me.SBP_Perfil.Text = "SBP_Perfil"
        Me.SBP_Perfil.ToolTipText = "Perfil"
        '
        'SBP_Puesto
        '
        Me.SBP_Puesto.Icon = CType(resources.GetObject("SBP_Puesto.Icon"), System.Drawing.Icon)
        Me.SBP_Puesto.Name = "SBP_Puesto"
        Me.SBP_Puesto.Text = "SBP_Puesto"
        Me.SBP_Puesto.ToolTipText = "Puesto"
        '
        'SBP_Fecha
        '
        Me.SBP_Fecha.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.SBP_Fecha.Icon = CType(resources.GetObject("SBP_Fecha.Icon"), System.Drawing.Icon)
        Me.SBP_Fecha.MinWidth = 20
        Me.SBP_Fecha.Name = "SBP_Fecha"
        Me.SBP_Fecha.Text = "SBP_Fecha"
        Me.SBP_Fecha.ToolTipText = "Fecha"
        Me.SBP_Fecha.Width = 96
        '
        'SGM_Msg
        '
        Me.SGM_Msg.Icon = CType(resources.GetObject("SGM_Msg.Icon"), System.Drawing.Icon)
        Me.SGM_Msg.Name = "SGM_Msg"
        Me.SGM_Msg.Text = "Mensajes"
        Me.SGM_Msg.Width = 80
        '
        'SBP_Info
        '
        Me.SBP_Info.MinWidth = 20
        Me.SBP_Info.Name = "SBP_Info"
        Me.SBP_Info.Text = "SBP_Info"
        Me.SBP_Info.Width = 250
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConexiónToolStripMenuItem, Me.MantenimientoMenuItem, Me.MatanzaMenuItem, Me.ComprasMenuItem, Me.AlmacenMenuItem, Me.TransformacionToolStripMenuItem, Me.VentasToolStripMenuItem, Me.InformesMenuItem, Me.DepositoMenuItem, Me.TSM_Nexus, Me.OpcionesToolStripMenuItem, Me.ProgramasMenuItem, Me.VentanaMenu, Me.AyudaPrincipalMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.MdiWindowListItem = Me.VentanaMenu
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1085, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ConexiónToolStripMenuItem
        '
        Me.ConexiónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiarUsuarioMenuItem, Me.SeleccionarEmpresaMenuItem, Me.ToolStripSeparator1, Me.EmpresaMenuItem, Me.BackUpDatabaseMenuItem, Me.ToolStripSeparator2, Me.SeleccionarBaseDeDatosToolStripMenuItem, Me.ConexionPropiedadesMenuItem, Me.ToolStripSeparator70, Me.InformesGeneralesMenuItem, Me.GenerarExcelMenuItem, Me.GenerarHtmlMenuItem, Me.ImpresoraToolStripMenuItem, Me.RistraEtiMenuItem, Me.ToolStripSeparator3, Me.ConexionRemotaConStrMenuItem, Me.ToolStripSeparator66, Me.SalirToolStripMenuItem})
        Me.ConexiónToolStripMenuItem.Name = "ConexiónToolStripMenuItem"
        Me.ConexiónToolStripMenuItem.Size = New System.Drawing.Size(70, 20)
        Me.ConexiónToolStripMenuItem.Text = "Conexión"
        '
        'CambiarUsuarioMenuItem
        '
        Me.CambiarUsuarioMenuItem.Image = Global.My.Resources.Imagenes.Usuarios
        Me.CambiarUsuarioMenuItem.Name = "CambiarUsuarioMenuItem"
        Me.CambiarUsuarioMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.CambiarUsuarioMenuItem.Text = "Cambiar usuario"
        '
        'SeleccionarEmpresaMenuItem
        '
        Me.SeleccionarEmpresaMenuItem.Image = Global.My.Resources.Imagenes.dbs
        Me.SeleccionarEmpresaMenuItem.Name = "SeleccionarEmpresaMenuItem"
        Me.SeleccionarEmpresaMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SeleccionarEmpresaMenuItem.Text = "Seleccionar empresa"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(220, 6)
        '
        'EmpresaMenuItem
        '
        Me.EmpresaMenuItem.Image = Global.My.Resources.Imagenes.PropertiesHS
        Me.EmpresaMenuItem.Name = "EmpresaMenuItem"
        Me.EmpresaMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.EmpresaMenuItem.Text = "Propiedades de la empresa"
        '
        'BackUpDatabaseMenuItem
        '
        Me.BackUpDatabaseMenuItem.Name = "BackUpDatabaseMenuItem"
        Me.BackUpDatabaseMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.BackUpDatabaseMenuItem.Text = "Backup de la base de datos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(220, 6)
        '
        'SeleccionarBaseDeDatosToolStripMenuItem
        '
        Me.SeleccionarBaseDeDatosToolStripMenuItem.Name = "SeleccionarBaseDeDatosToolStripMenuItem"
        Me.SeleccionarBaseDeDatosToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.SeleccionarBaseDeDatosToolStripMenuItem.Text = "Seleccionar conexión"
        '
        'ConexionPropiedadesMenuItem
        '
        Me.ConexionPropiedadesMenuItem.Name = "ConexionPropiedadesMenuItem"
        Me.ConexionPropiedadesMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ConexionPropiedadesMenuItem.Text = "Propiedades de la conexión"
        '
        'ToolStripSeparator70
        '
        Me.ToolStripSeparator70.Name = "ToolStripSeparator70"
        Me.ToolStripSeparator70.Size = New System.Drawing.Size(220, 6)
        '
        'InformesGeneralesMenuItem
        '
        Me.InformesGeneralesMenuItem.Name = "InformesGeneralesMenuItem"
        Me.InformesGeneralesMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.InformesGeneralesMenuItem.Text = "Listados generales"
        '
        'GenerarExcelMenuItem
        '
        Me.GenerarExcelMenuItem.Name = "GenerarExcelMenuItem"
        Me.GenerarExcelMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.GenerarExcelMenuItem.Text = "Generar EXCEL"
        Me.GenerarExcelMenuItem.Visible = False
        '
        'GenerarHtmlMenuItem
        '
        Me.GenerarHtmlMenuItem.Name = "GenerarHtmlMenuItem"
        Me.GenerarHtmlMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.GenerarHtmlMenuItem.Text = "Generar HTML"
        Me.GenerarHtmlMenuItem.Visible = False
        '
        'ImpresoraToolStripMenuItem
        '
        Me.ImpresoraToolStripMenuItem.Name = "ImpresoraToolStripMenuItem"
        Me.ImpresoraToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ImpresoraToolStripMenuItem.Text = "Impresora"
        '
        'RistraEtiMenuItem
        '
        Me.RistraEtiMenuItem.Name = "RistraEtiMenuItem"
        Me.RistraEtiMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.RistraEtiMenuItem.Text = "Ristra de etiquetas genéricas"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(220, 6)
        '
        'ConexionRemotaConStrMenuItem
        '
        Me.ConexionRemotaConStrMenuItem.Name = "ConexionRemotaConStrMenuItem"
        Me.ConexionRemotaConStrMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ConexionRemotaConStrMenuItem.Text = "Asistencia remota con el proveedor"
        '
        'ToolStripSeparator66
        '
        Me.ToolStripSeparator66.Name = "ToolStripSeparator66"
        Me.ToolStripSeparator66.Size = New System.Drawing.Size(220, 6)
        '
        'SalirToolStripMenuItem
        '
        Me.SalirToolStripMenuItem.Image = Global.My.Resources.Imagenes.Cerrar16
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub

End Class
End Namespace
