Namespace StrTrazabilidad
Partial Class FrmOperaciones
    Inherits DevExpress.XtraEditors.XtraForm

    ' NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    ' Se puede modificar usando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOperaciones))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BTab = New DevExpress.XtraEditors.SimpleButton()
        Me.LNombreProceso = New DevExpress.XtraEditors.LabelControl()
        Me.BTabSiguiente = New DevExpress.XtraEditors.SimpleButton()
        Me.BTabAnterior = New DevExpress.XtraEditors.SimpleButton()
        Me.LProceso = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoTr = New DevExpress.XtraEditors.LabelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LGrupoOperarios = New DevExpress.XtraEditors.LabelControl()
        Me.BGrupoOperarios = New DevExpress.XtraEditors.SimpleButton()
        Me.LFecha = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LPuesto = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LPerfil = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LUsuario = New DevExpress.XtraEditors.LabelControl()
        Me.LLUsuario = New DevExpress.XtraEditors.LabelControl()
        Me.LDelegacion = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LEmpresa = New DevExpress.XtraEditors.LabelControl()
        Me.LLEmpresa = New DevExpress.XtraEditors.LabelControl()
        Me.TimerHora = New System.Windows.Forms.Timer(Me.components)
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageInicio = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageSacrificio = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabCSacrificio = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageSacVacuno = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelSacVacunoDespojos = New DevExpress.XtraEditors.PanelControl()
        Me.LDespojosPT = New DevExpress.XtraEditors.LabelControl()
        Me.LDespojosPZ = New DevExpress.XtraEditors.LabelControl()
        Me.LDespojosEtiquetasIdentificacion = New DevExpress.XtraEditors.LabelControl()
        Me.BDespojosPZ = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.BDespojosPT = New DevExpress.XtraEditors.SimpleButton()
        Me.BDespojosEtiquetasIdentificacion = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelSacVacuno = New DevExpress.XtraEditors.PanelControl()
        Me.LMatVClasificacion = New DevExpress.XtraEditors.LabelControl()
        Me.LMatVEti = New DevExpress.XtraEditors.LabelControl()
        Me.LMatVCrotales = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.BMatVClasificacion = New DevExpress.XtraEditors.SimpleButton()
        Me.BMatVEti = New DevExpress.XtraEditors.SimpleButton()
        Me.BMatVCrotales = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelPlanificacionMatV = New DevExpress.XtraEditors.PanelControl()
        Me.BSacInfoGanaderos = New DevExpress.XtraEditors.SimpleButton()
        Me.BMatVPartidas = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageSacPorcino = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageRecepcion = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelRecepcion = New DevExpress.XtraEditors.PanelControl()
        Me.BRecExpedicionDeOtraDelegacion = New DevExpress.XtraEditors.SimpleButton()
        Me.BRecReclasificar = New DevExpress.XtraEditors.SimpleButton()
        Me.BExpDevolucionProveedor = New DevExpress.XtraEditors.SimpleButton()
        Me.BRecepcionDeposito = New DevExpress.XtraEditors.SimpleButton()
        Me.BDesglosarRecepcion = New DevExpress.XtraEditors.SimpleButton()
        Me.BRecepcion = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelPlanificacionCompras = New DevExpress.XtraEditors.PanelControl()
        Me.BPedCLista = New DevExpress.XtraEditors.SimpleButton()
        Me.BRolCompras = New DevExpress.XtraEditors.SimpleButton()
        Me.BAlbCLista = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageDespiece = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelDespiecePT = New DevExpress.XtraEditors.PanelControl()
        Me.LDespieceAgruparEnCajas = New DevExpress.XtraEditors.LabelControl()
        Me.BPT_PaletMultilote = New DevExpress.XtraEditors.SimpleButton()
        Me.BPT_PaletMonolote = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.BDespieceAgruparEnCajas = New DevExpress.XtraEditors.SimpleButton()
        Me.BDespiecePT = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelDespiecePZ = New DevExpress.XtraEditors.PanelControl()
        Me.LDespieceAsignarPeso = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.BDesClasificador = New DevExpress.XtraEditors.SimpleButton()
        Me.BFoss = New DevExpress.XtraEditors.SimpleButton()
        Me.BDespieceAsignarPeso = New DevExpress.XtraEditors.SimpleButton()
        Me.BDespieceGenerarProductoDesdeEan13 = New DevExpress.XtraEditors.SimpleButton()
        Me.BDespiecePZ = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelDespieceMP = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.BDespieceMP = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.BMP_Parcial = New DevExpress.XtraEditors.SimpleButton()
        Me.BMP_Completo = New DevExpress.XtraEditors.SimpleButton()
        Me.BMP_Palets = New DevExpress.XtraEditors.SimpleButton()
        Me.BDesMpAsignarOperario = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelDespiecePocesosPrevios = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.BCuarteo = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelPlanificacionDespiece = New DevExpress.XtraEditors.PanelControl()
        Me.BDespiecePlanificacion = New DevExpress.XtraEditors.SimpleButton()
        Me.BRolPT = New DevExpress.XtraEditors.SimpleButton()
        Me.BEscandallo = New DevExpress.XtraEditors.SimpleButton()
        Me.BRolMP = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageCYE = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelTransformacion = New DevExpress.XtraEditors.PanelControl()
        Me.BCYE_PaletizadoAutomatico = New DevExpress.XtraEditors.SimpleButton()
        Me.BCYE_PT = New DevExpress.XtraEditors.SimpleButton()
        Me.BCYE_Enfardado = New DevExpress.XtraEditors.SimpleButton()
        Me.LTipoPT = New DevExpress.XtraEditors.LabelControl()
        Me.BValidacionEncolado = New DevExpress.XtraEditors.SimpleButton()
        Me.LTipoMP = New DevExpress.XtraEditors.LabelControl()
        Me.LTransformacion = New DevExpress.XtraEditors.LabelControl()
        Me.BCYE_Encajado = New DevExpress.XtraEditors.SimpleButton()
        Me.BCYE_PZ = New DevExpress.XtraEditors.SimpleButton()
        Me.BCYE_MP = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelPlanificacionCYE = New DevExpress.XtraEditors.PanelControl()
        Me.BCYE_PantallaGeneral = New DevExpress.XtraEditors.SimpleButton()
        Me.BCyeSeguimiento = New DevExpress.XtraEditors.SimpleButton()
        Me.BCYE_PlanPT = New DevExpress.XtraEditors.SimpleButton()
        Me.BCYE_PlanMP = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageAlmacen = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelSGA = New DevExpress.XtraEditors.PanelControl()
        Me.BSgaPuntosDecision = New DevExpress.XtraEditors.SimpleButton()
        Me.LSGA = New DevExpress.XtraEditors.LabelControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BReetiquetadoCajasE2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BSGA_DeclararEntrada = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelAlmacen = New DevExpress.XtraEditors.PanelControl()
        Me.BAumentarPesada = New DevExpress.XtraEditors.SimpleButton()
        Me.BDuplicarEtiquetas = New DevExpress.XtraEditors.SimpleButton()
        Me.BAlmacenAgruparPalets = New DevExpress.XtraEditors.SimpleButton()
        Me.BDividir = New DevExpress.XtraEditors.SimpleButton()
        Me.BInventario = New DevExpress.XtraEditors.SimpleButton()
        Me.BAlmacenAgruparCajas = New DevExpress.XtraEditors.SimpleButton()
        Me.BConsultaStock = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.BAlmacenMov = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageExpediciones = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelVentas = New DevExpress.XtraEditors.PanelControl()
        Me.BRolVentas = New DevExpress.XtraEditors.SimpleButton()
        Me.BAlbVLista = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelExpediciones = New DevExpress.XtraEditors.PanelControl()
        Me.BExpComprobarCodigos = New DevExpress.XtraEditors.SimpleButton()
        Me.LExpedicionPesaje = New DevExpress.XtraEditors.LabelControl()
        Me.BExpedicionPesaje = New DevExpress.XtraEditors.SimpleButton()
        Me.LPantallaGeneralExpediciones = New DevExpress.XtraEditors.LabelControl()
        Me.LRecepcionarDevolucionCliente = New DevExpress.XtraEditors.LabelControl()
        Me.LExpMedianteEtiPedido = New DevExpress.XtraEditors.LabelControl()
        Me.LExpedicionCanales = New DevExpress.XtraEditors.LabelControl()
        Me.LExpedicionPorId = New DevExpress.XtraEditors.LabelControl()
        Me.BExpMedianteEtiPedido = New DevExpress.XtraEditors.SimpleButton()
        Me.BExpedicionCanales = New DevExpress.XtraEditors.SimpleButton()
        Me.BExpedicionPorId = New DevExpress.XtraEditors.SimpleButton()
        Me.LExpedicionesLector = New DevExpress.XtraEditors.LabelControl()
        Me.BExpedicionesLector = New DevExpress.XtraEditors.SimpleButton()
        Me.BPantallaGeneralExpediciones = New DevExpress.XtraEditors.SimpleButton()
        Me.BRecepcionarDevolucionCliente = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageOpciones = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelOpcionesVisualizacion = New DevExpress.XtraEditors.PanelControl()
        Me.PanelChecksTransformacion = New DevExpress.XtraEditors.PanelControl()
        Me.ChDesClasificador = New DevExpress.XtraEditors.CheckEdit()
        Me.ChFoss = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDesPT_PaletMultilote = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDesPT_PaletMonolote = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDesTrazaPorAnimal = New DevExpress.XtraEditors.CheckEdit()
        Me.CoDesPtDefecto = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LDesPtDefecto = New DevExpress.XtraEditors.LabelControl()
        Me.CoDesPzDefecto = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LDesPzDefecto = New DevExpress.XtraEditors.LabelControl()
        Me.ChDesMpAsignarOperario = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDesMP_Palets = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDesMP_Completo = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDesMP_Parcial = New DevExpress.XtraEditors.CheckEdit()
        Me.CoDesMpDefecto = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LDesMpDefecto = New DevExpress.XtraEditors.LabelControl()
        Me.TDesNombre = New DevExpress.XtraEditors.TextEdit()
        Me.LDesNombre = New DevExpress.XtraEditors.LabelControl()
        Me.ChDesPT = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.ChDesPZ = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDesMP = New DevExpress.XtraEditors.CheckEdit()
        Me.ChDesProcesosPrevios = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelChecksSacrificio = New DevExpress.XtraEditors.PanelControl()
        Me.ChSacVacunoDespojos = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.ChSacVacunoClasificacion = New DevExpress.XtraEditors.CheckEdit()
        Me.ChSacVacunoCrotales = New DevExpress.XtraEditors.CheckEdit()
        Me.ChSacPorcino = New DevExpress.XtraEditors.CheckEdit()
        Me.ChSacVacuno = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerExpediciones = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerAlmacen = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerCYE = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerTransformacion = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerSacrificio = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerRecepcion = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerPlanificacion = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.BEncoladoVentaExterna = New DevExpress.XtraEditors.SimpleButton()
        Me.BVariosRistraEtiGenerica = New DevExpress.XtraEditors.SimpleButton()
        Me.BProbarBascula = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageSacrificio.SuspendLayout()
        CType(Me.XtraTabCSacrificio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabCSacrificio.SuspendLayout()
        Me.XtraTabPageSacVacuno.SuspendLayout()
        CType(Me.PanelSacVacunoDespojos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSacVacunoDespojos.SuspendLayout()
        CType(Me.PanelSacVacuno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSacVacuno.SuspendLayout()
        CType(Me.PanelPlanificacionMatV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPlanificacionMatV.SuspendLayout()
        Me.XtraTabPageRecepcion.SuspendLayout()
        CType(Me.PanelRecepcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelRecepcion.SuspendLayout()
        CType(Me.PanelPlanificacionCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPlanificacionCompras.SuspendLayout()
        Me.XtraTabPageDespiece.SuspendLayout()
        CType(Me.PanelDespiecePT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDespiecePT.SuspendLayout()
        CType(Me.PanelDespiecePZ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDespiecePZ.SuspendLayout()
        CType(Me.PanelDespieceMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDespieceMP.SuspendLayout()
        CType(Me.PanelDespiecePocesosPrevios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDespiecePocesosPrevios.SuspendLayout()
        CType(Me.PanelPlanificacionDespiece, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPlanificacionDespiece.SuspendLayout()
        Me.XtraTabPageCYE.SuspendLayout()
        CType(Me.PanelTransformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTransformacion.SuspendLayout()
        CType(Me.PanelPlanificacionCYE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPlanificacionCYE.SuspendLayout()
        Me.XtraTabPageAlmacen.SuspendLayout()
        CType(Me.PanelSGA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSGA.SuspendLayout()
        CType(Me.PanelAlmacen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelAlmacen.SuspendLayout()
        Me.XtraTabPageExpediciones.SuspendLayout()
        CType(Me.PanelVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVentas.SuspendLayout()
        CType(Me.PanelExpediciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelExpediciones.SuspendLayout()
        Me.XtraTabPageOpciones.SuspendLayout()
        CType(Me.PanelOpcionesVisualizacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOpcionesVisualizacion.SuspendLayout()
        CType(Me.PanelChecksTransformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelChecksTransformacion.SuspendLayout()
        CType(Me.ChDesClasificador.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChFoss.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesPT_PaletMultilote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesPT_PaletMonolote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesTrazaPorAnimal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoDesPtDefecto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoDesPzDefecto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesMpAsignarOperario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesMP_Palets.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesMP_Completo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesMP_Parcial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoDesMpDefecto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDesNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesPZ.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChDesProcesosPrevios.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelChecksSacrificio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelChecksSacrificio.SuspendLayout()
        CType(Me.ChSacVacunoDespojos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSacVacunoClasificacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSacVacunoCrotales.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSacPorcino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChSacVacuno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerExpediciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerAlmacen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerCYE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerTransformacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerSacrificio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerRecepcion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerPlanificacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTop.Controls.Add(Me.BTab)
        Me.PanelTop.Controls.Add(Me.LNombreProceso)
        Me.PanelTop.Controls.Add(Me.BTabSiguiente)
        Me.PanelTop.Controls.Add(Me.BTabAnterior)
        Me.PanelTop.Controls.Add(Me.LProceso)
        Me.PanelTop.Controls.Add(Me.LTipoTr)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1200, 62)
        Me.PanelTop.TabIndex = 1
        '
        'BTab
        '
        Me.BTab.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BTab.Appearance.Options.UseFont = True
        Me.BTab.Enabled = False
        Me.BTab.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTab.ImageOptions.SvgImage = Global.My.Resources.Resources.pivottablegroupselection
        Me.BTab.Location = New System.Drawing.Point(178, 5)
        Me.BTab.Name = "BTab"
        Me.BTab.PaintStyle = DevExpress.XtraEditors.Controls.PaintStyles.Light
        Me.BTab.Size = New System.Drawing.Size(115, 50)
        Me.BTab.TabIndex = 2
        Me.BTab.TabStop = False
        Me.BTab.Text = "(F3) Tab"
        '
        'LNombreProceso
        '
        Me.LNombreProceso.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LNombreProceso.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LNombreProceso.Appearance.Options.UseFont = True
        Me.LNombreProceso.Appearance.Options.UseForeColor = True
        Me.LNombreProceso.Location = New System.Drawing.Point(545, 18)
        Me.LNombreProceso.Name = "LNombreProceso"
        Me.LNombreProceso.Size = New System.Drawing.Size(146, 25)
        Me.LNombreProceso.TabIndex = 5
        Me.LNombreProceso.Text = "NombreProceso"
        '
        'BTabSiguiente
        '
        Me.BTabSiguiente.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BTabSiguiente.Appearance.Options.UseFont = True
        Me.BTabSiguiente.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleRight
        Me.BTabSiguiente.Location = New System.Drawing.Point(95, 5)
        Me.BTabSiguiente.Name = "BTabSiguiente"
        Me.BTabSiguiente.Size = New System.Drawing.Size(76, 50)
        Me.BTabSiguiente.TabIndex = 1
        Me.BTabSiguiente.TabStop = False
        Me.BTabSiguiente.Text = "F2"
        '
        'BTabAnterior
        '
        Me.BTabAnterior.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BTabAnterior.Appearance.Options.UseFont = True
        Me.BTabAnterior.Location = New System.Drawing.Point(13, 5)
        Me.BTabAnterior.Name = "BTabAnterior"
        Me.BTabAnterior.Size = New System.Drawing.Size(76, 50)
        Me.BTabAnterior.TabIndex = 0
        Me.BTabAnterior.TabStop = False
        Me.BTabAnterior.Text = "F1"
        '
        'LProceso
        '
        Me.LProceso.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LProceso.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LProceso.Appearance.Options.UseFont = True
        Me.LProceso.Appearance.Options.UseForeColor = True
        Me.LProceso.Location = New System.Drawing.Point(449, 18)
        Me.LProceso.Name = "LProceso"
        Me.LProceso.Size = New System.Drawing.Size(72, 25)
        Me.LProceso.TabIndex = 4
        Me.LProceso.Text = "Proceso"
        '
        'LTipoTr
        '
        Me.LTipoTr.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LTipoTr.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LTipoTr.Appearance.Options.UseFont = True
        Me.LTipoTr.Appearance.Options.UseForeColor = True
        Me.LTipoTr.Location = New System.Drawing.Point(336, 18)
        Me.LTipoTr.Name = "LTipoTr"
        Me.LTipoTr.Size = New System.Drawing.Size(60, 25)
        Me.LTipoTr.TabIndex = 3
        Me.LTipoTr.Text = "TipoTr"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.Location = New System.Drawing.Point(1043, 5)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(152, 50)
        Me.BCerrar.TabIndex = 6
        Me.BCerrar.TabStop = False
        Me.BCerrar.Text = "(F12) Cerrar"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LGrupoOperarios)
        Me.PanelControl1.Controls.Add(Me.BGrupoOperarios)
        Me.PanelControl1.Controls.Add(Me.LFecha)
        Me.PanelControl1.Controls.Add(Me.LabelControl11)
        Me.PanelControl1.Controls.Add(Me.LPuesto)
        Me.PanelControl1.Controls.Add(Me.LabelControl10)
        Me.PanelControl1.Controls.Add(Me.LPerfil)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.LUsuario)
        Me.PanelControl1.Controls.Add(Me.LLUsuario)
        Me.PanelControl1.Controls.Add(Me.LDelegacion)
        Me.PanelControl1.Controls.Add(Me.LabelControl9)
        Me.PanelControl1.Controls.Add(Me.LEmpresa)
        Me.PanelControl1.Controls.Add(Me.LLEmpresa)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 786)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1200, 42)
        Me.PanelControl1.TabIndex = 6
        '
        'LGrupoOperarios
        '
        Me.LGrupoOperarios.Location = New System.Drawing.Point(1105, 13)
        Me.LGrupoOperarios.Name = "LGrupoOperarios"
        Me.LGrupoOperarios.Size = New System.Drawing.Size(12, 13)
        Me.LGrupoOperarios.TabIndex = 33
        Me.LGrupoOperarios.Text = "..."
        '
        'BGrupoOperarios
        '
        Me.BGrupoOperarios.ImageOptions.Image = Global.My.Resources.Resources.UserGroup_32x32
        Me.BGrupoOperarios.Location = New System.Drawing.Point(969, 3)
        Me.BGrupoOperarios.Name = "BGrupoOperarios"
        Me.BGrupoOperarios.Size = New System.Drawing.Size(125, 35)
        Me.BGrupoOperarios.TabIndex = 32
        Me.BGrupoOperarios.TabStop = False
        Me.BGrupoOperarios.Text = "Grupo operarios"
        '
        'LFecha
        '
        Me.LFecha.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LFecha.Appearance.Options.UseFont = True
        Me.LFecha.Location = New System.Drawing.Point(680, 12)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(12, 16)
        Me.LFecha.TabIndex = 11
        Me.LFecha.Text = "..."
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(631, 12)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(39, 16)
        Me.LabelControl11.TabIndex = 10
        Me.LabelControl11.Text = "Fecha:"
        '
        'LPuesto
        '
        Me.LPuesto.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LPuesto.Appearance.Options.UseFont = True
        Me.LPuesto.Location = New System.Drawing.Point(876, 12)
        Me.LPuesto.Name = "LPuesto"
        Me.LPuesto.Size = New System.Drawing.Size(12, 16)
        Me.LPuesto.TabIndex = 9
        Me.LPuesto.Text = "..."
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(827, 12)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(43, 16)
        Me.LabelControl10.TabIndex = 8
        Me.LabelControl10.Text = "Puesto:"
        '
        'LPerfil
        '
        Me.LPerfil.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LPerfil.Appearance.Options.UseFont = True
        Me.LPerfil.Location = New System.Drawing.Point(531, 12)
        Me.LPerfil.Name = "LPerfil"
        Me.LPerfil.Size = New System.Drawing.Size(12, 16)
        Me.LPerfil.TabIndex = 7
        Me.LPerfil.Text = "..."
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(491, 12)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(34, 16)
        Me.LabelControl8.TabIndex = 6
        Me.LabelControl8.Text = "Perfil:"
        '
        'LUsuario
        '
        Me.LUsuario.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LUsuario.Appearance.Options.UseFont = True
        Me.LUsuario.Location = New System.Drawing.Point(310, 12)
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.Size = New System.Drawing.Size(12, 16)
        Me.LUsuario.TabIndex = 5
        Me.LUsuario.Text = "..."
        '
        'LLUsuario
        '
        Me.LLUsuario.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLUsuario.Appearance.Options.UseFont = True
        Me.LLUsuario.Location = New System.Drawing.Point(255, 12)
        Me.LLUsuario.Name = "LLUsuario"
        Me.LLUsuario.Size = New System.Drawing.Size(48, 16)
        Me.LLUsuario.TabIndex = 4
        Me.LLUsuario.Text = "Usuario:"
        '
        'LDelegacion
        '
        Me.LDelegacion.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDelegacion.Appearance.Options.UseFont = True
        Me.LDelegacion.Location = New System.Drawing.Point(215, 12)
        Me.LDelegacion.Name = "LDelegacion"
        Me.LDelegacion.Size = New System.Drawing.Size(12, 16)
        Me.LDelegacion.TabIndex = 3
        Me.LDelegacion.Text = "..."
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(136, 12)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(67, 16)
        Me.LabelControl9.TabIndex = 2
        Me.LabelControl9.Text = "Delegación:"
        '
        'LEmpresa
        '
        Me.LEmpresa.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEmpresa.Appearance.Options.UseFont = True
        Me.LEmpresa.Location = New System.Drawing.Point(76, 12)
        Me.LEmpresa.Name = "LEmpresa"
        Me.LEmpresa.Size = New System.Drawing.Size(12, 16)
        Me.LEmpresa.TabIndex = 1
        Me.LEmpresa.Text = "..."
        '
        'LLEmpresa
        '
        Me.LLEmpresa.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLEmpresa.Appearance.Options.UseFont = True
        Me.LLEmpresa.Location = New System.Drawing.Point(13, 12)
        Me.LLEmpresa.Name = "LLEmpresa"
        Me.LLEmpresa.Size = New System.Drawing.Size(55, 16)
        Me.LLEmpresa.TabIndex = 0
        Me.LLEmpresa.Text = "Empresa:"
        '
        'XtraTabC
        '
        Me.XtraTabC.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.XtraTabC.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(0, 62)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageInicio
        Me.XtraTabC.Size = New System.Drawing.Size(1200, 724)
        Me.XtraTabC.TabIndex = 0
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageInicio, Me.XtraTabPageSacrificio, Me.XtraTabPageRecepcion, Me.XtraTabPageDespiece, Me.XtraTabPageCYE, Me.XtraTabPageAlmacen, Me.XtraTabPageExpediciones, Me.XtraTabPageOpciones})
        '
        'XtraTabPageInicio
        '
        Me.XtraTabPageInicio.Name = "XtraTabPageInicio"
        Me.XtraTabPageInicio.PageVisible = False
        Me.XtraTabPageInicio.Size = New System.Drawing.Size(1198, 687)
        Me.XtraTabPageInicio.Text = "Inicio"
        '
        'XtraTabPageSacrificio
        '
        Me.XtraTabPageSacrificio.Controls.Add(Me.XtraTabCSacrificio)
        Me.XtraTabPageSacrificio.Name = "XtraTabPageSacrificio"
        Me.XtraTabPageSacrificio.PageVisible = False
        Me.XtraTabPageSacrificio.Size = New System.Drawing.Size(1198, 687)
        Me.XtraTabPageSacrificio.Text = "Sacrificio"
        '
        'XtraTabCSacrificio
        '
        Me.XtraTabCSacrificio.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.XtraTabCSacrificio.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabCSacrificio.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabCSacrificio.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Left
        Me.XtraTabCSacrificio.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabCSacrificio.Name = "XtraTabCSacrificio"
        Me.XtraTabCSacrificio.SelectedTabPage = Me.XtraTabPageSacVacuno
        Me.XtraTabCSacrificio.Size = New System.Drawing.Size(1198, 687)
        Me.XtraTabCSacrificio.TabIndex = 9
        Me.XtraTabCSacrificio.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageSacVacuno, Me.XtraTabPageSacPorcino})
        '
        'XtraTabPageSacVacuno
        '
        Me.XtraTabPageSacVacuno.Controls.Add(Me.PanelSacVacunoDespojos)
        Me.XtraTabPageSacVacuno.Controls.Add(Me.PanelSacVacuno)
        Me.XtraTabPageSacVacuno.Controls.Add(Me.PanelPlanificacionMatV)
        Me.XtraTabPageSacVacuno.Name = "XtraTabPageSacVacuno"
        Me.XtraTabPageSacVacuno.Size = New System.Drawing.Size(1160, 685)
        Me.XtraTabPageSacVacuno.Text = "Vacuno"
        '
        'PanelSacVacunoDespojos
        '
        Me.PanelSacVacunoDespojos.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelSacVacunoDespojos.Appearance.Options.UseBackColor = True
        Me.PanelSacVacunoDespojos.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelSacVacunoDespojos.Controls.Add(Me.LDespojosPT)
        Me.PanelSacVacunoDespojos.Controls.Add(Me.LDespojosPZ)
        Me.PanelSacVacunoDespojos.Controls.Add(Me.LDespojosEtiquetasIdentificacion)
        Me.PanelSacVacunoDespojos.Controls.Add(Me.BDespojosPZ)
        Me.PanelSacVacunoDespojos.Controls.Add(Me.LabelControl20)
        Me.PanelSacVacunoDespojos.Controls.Add(Me.BDespojosPT)
        Me.PanelSacVacunoDespojos.Controls.Add(Me.BDespojosEtiquetasIdentificacion)
        Me.PanelSacVacunoDespojos.Controls.Add(Me.LabelControl21)
        Me.PanelSacVacunoDespojos.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSacVacunoDespojos.Location = New System.Drawing.Point(0, 313)
        Me.PanelSacVacunoDespojos.Name = "PanelSacVacunoDespojos"
        Me.PanelSacVacunoDespojos.Size = New System.Drawing.Size(1160, 242)
        Me.PanelSacVacunoDespojos.TabIndex = 1
        '
        'LDespojosPT
        '
        Me.LDespojosPT.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LDespojosPT.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.LDespojosPT.Appearance.Options.UseFont = True
        Me.LDespojosPT.Appearance.Options.UseForeColor = True
        Me.LDespojosPT.Location = New System.Drawing.Point(602, 166)
        Me.LDespojosPT.Name = "LDespojosPT"
        Me.LDespojosPT.Size = New System.Drawing.Size(344, 75)
        Me.LDespojosPT.TabIndex = 7
        Me.LDespojosPT.Text = "Etiquetas definitivas con ID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Válidas para expedición, congelación " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "o como " &
    "mat.prima de otro producto"
        Me.LDespojosPT.Visible = False
        '
        'LDespojosPZ
        '
        Me.LDespojosPZ.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LDespojosPZ.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.LDespojosPZ.Appearance.Options.UseFont = True
        Me.LDespojosPZ.Appearance.Options.UseForeColor = True
        Me.LDespojosPZ.Location = New System.Drawing.Point(602, 109)
        Me.LDespojosPZ.Name = "LDespojosPZ"
        Me.LDespojosPZ.Size = New System.Drawing.Size(276, 50)
        Me.LDespojosPZ.TabIndex = 4
        Me.LDespojosPZ.Text = "Etiquetas informativas sin ID" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "No se registra la información."
        Me.LDespojosPZ.Visible = False
        '
        'LDespojosEtiquetasIdentificacion
        '
        Me.LDespojosEtiquetasIdentificacion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LDespojosEtiquetasIdentificacion.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.LDespojosEtiquetasIdentificacion.Appearance.Options.UseFont = True
        Me.LDespojosEtiquetasIdentificacion.Appearance.Options.UseForeColor = True
        Me.LDespojosEtiquetasIdentificacion.Location = New System.Drawing.Point(602, 49)
        Me.LDespojosEtiquetasIdentificacion.Name = "LDespojosEtiquetasIdentificacion"
        Me.LDespojosEtiquetasIdentificacion.Size = New System.Drawing.Size(458, 50)
        Me.LDespojosEtiquetasIdentificacion.TabIndex = 2
        Me.LDespojosEtiquetasIdentificacion.Text = "Identificación en caliente " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "para evitar mezclar lotes durante el enfriam" &
    "iento"
        Me.LDespojosEtiquetasIdentificacion.Visible = False
        '
        'BDespojosPZ
        '
        Me.BDespojosPZ.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDespojosPZ.Appearance.Options.UseFont = True
        Me.BDespojosPZ.ImageOptions.Image = CType(resources.GetObject("BDespojosPZ.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespojosPZ.Location = New System.Drawing.Point(51, 112)
        Me.BDespojosPZ.Name = "BDespojosPZ"
        Me.BDespojosPZ.Size = New System.Drawing.Size(535, 50)
        Me.BDespojosPZ.TabIndex = 3
        Me.BDespojosPZ.Text = "Etiquetado de PIEZAS y BOLSAS"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LabelControl20.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseForeColor = True
        Me.LabelControl20.Location = New System.Drawing.Point(51, 14)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(346, 25)
        Me.LabelControl20.TabIndex = 0
        Me.LabelControl20.Text = "Tratamiento de DESPOJOS en planta"
        '
        'BDespojosPT
        '
        Me.BDespojosPT.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDespojosPT.Appearance.Options.UseFont = True
        Me.BDespojosPT.ImageOptions.Image = CType(resources.GetObject("BDespojosPT.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespojosPT.Location = New System.Drawing.Point(51, 175)
        Me.BDespojosPT.Name = "BDespojosPT"
        Me.BDespojosPT.Size = New System.Drawing.Size(535, 50)
        Me.BDespojosPT.TabIndex = 6
        Me.BDespojosPT.Text = "PESAJE y ETIQUETADO de cajas y palets"
        '
        'BDespojosEtiquetasIdentificacion
        '
        Me.BDespojosEtiquetasIdentificacion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BDespojosEtiquetasIdentificacion.Appearance.Options.UseFont = True
        Me.BDespojosEtiquetasIdentificacion.ImageOptions.Image = CType(resources.GetObject("BDespojosEtiquetasIdentificacion.ImageOptions.Image"), System.Drawing.Image)
        Me.BDespojosEtiquetasIdentificacion.Location = New System.Drawing.Point(51, 51)
        Me.BDespojosEtiquetasIdentificacion.Name = "BDespojosEtiquetasIdentificacion"
        Me.BDespojosEtiquetasIdentificacion.Size = New System.Drawing.Size(535, 50)
        Me.BDespojosEtiquetasIdentificacion.TabIndex = 1
        Me.BDespojosEtiquetasIdentificacion.Text = "ETIQUETAS provisionales (identificación plu+lote)"
        '
        'LabelControl21
        '
        Me.LabelControl21.ImageOptions.Image = CType(resources.GetObject("LabelControl21.ImageOptions.Image"), System.Drawing.Image)
        Me.LabelControl21.Location = New System.Drawing.Point(10, 194)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(32, 32)
        Me.LabelControl21.TabIndex = 5
        '
        'PanelSacVacuno
        '
        Me.PanelSacVacuno.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PanelSacVacuno.Appearance.Options.UseBackColor = True
        Me.PanelSacVacuno.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelSacVacuno.Controls.Add(Me.LMatVClasificacion)
        Me.PanelSacVacuno.Controls.Add(Me.LMatVEti)
        Me.PanelSacVacuno.Controls.Add(Me.LMatVCrotales)
        Me.PanelSacVacuno.Controls.Add(Me.LabelControl22)
        Me.PanelSacVacuno.Controls.Add(Me.BMatVClasificacion)
        Me.PanelSacVacuno.Controls.Add(Me.BMatVEti)
        Me.PanelSacVacuno.Controls.Add(Me.BMatVCrotales)
        Me.PanelSacVacuno.Controls.Add(Me.LabelControl23)
        Me.PanelSacVacuno.Controls.Add(Me.LabelControl24)
        Me.PanelSacVacuno.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSacVacuno.Location = New System.Drawing.Point(0, 81)
        Me.PanelSacVacuno.Name = "PanelSacVacuno"
        Me.PanelSacVacuno.Size = New System.Drawing.Size(1160, 232)
        Me.PanelSacVacuno.TabIndex = 0
        '
        'LMatVClasificacion
        '
        Me.LMatVClasificacion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LMatVClasificacion.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.LMatVClasificacion.Appearance.Options.UseFont = True
        Me.LMatVClasificacion.Appearance.Options.UseForeColor = True
        Me.LMatVClasificacion.Location = New System.Drawing.Point(602, 178)
        Me.LMatVClasificacion.Name = "LMatVClasificacion"
        Me.LMatVClasificacion.Size = New System.Drawing.Size(381, 25)
        Me.LMatVClasificacion.TabIndex = 8
        Me.LMatVClasificacion.Text = "Pesaje, clasificación, tasado y etiquetado"
        Me.LMatVClasificacion.Visible = False
        '
        'LMatVEti
        '
        Me.LMatVEti.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LMatVEti.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.LMatVEti.Appearance.Options.UseFont = True
        Me.LMatVEti.Appearance.Options.UseForeColor = True
        Me.LMatVEti.Location = New System.Drawing.Point(602, 109)
        Me.LMatVEti.Name = "LMatVEti"
        Me.LMatVEti.Size = New System.Drawing.Size(490, 50)
        Me.LMatVEti.TabIndex = 5
        Me.LMatVEti.Text = "Ristras para identificación de nº de canal en la línea" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Equivalente a l" &
    "os precintos"
        Me.LMatVEti.Visible = False
        '
        'LMatVCrotales
        '
        Me.LMatVCrotales.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LMatVCrotales.Appearance.ForeColor = System.Drawing.Color.DarkRed
        Me.LMatVCrotales.Appearance.Options.UseFont = True
        Me.LMatVCrotales.Appearance.Options.UseForeColor = True
        Me.LMatVCrotales.Location = New System.Drawing.Point(602, 50)
        Me.LMatVCrotales.Name = "LMatVCrotales"
        Me.LMatVCrotales.Size = New System.Drawing.Size(408, 50)
        Me.LMatVCrotales.TabIndex = 3
        Me.LMatVCrotales.Text = "Identificación del crotal en box de sacrificio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Establecimiento del o" &
    "rden de sacrificio"
        Me.LMatVCrotales.Visible = False
        '
        'LabelControl22
        '
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.LabelControl22.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Appearance.Options.UseForeColor = True
        Me.LabelControl22.Location = New System.Drawing.Point(51, 13)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(440, 25)
        Me.LabelControl22.TabIndex = 0
        Me.LabelControl22.Text = "Registro de procesos de SACRIFICIO en planta"
        '
        'BMatVClasificacion
        '
        Me.BMatVClasificacion.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BMatVClasificacion.Appearance.Options.UseFont = True
        Me.BMatVClasificacion.ImageOptions.Image = CType(resources.GetObject("BMatVClasificacion.ImageOptions.Image"), System.Drawing.Image)
        Me.BMatVClasificacion.Location = New System.Drawing.Point(51, 168)
        Me.BMatVClasificacion.Name = "BMatVClasificacion"
        Me.BMatVClasificacion.Size = New System.Drawing.Size(535, 50)
        Me.BMatVClasificacion.TabIndex = 7
        Me.BMatVClasificacion.Text = "CLASIFICACIÓN y Tasado"
        '
        'BMatVEti
        '
        Me.BMatVEti.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BMatVEti.Appearance.Options.UseFont = True
        Me.BMatVEti.ImageOptions.Image = CType(resources.GetObject("BMatVEti.ImageOptions.Image"), System.Drawing.Image)
        Me.BMatVEti.Location = New System.Drawing.Point(51, 109)
        Me.BMatVEti.Name = "BMatVEti"
        Me.BMatVEti.Size = New System.Drawing.Size(535, 50)
        Me.BMatVEti.TabIndex = 4
        Me.BMatVEti.Text = "Etiquetas de seguimiento en la línea"
        '
        'BMatVCrotales
        '
        Me.BMatVCrotales.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.BMatVCrotales.Appearance.Options.UseFont = True
        Me.BMatVCrotales.ImageOptions.Image = CType(resources.GetObject("BMatVCrotales.ImageOptions.Image"), System.Drawing.Image)
        Me.BMatVCrotales.Location = New System.Drawing.Point(51, 50)
        Me.BMatVCrotales.Name = "BMatVCrotales"
        Me.BMatVCrotales.Size = New System.Drawing.Size(535, 50)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
    End Sub

End Class
End Namespace
