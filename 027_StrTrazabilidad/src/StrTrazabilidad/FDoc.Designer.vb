Namespace StrTrazabilidad
    Partial Class FDoc
        Inherits System.Windows.Forms.Form

        'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
        'Se puede modificar usando el Diseñador de Windows Forms.  
        'No lo modifique con el editor de código.
        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponent()
            components = New System.ComponentModel.Container()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDoc))
            ToolStrip1 = New System.Windows.Forms.ToolStrip()
            TSB_BloqueoAbierto = New System.Windows.Forms.ToolStripButton()
            TSB_BloqueoCerrado = New System.Windows.Forms.ToolStripButton()
            ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
            TSB_Calcular = New System.Windows.Forms.ToolStripButton()
            ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
            TSL_Estado = New System.Windows.Forms.ToolStripLabel()
            CoEstado = New System.Windows.Forms.ToolStripComboBox()
            TSB_Opciones = New System.Windows.Forms.ToolStripSplitButton()
            ActualizarDatosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            PermitirInactivosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
            SepRiesgo = New System.Windows.Forms.ToolStripSeparator()
            TSB_Credito = New System.Windows.Forms.ToolStripButton()
            TSL_Riesgo = New System.Windows.Forms.ToolStripLabel()
            SepImportarAlb = New System.Windows.Forms.ToolStripSeparator()
            TsbImportarAlb = New System.Windows.Forms.ToolStripButton()
            ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
            ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
            TST_FormatoImpresion = New System.Windows.Forms.ToolStripTextBox()
            TSB_Imprimir = New System.Windows.Forms.ToolStripSplitButton()
            ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            VistaPreviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
            ImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
            ModificarFormatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
            TSB_Grabar = New System.Windows.Forms.ToolStripButton()
            TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
            TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
            TSB_NuevoDocCentro = New System.Windows.Forms.ToolStripButton()
            ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
            TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
            StatusStrip1 = New System.Windows.Forms.StatusStrip()
            ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
            TSL_Base = New System.Windows.Forms.ToolStripStatusLabel()
            ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
            TSL_Irpf = New System.Windows.Forms.ToolStripStatusLabel()
            ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
            TSL_Iva = New System.Windows.Forms.ToolStripStatusLabel()
            ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
            TSL_Re = New System.Windows.Forms.ToolStripStatusLabel()
            ToolStripStatusLabel9 = New System.Windows.Forms.ToolStripStatusLabel()
            TSL_Total = New System.Windows.Forms.ToolStripStatusLabel()
            TSL_Moneda = New System.Windows.Forms.ToolStripStatusLabel()
            TSL_InfoError = New System.Windows.Forms.ToolStripStatusLabel()
            GrDatosPrincipales = New System.Windows.Forms.GroupBox()
            SL_CentroCoste = New DorraLor.StrSearchLookupEdit()
            GrTotalEur = New System.Windows.Forms.GroupBox()
            LTotalEurCab = New System.Windows.Forms.Label()
            GroupBox2 = New System.Windows.Forms.GroupBox()
            PanelTerceroInterno = New System.Windows.Forms.Panel()
            TReferencia = New System.Windows.Forms.TextBox()
            LReferencia = New System.Windows.Forms.Label()
            TNumero = New System.Windows.Forms.TextBox()
            TSerie = New System.Windows.Forms.TextBox()
            TEjercicio = New System.Windows.Forms.TextBox()
            TDelegacion = New System.Windows.Forms.TextBox()
            LId = New System.Windows.Forms.Label()
            Label3 = New System.Windows.Forms.Label()
            GroupBox1 = New System.Windows.Forms.GroupBox()
            LFechaDiaSemana = New System.Windows.Forms.Label()
            BFecha = New System.Windows.Forms.Button()
            LFecha = New System.Windows.Forms.Label()
            TFecha = New System.Windows.Forms.TextBox()
            LLFecha = New System.Windows.Forms.Label()
            PanelSegundaFecha = New System.Windows.Forms.Panel()
            LSegundaFechaDiaSemana = New System.Windows.Forms.Label()
            BSegundaFecha = New System.Windows.Forms.Button()
            LSegundaFecha = New System.Windows.Forms.Label()
            TSegundaFecha = New System.Windows.Forms.TextBox()
            LLSegundaFecha = New System.Windows.Forms.Label()
            GrTercero = New System.Windows.Forms.GroupBox()
            LCodIva = New System.Windows.Forms.Label()
            LCentro = New System.Windows.Forms.Label()
            BCentro = New System.Windows.Forms.Button()
            BTercero = New System.Windows.Forms.Button()
            LNRegistrosCentro = New System.Windows.Forms.Label()
            LLCentro = New System.Windows.Forms.Label()
            LCentroNombre = New System.Windows.Forms.Label()
            LTipoTercero = New System.Windows.Forms.Label()
            TCentro = New System.Windows.Forms.TextBox()
            LNRegistrosTercero = New System.Windows.Forms.Label()
            LLTercero = New System.Windows.Forms.Label()
            LTerceroNombre = New System.Windows.Forms.Label()
            LTercero = New System.Windows.Forms.Label()
            TTercero = New System.Windows.Forms.TextBox()
            LBloqueado = New System.Windows.Forms.Label()
            TabC = New System.Windows.Forms.TabControl()
            TabCabecera = New System.Windows.Forms.TabPage()
            GroupBox5 = New System.Windows.Forms.GroupBox()
            CoTipoMarca = New System.Windows.Forms.ComboBox()
            LTipoMarca = New System.Windows.Forms.Label()
            ChMarca = New System.Windows.Forms.CheckBox()
            GrVarios = New System.Windows.Forms.GroupBox()
            CoCentroCoste3 = New System.Windows.Forms.ComboBox()
            Label56 = New System.Windows.Forms.Label()
            CoCentroCoste2 = New System.Windows.Forms.ComboBox()
            Label1 = New System.Windows.Forms.Label()
            LMoneda = New System.Windows.Forms.Label()
            Label54 = New System.Windows.Forms.Label()
            TCambioEur = New System.Windows.Forms.TextBox()
            CoTerceroInterno = New System.Windows.Forms.ComboBox()
            LTerceroInterno = New System.Windows.Forms.Label()
            CoComercialInterno = New System.Windows.Forms.ComboBox()
            Label49 = New System.Windows.Forms.Label()
            CoAgente3 = New System.Windows.Forms.ComboBox()
            Label48 = New System.Windows.Forms.Label()
            CoAgente2 = New System.Windows.Forms.ComboBox()
            Label47 = New System.Windows.Forms.Label()
            CoAgente = New System.Windows.Forms.ComboBox()
            Label23 = New System.Windows.Forms.Label()
            CoMoneda = New System.Windows.Forms.ComboBox()
            Label5 = New System.Windows.Forms.Label()
            GroupBox4 = New System.Windows.Forms.GroupBox()
            CoTipoOperacion = New System.Windows.Forms.ComboBox()
            Label6 = New System.Windows.Forms.Label()
            GrCondiciones = New System.Windows.Forms.GroupBox()
            ChNoFacturable = New System.Windows.Forms.CheckBox()
            ChListaArtTarifa = New System.Windows.Forms.CheckBox()
            ChSoloArtTarifa = New System.Windows.Forms.CheckBox()
            ChAplicarTasas = New System.Windows.Forms.CheckBox()
            GroupBox7 = New System.Windows.Forms.GroupBox()
            Label10 = New System.Windows.Forms.Label()
            TDto1 = New System.Windows.Forms.TextBox()
            Label11 = New System.Windows.Forms.Label()
            TDto2 = New System.Windows.Forms.TextBox()
            Label13 = New System.Windows.Forms.Label()
            Label12 = New System.Windows.Forms.Label()
            Label20 = New System.Windows.Forms.Label()
            Label15 = New System.Windows.Forms.Label()
            TProntoPago = New System.Windows.Forms.TextBox()
            TDto3 = New System.Windows.Forms.TextBox()
            Label21 = New System.Windows.Forms.Label()
            Label14 = New System.Windows.Forms.Label()
            Label18 = New System.Windows.Forms.Label()
            TRappel = New System.Windows.Forms.TextBox()
            Label19 = New System.Windows.Forms.Label()
            CoFormaPago = New System.Windows.Forms.ComboBox()
            Label22 = New System.Windows.Forms.Label()
            CoTarifa = New System.Windows.Forms.ComboBox()
            Label9 = New System.Windows.Forms.Label()
            TabLineas = New System.Windows.Forms.TabPage()
            BVinculosArticulo = New System.Windows.Forms.Button()
            BGenerarLineas = New System.Windows.Forms.Button()
            ContextMenuLineasOpciones = New System.Windows.Forms.ContextMenuStrip(components)
            LinActivarBusquedaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
            LinPermitirEdicionConceptoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            LinPermitirEdicionEstadoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            LinPermitirEdicionPrecioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
            LinPreguntarPrecioSiEsCeroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            VisualizarUltimoPrecioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            LUltPrecio = New System.Windows.Forms.Label()
            ContextMenuUltimosPrecios = New System.Windows.Forms.ContextMenuStrip(components)
            UltimosPreciosClienteCentroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            UltimosPreciosClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            UltimosPreciosArticuloMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            LUltimoPrecio = New System.Windows.Forms.Label()
            ChRecientes = New System.Windows.Forms.CheckBox()
            ContextMenuTipicos = New System.Windows.Forms.ContextMenuStrip(components)
            TipicosDiasCalculoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            TipicosCalculadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            TipicosVerPrecios = New System.Windows.Forms.ToolStripMenuItem()
            ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
            TipicosCargarPanelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
            SplitCLineas = New System.Windows.Forms.SplitContainer()
            StrGrLineas = New StrControles.StrGrid()
            ListaArtTipicos = New System.Windows.Forms.ListBox()
            BLinOpciones = New System.Windows.Forms.Button()
            Label2 = New System.Windows.Forms.Label()
            CoBusquedaArticulos = New System.Windows.Forms.ComboBox()
            BUltimosPrecios = New System.Windows.Forms.Button()
            TabResumen = New System.Windows.Forms.TabPage()
            GroupBox6 = New System.Windows.Forms.GroupBox()
            GrTotalesEur = New System.Windows.Forms.GroupBox()
            Label67 = New System.Windows.Forms.Label()
            Label66 = New System.Windows.Forms.Label()
            Label65 = New System.Windows.Forms.Label()
            Label64 = New System.Windows.Forms.Label()
            Label63 = New System.Windows.Forms.Label()
            Label53 = New System.Windows.Forms.Label()
            LBaseEur = New System.Windows.Forms.Label()
            Label55 = New System.Windows.Forms.Label()
            LIrpfEur = New System.Windows.Forms.Label()
            Label57 = New System.Windows.Forms.Label()
            LIvaEur = New System.Windows.Forms.Label()
            LTotalEur = New System.Windows.Forms.Label()
            Label60 = New System.Windows.Forms.Label()
            Label61 = New System.Windows.Forms.Label()
            LReEur = New System.Windows.Forms.Label()
            GrTotales = New System.Windows.Forms.GroupBox()
            Label30 = New System.Windows.Forms.Label()
            LBase = New System.Windows.Forms.Label()
            Label31 = New System.Windows.Forms.Label()
            LIrpf = New System.Windows.Forms.Label()
            Label34 = New System.Windows.Forms.Label()
            LIva = New System.Windows.Forms.Label()
            LTotal = New System.Windows.Forms.Label()
            Label36 = New System.Windows.Forms.Label()
            Label38 = New System.Windows.Forms.Label()
            LRe = New System.Windows.Forms.Label()
            GroupBox3 = New System.Windows.Forms.GroupBox()
            Label7 = New System.Windows.Forms.Label()
            Label4 = New System.Windows.Forms.Label()
            TIdSubclaveIrpf = New System.Windows.Forms.TextBox()
            TIdClaveIrpf = New System.Windows.Forms.TextBox()
            TSubclaveIrpf = New System.Windows.Forms.TextBox()
            TClaveIrpf = New System.Windows.Forms.TextBox()
            TTipoIrpf = New System.Windows.Forms.TextBox()
            Label52 = New System.Windows.Forms.Label()
            TBaseIrpf = New System.Windows.Forms.TextBox()
            Label51 = New System.Windows.Forms.Label()
            TPorcIrpf = New System.Windows.Forms.TextBox()
            Label50 = New System.Windows.Forms.Label()
            TTotalKgs = New System.Windows.Forms.TextBox()
            Label16 = New System.Windows.Forms.Label()
            TTotalUds = New System.Windows.Forms.TextBox()
            Label17 = New System.Windows.Forms.Label()
            TTotalCajas = New System.Windows.Forms.TextBox()
            Label29 = New System.Windows.Forms.Label()
            TTotalPalets = New System.Windows.Forms.TextBox()
            Label28 = New System.Windows.Forms.Label()
            TTotalBultos = New System.Windows.Forms.TextBox()
            Label27 = New System.Windows.Forms.Label()
            StrGrResumen = New StrControles.StrGrid()
            TabDetalle = New System.Windows.Forms.TabPage()
            StrGrDetalle = New StrControles.StrGrid()
            TabTransporte = New System.Windows.Forms.TabPage()
            GrTransportista = New System.Windows.Forms.GroupBox()
            BTransportista = New System.Windows.Forms.Button()
            Label46 = New System.Windows.Forms.Label()
            TextBox13 = New System.Windows.Forms.TextBox()
            Label42 = New System.Windows.Forms.Label()
            CheckBox1 = New System.Windows.Forms.CheckBox()
            Label8 = New System.Windows.Forms.Label()
            TImpTte = New System.Windows.Forms.TextBox()
            CoTransportista = New System.Windows.Forms.ComboBox()
            TObsTransporte = New System.Windows.Forms.TextBox()
            Label26 = New System.Windows.Forms.Label()
            GrRepartidor = New System.Windows.Forms.GroupBox()
            CoVehiculo = New System.Windows.Forms.ComboBox()
            GrRepartidorComision = New System.Windows.Forms.GroupBox()
            Label45 = New System.Windows.Forms.Label()
            Label44 = New System.Windows.Forms.Label()
            Label43 = New System.Windows.Forms.Label()
            TextBox7 = New System.Windows.Forms.TextBox()
            Label41 = New System.Windows.Forms.Label()
            TextBox4 = New System.Windows.Forms.TextBox()
            TextBox8 = New System.Windows.Forms.TextBox()
            Label39 = New System.Windows.Forms.Label()
            Label40 = New System.Windows.Forms.Label()
            Label35 = New System.Windows.Forms.Label()
            Label37 = New System.Windows.Forms.Label()
            TRutaOrden = New System.Windows.Forms.TextBox()
            CoRepartidor = New System.Windows.Forms.ComboBox()
            CoRuta = New System.Windows.Forms.ComboBox()
            Label32 = New System.Windows.Forms.Label()
            Label25 = New System.Windows.Forms.Label()
            TMatricula = New System.Windows.Forms.TextBox()
            Label33 = New System.Windows.Forms.Label()
            RaRepartidor = New System.Windows.Forms.RadioButton()
            RaTransportista = New System.Windows.Forms.RadioButton()
            TabObservaciones = New System.Windows.Forms.TabPage()
            TabObs = New System.Windows.Forms.TabControl()
            TabObsExternas = New System.Windows.Forms.TabPage()
            TObsExt = New System.Windows.Forms.TextBox()
            TabObsInternas = New System.Windows.Forms.TabPage()
            TObsInt = New System.Windows.Forms.TextBox()
            TabPreparacion = New System.Windows.Forms.TabPage()
            TObsPrep = New System.Windows.Forms.TextBox()
            ToolTip1 = New System.Windows.Forms.ToolTip(components)
            PictIzquierda = New System.Windows.Forms.PictureBox()
            Timer1 = New System.Windows.Forms.Timer(components)
            ToolStrip1.SuspendLayout()
            StatusStrip1.SuspendLayout()
            GrDatosPrincipales.SuspendLayout()
            GrTotalEur.SuspendLayout()
            GroupBox2.SuspendLayout()
            GroupBox1.SuspendLayout()
            PanelSegundaFecha.SuspendLayout()
            GrTercero.SuspendLayout()
            TabC.SuspendLayout()
            TabCabecera.SuspendLayout()
            GroupBox5.SuspendLayout()
            GrVarios.SuspendLayout()
            GroupBox4.SuspendLayout()
            GrCondiciones.SuspendLayout()
            GroupBox7.SuspendLayout()
            TabLineas.SuspendLayout()
            ContextMenuLineasOpciones.SuspendLayout()
            ContextMenuUltimosPrecios.SuspendLayout()
            ContextMenuTipicos.SuspendLayout()
            CType(SplitCLineas, System.ComponentModel.ISupportInitialize).BeginInit()
            SplitCLineas.Panel1.SuspendLayout()
            SplitCLineas.Panel2.SuspendLayout()
            SplitCLineas.SuspendLayout()
            TabResumen.SuspendLayout()
            GroupBox6.SuspendLayout()
            GrTotalesEur.SuspendLayout()
            GrTotales.SuspendLayout()
            GroupBox3.SuspendLayout()
            TabDetalle.SuspendLayout()
            TabTransporte.SuspendLayout()
            GrTransportista.SuspendLayout()
            GrRepartidor.SuspendLayout()
            GrRepartidorComision.SuspendLayout()
            TabObservaciones.SuspendLayout()
            TabObs.SuspendLayout()
            TabObsExternas.SuspendLayout()
            TabObsInternas.SuspendLayout()
            TabPreparacion.SuspendLayout()
            CType(PictIzquierda, System.ComponentModel.ISupportInitialize).BeginInit()
            SuspendLayout()
            ' 
            ' ToolStrip1
            ' 
            ToolStrip1.Items.AddRange(New ToolStripItem() {TSB_BloqueoAbierto, TSB_BloqueoCerrado, ToolStripSeparator4, TSB_Calcular, ToolStripSeparator7, TSL_Estado, CoEstado, TSB_Opciones, SepRiesgo, TSB_Credito, TSL_Riesgo, SepImportarAlb, TsbImportarAlb, ToolStripSeparator5, ToolStripLabel1, TST_FormatoImpresion, TSB_Imprimir, ToolStripSeparator3, TSB_Grabar, TSB_Cancelar, TSB_Nuevo, TSB_NuevoDocCentro, ToolStripSeparator6, TSB_Cerrar})
            ToolStrip1.Location = New Point(0, 0)
            ToolStrip1.Name = "ToolStrip1"
            ToolStrip1.Size = New Size(835, 25)
            ToolStrip1.TabIndex = 0
            ToolStrip1.Text = "ToolStrip1"
            ' 
            ' TSB_BloqueoAbierto
            ' 
            TSB_BloqueoAbierto.DisplayStyle = ToolStripItemDisplayStyle.Image
            TSB_BloqueoAbierto.Image = My.Resources.Imagenes.lock_off_16x16
            TSB_BloqueoAbierto.ImageTransparentColor = Color.Magenta
            TSB_BloqueoAbierto.Name = "TSB_BloqueoAbierto"
            TSB_BloqueoAbierto.Size = New Size(23, 22)
            TSB_BloqueoAbierto.Text = "Bloquear documento"
            ' 
            ' TSB_BloqueoCerrado
            ' 
            TSB_BloqueoCerrado.DisplayStyle = ToolStripItemDisplayStyle.Image
            TSB_BloqueoCerrado.Image = My.Resources.Imagenes.lock_16x16
            TSB_BloqueoCerrado.ImageTransparentColor = Color.Magenta
            TSB_BloqueoCerrado.Name = "TSB_BloqueoCerrado"
            TSB_BloqueoCerrado.Size = New Size(23, 22)
            TSB_BloqueoCerrado.Text = "Desbloquear"
            TSB_BloqueoCerrado.Visible = False
            ' 
            ' ToolStripSeparator4
            ' 
            ToolStripSeparator4.Name = "ToolStripSeparator4"
            ToolStripSeparator4.Size = New Size(6, 25)
            ' 
            ' TSB_Calcular
            ' 
            TSB_Calcular.DisplayStyle = ToolStripItemDisplayStyle.Image
            TSB_Calcular.Image = My.Resources.Imagenes.services
            TSB_Calcular.ImageTransparentColor = Color.Magenta
            TSB_Calcular.Name = "TSB_Calcular"
            TSB_Calcular.Size = New Size(23, 22)
            TSB_Calcular.Text = "Calcular"
            ' 
            ' ToolStripSeparator7
            ' 
            ToolStripSeparator7.Name = "ToolStripSeparator7"
            ToolStripSeparator7.Size = New Size(6, 25)
            ' 
            ' TSL_Estado
            ' 
            TSL_Estado.Name = "TSL_Estado"
            TSL_Estado.Size = New Size(42, 22)
            TSL_Estado.Text = "Estado"
            ' 
            ' CoEstado
            ' 
            CoEstado.DropDownStyle = ComboBoxStyle.DropDownList
            CoEstado.Name = "CoEstado"
            CoEstado.Size = New Size(75, 25)
            ' 
            ' TSB_Opciones
            ' 
            TSB_Opciones.DisplayStyle = ToolStripItemDisplayStyle.Text
            TSB_Opciones.DropDownItems.AddRange(New ToolStripItem() {ActualizarDatosMenuItem, PermitirInactivosMenuItem, ToolStripSeparator9})
            TSB_Opciones.Image = CType(resources.GetObject("TSB_Opciones.Image"), Image)
            TSB_Opciones.ImageTransparentColor = Color.Magenta
            TSB_Opciones.Name = "TSB_Opciones"
            TSB_Opciones.Size = New Size(73, 22)
            TSB_Opciones.Text = "Opciones"
            ' 
            ' ActualizarDatosMenuItem
            ' 
            ActualizarDatosMenuItem.Name = "ActualizarDatosMenuItem"
            ActualizarDatosMenuItem.Size = New Size(286, 22)
            ActualizarDatosMenuItem.Text = "Actualizar datos de terceros y artículos"
            ' 
            ' PermitirInactivosMenuItem
            ' 
            PermitirInactivosMenuItem.CheckOnClick = True
            PermitirInactivosMenuItem.Name = "PermitirInactivosMenuItem"
            PermitirInactivosMenuItem.Size = New Size(286, 22)
            PermitirInactivosMenuItem.Text = "Permitir clientes y proveedores inactivos"
            ' 
            ' ToolStripSeparator9
            ' 
            ToolStripSeparator9.Name = "ToolStripSeparator9"
            ToolStripSeparator9.Size = New Size(283, 6)
            ' 
            ' SepRiesgo
            ' 
            SepRiesgo.Name = "SepRiesgo"
            SepRiesgo.Size = New Size(6, 25)
            ' 
            ' TSB_Credito
            ' 
            TSB_Credito.Image = My.Resources.Imagenes.escudo16_OK
            TSB_Credito.ImageTransparentColor = Color.Magenta
            TSB_Credito.Name = "TSB_Credito"
            TSB_Credito.Size = New Size(62, 22)
            TSB_Credito.Text = "Riesgo"
            ' 
            ' TSL_Riesgo
            ' 
            TSL_Riesgo.Name = "TSL_Riesgo"
            TSL_Riesgo.Size = New Size(10, 22)
            TSL_Riesgo.Text = "."
            ' 
            ' SepImportarAlb
            ' 
            SepImportarAlb.Name = "SepImportarAlb"
            SepImportarAlb.Size = New Size(6, 25)
            SepImportarAlb.Visible = False
            ' 
            ' TsbImportarAlb
            ' 
            TsbImportarAlb.DisplayStyle = ToolStripItemDisplayStyle.Text
            TsbImportarAlb.Image = CType(resources.GetObject("TsbImportarAlb.Image"), Image)
            TsbImportarAlb.ImageTransparentColor = Color.Magenta
            TsbImportarAlb.Name = "TsbImportarAlb"
            TsbImportarAlb.Size = New Size(110, 22)
            TsbImportarAlb.Text = "Importar albaranes"
            TsbImportarAlb.Visible = False
            ' 
            ' ToolStripSeparator5
            ' 
            ToolStripSeparator5.Name = "ToolStripSeparator5"
            ToolStripSeparator5.Size = New Size(6, 25)
            ' 
            ' ToolStripLabel1
            ' 
            ToolStripLabel1.Name = "ToolStripLabel1"
            ToolStripLabel1.Size = New Size(52, 22)
            ToolStripLabel1.Text = "Formato"
            ' 
            ' TST_FormatoImpresion
            ' 
            TST_FormatoImpresion.Font = New Font("Segoe UI", 9.0F)
            TST_FormatoImpresion.Name = "TST_FormatoImpresion"
            TST_FormatoImpresion.Size = New Size(52, 25)
            TST_FormatoImpresion.Text = "(Defecto)"
            ' 
            ' TSB_Imprimir
            ' 
            TSB_Imprimir.DropDownItems.AddRange(New ToolStripItem() {ImprimirToolStripMenuItem, VistaPreviaToolStripMenuItem, ToolStripSeparator1, ImpresoraToolStripMenuItem, ToolStripSeparator2, ModificarFormatoToolStripMenuItem})
            TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
            TSB_Imprimir.ImageTransparentColor = Color.Magenta
            TSB_Imprimir.Name = "TSB_Imprimir"
            TSB_Imprimir.Size = New Size(85, 22)
            TSB_Imprimir.Text = "&Imprimir"
            ' 
            ' ImprimirToolStripMenuItem
            ' 
            ImprimirToolStripMenuItem.Image = My.Resources.Imagenes.PrintHS
            ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
            ImprimirToolStripMenuItem.Size = New Size(171, 22)
            ImprimirToolStripMenuItem.Text = "Imprimir"
            ' 
            ' VistaPreviaToolStripMenuItem
            ' 
            VistaPreviaToolStripMenuItem.Image = My.Resources.Imagenes.PrintPreviewHS
            VistaPreviaToolStripMenuItem.Name = "VistaPreviaToolStripMenuItem"
            VistaPreviaToolStripMenuItem.Size = New Size(171, 22)
            VistaPreviaToolStripMenuItem.Text = "Vista previa"
            ' 
            ' ToolStripSeparator1
            ' 
            ToolStripSeparator1.Name = "ToolStripSeparator1"
            ToolStripSeparator1.Size = New Size(168, 6)
            ' 
            ' ImpresoraToolStripMenuItem
            ' 
            ImpresoraToolStripMenuItem.Image = My.Resources.Imagenes.PrintSetupHS
            ImpresoraToolStripMenuItem.Name = "ImpresoraToolStripMenuItem"
            ImpresoraToolStripMenuItem.Size = New Size(171, 22)
            ImpresoraToolStripMenuItem.Text = "Impresora"
            ' 
            ' ToolStripSeparator2
            ' 
            ToolStripSeparator2.Name = "ToolStripSeparator2"
            ToolStripSeparator2.Size = New Size(168, 6)
            ' 
            ' ModificarFormatoToolStripMenuItem
            ' 
            ModificarFormatoToolStripMenuItem.Name = "ModificarFormatoToolStripMenuItem"
            ModificarFormatoToolStripMenuItem.Size = New Size(171, 22)
            ModificarFormatoToolStripMenuItem.Text = "Modificar formato"
            ' 
            ' ToolStripSeparator3
            ' 
            ToolStripSeparator3.Name = "ToolStripSeparator3"
            ToolStripSeparator3.Size = New Size(6, 25)
            ' 
            ' TSB_Grabar
            ' 
            TSB_Grabar.Image = My.Resources.Imagenes.saveHS
            TSB_Grabar.ImageTransparentColor = Color.Magenta
            TSB_Grabar.Name = "TSB_Grabar"
            TSB_Grabar.Size = New Size(85, 22)
            TSB_Grabar.Text = "(F3) &Grabar"
            TSB_Grabar.Visible = False
            ' 
            ' TSB_Cancelar
            ' 
            TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
            TSB_Cancelar.ImageTransparentColor = Color.Magenta
            TSB_Cancelar.Name = "TSB_Cancelar"
            TSB_Cancelar.Size = New Size(73, 22)
            TSB_Cancelar.Text = "Cancelar"
            TSB_Cancelar.Visible = False
            ' 
            ' TSB_Nuevo
            ' 
            TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
            TSB_Nuevo.ImageTransparentColor = Color.Magenta
            TSB_Nuevo.Name = "TSB_Nuevo"
            TSB_Nuevo.Size = New Size(85, 22)
            TSB_Nuevo.Text = "(F3) Nuevo"
            TSB_Nuevo.Visible = False
            ' 
            ' TSB_NuevoDocCentro
            ' 
            TSB_NuevoDocCentro.Image = My.Resources.Imagenes.NewDocumentHS
            TSB_NuevoDocCentro.ImageTransparentColor = Color.Magenta
            TSB_NuevoDocCentro.Name = "TSB_NuevoDocCentro"
            TSB_NuevoDocCentro.Size = New Size(135, 22)
            TSB_NuevoDocCentro.Text = "(F4) Para otro centro"
            TSB_NuevoDocCentro.Visible = False
            ' 
            ' ToolStripSeparator6
            ' 
            ToolStripSeparator6.Name = "ToolStripSeparator6"
            ToolStripSeparator6.Size = New Size(6, 25)
            ' 
            ' TSB_Cerrar
            ' 
            TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
            TSB_Cerrar.ImageTransparentColor = Color.Magenta
            TSB_Cerrar.Name = "TSB_Cerrar"
            TSB_Cerrar.Size = New Size(59, 22)
            TSB_Cerrar.Text = "&Cerrar"
            ' 
            ' StatusStrip1
            ' 
            StatusStrip1.Items.AddRange(New ToolStripItem() {ToolStripStatusLabel1, TSL_Base, ToolStripStatusLabel3, TSL_Irpf, ToolStripStatusLabel5, TSL_Iva, ToolStripStatusLabel7, TSL_Re, ToolStripStatusLabel9, TSL_Total, TSL_Moneda, TSL_InfoError})
            StatusStrip1.Location = New Point(0, 542)
            StatusStrip1.Name = "StatusStrip1"
            StatusStrip1.Size = New Size(835, 24)
            StatusStrip1.TabIndex = 2
            StatusStrip1.Text = "StatusStrip1"
            ' 
            ' ToolStripStatusLabel1
            ' 
            ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
            ToolStripStatusLabel1.Size = New Size(34, 19)
            ToolStripStatusLabel1.Text = "Base:"
            ' 
            ' TSL_Base
            ' 
            TSL_Base.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
            TSL_Base.Name = "TSL_Base"
            TSL_Base.Size = New Size(16, 19)
            TSL_Base.Text = "..."
            ' 
            ' ToolStripStatusLabel3
            ' 
            ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
            ToolStripStatusLabel3.Size = New Size(28, 19)
            ToolStripStatusLabel3.Text = "Irpf:"
            ' 
            ' TSL_Irpf
            ' 
            TSL_Irpf.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
            TSL_Irpf.Name = "TSL_Irpf"
            TSL_Irpf.Size = New Size(16, 19)
            TSL_Irpf.Text = "..."
            ' 
            ' ToolStripStatusLabel5
            ' 
            ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
            ToolStripStatusLabel5.Size = New Size(25, 19)
            ToolStripStatusLabel5.Text = "Iva:"
            ' 
            ' TSL_Iva
            ' 
            TSL_Iva.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
            TSL_Iva.Name = "TSL_Iva"
            TSL_Iva.Size = New Size(16, 19)
            TSL_Iva.Text = "..."
            ' 
            ' ToolStripStatusLabel7
            ' 
            ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
            ToolStripStatusLabel7.Size = New Size(29, 19)
            ToolStripStatusLabel7.Text = "R.e.:"
            ' 
            ' TSL_Re
            ' 
            TSL_Re.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
            TSL_Re.Name = "TSL_Re"
            TSL_Re.Size = New Size(16, 19)
            TSL_Re.Text = "..."
            ' 
            ' ToolStripStatusLabel9
            ' 
            ToolStripStatusLabel9.Name = "ToolStripStatusLabel9"
            ToolStripStatusLabel9.Size = New Size(35, 19)
            ToolStripStatusLabel9.Text = "Total:"
            ' 
            ' TSL_Total
            ' 
            TSL_Total.Font = New Font("Tahoma", 8.25F, FontStyle.Bold)
            TSL_Total.Name = "TSL_Total"
            TSL_Total.Size = New Size(16, 19)
            TSL_Total.Text = "..."
            ' 
            ' TSL_Moneda
            ' 
            TSL_Moneda.Name = "TSL_Moneda"
            TSL_Moneda.Size = New Size(13, 19)
            TSL_Moneda.Text = "€"
            ' 
            ' TSL_InfoError
            ' 
            TSL_InfoError.Font = New Font("Tahoma", 12.0F, FontStyle.Bold)
            TSL_InfoError.ForeColor = Color.Red
            TSL_InfoError.Name = "TSL_InfoError"
            TSL_InfoError.Size = New Size(67, 19)
            TSL_InfoError.Text = "ERROR"
            ' 
            ' GrDatosPrincipales
            ' 
            GrDatosPrincipales.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            GrDatosPrincipales.Controls.Add(SL_CentroCoste)
            GrDatosPrincipales.Controls.Add(GrTotalEur)
            GrDatosPrincipales.Controls.Add(GroupBox2)
            GrDatosPrincipales.Controls.Add(GroupBox1)
            GrDatosPrincipales.Controls.Add(GrTercero)
            GrDatosPrincipales.Location = New Point(66, 28)
            GrDatosPrincipales.Name = "GrDatosPrincipales"
            GrDatosPrincipales.Size = New Size(762, 215)
            GrDatosPrincipales.TabIndex = 3
            GrDatosPrincipales.TabStop = False
            GrDatosPrincipales.Text = "Datos principales"
            ' 
            ' SL_CentroCoste
            ' 
            SL_CentroCoste.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            SL_CentroCoste.AnchoTitulo = 0
            SL_CentroCoste.BackColor = Color.Transparent
            SL_CentroCoste.campoCodigo = Nothing
            SL_CentroCoste.campoId = Nothing
            SL_CentroCoste.campoNombre = Nothing
            SL_CentroCoste.db = Nothing
            SL_CentroCoste.dt = Nothing
            SL_CentroCoste.EditValue = ""
            SL_CentroCoste.ForeColor = SystemColors.ControlText
            SL_CentroCoste.instruccionSql = Nothing
            SL_CentroCoste.Location = New Point(10, 184)
            SL_CentroCoste.Name = "SL_CentroCoste"
            SL_CentroCoste.Size = New Size(455, 20)
            SL_CentroCoste.TabIndex = 257
            SL_CentroCoste.TabStop = False
            SL_CentroCoste.Tag = ""
            SL_CentroCoste.Titulo = "Centro de coste"
            SL_CentroCoste.ValorCodigo = ""
            SL_CentroCoste.ValorId = 0
            ' 
            ' GrTotalEur
            ' 
            GrTotalEur.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            GrTotalEur.Controls.Add(LTotalEurCab)
            GrTotalEur.Location = New Point(610, 19)
            GrTotalEur.Name = "GrTotalEur"
            GrTotalEur.Size = New Size(147, 62)
            GrTotalEur.TabIndex = 3
            GrTotalEur.TabStop = False
            GrTotalEur.Text = "Total documento €"
            ' 
            ' LTotalEurCab
            ' 
            LTotalEurCab.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            LTotalEurCab.BackColor = Color.FromArgb(CByte(255), CByte(255), CByte(192))
            LTotalEurCab.Font = New Font("Microsoft Sans Serif", 12.0F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            LTotalEurCab.ForeColor = Color.FromArgb(CByte(192), CByte(0), CByte(0))
            LTotalEurCab.Location = New Point(6, 24)
            LTotalEurCab.Name = "LTotalEurCab"
            LTotalEurCab.Size = New Size(135, 23)
            LTotalEurCab.TabIndex = 0
            LTotalEurCab.Text = "0.00 €"
            LTotalEurCab.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' GroupBox2
            ' 
            GroupBox2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            GroupBox2.Controls.Add(PanelTerceroInterno)
            GroupBox2.Controls.Add(TReferencia)
            GroupBox2.Controls.Add(LReferencia)
            GroupBox2.Controls.Add(TNumero)
            GroupBox2.Controls.Add(TSerie)
            GroupBox2.Controls.Add(TEjercicio)
            GroupBox2.Controls.Add(TDelegacion)
            GroupBox2.Controls.Add(LId)
            GroupBox2.Controls.Add(Label3)
            GroupBox2.Location = New Point(6, 131)
            GroupBox2.Name = "GroupBox2"
            GroupBox2.Size = New Size(750, 47)
            GroupBox2.TabIndex = 2
            GroupBox2.TabStop = False
            GroupBox2.Text = "Referencia"
            ' 
            ' PanelTerceroInterno
            ' 
            PanelTerceroInterno.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            PanelTerceroInterno.Location = New Point(706, 13)
            PanelTerceroInterno.Name = "PanelTerceroInterno"
            PanelTerceroInterno.Size = New Size(39, 28)
            PanelTerceroInterno.TabIndex = 20
            ' 
            ' TReferencia
            ' 
            TReferencia.Location = New Point(556, 18)
            TReferencia.Name = "TReferencia"
            TReferencia.Size = New Size(144, 20)
            TReferencia.TabIndex = 19
            ToolTip1.SetToolTip(TReferencia, "Número")
            ' 
            ' LReferencia
            ' 
            LReferencia.AutoSize = True
            LReferencia.Location = New Point(491, 22)
            LReferencia.Name = "LReferencia"
            LReferencia.Size = New Size(59, 13)
            LReferencia.TabIndex = 18
            LReferencia.Text = "Referencia"
            ' 
            ' TNumero
            ' 
            TNumero.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
            TNumero.Location = New Point(385, 18)
            TNumero.Name = "TNumero"
            TNumero.Size = New Size(88, 20)
            TNumero.TabIndex = 16
            TNumero.TabStop = False
            ToolTip1.SetToolTip(TNumero, "Número")
            ' 
            ' TSerie
            ' 
            TSerie.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
            TSerie.Location = New Point(338, 18)
            TSerie.Name = "TSerie"
            TSerie.Size = New Size(46, 20)
            TSerie.TabIndex = 15
            TSerie.TabStop = False
            ToolTip1.SetToolTip(TSerie, "Serie")
            ' 
            ' TEjercicio
            ' 
            TEjercicio.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
            TEjercicio.Location = New Point(291, 18)
            TEjercicio.Name = "TEjercicio"
            TEjercicio.Size = New Size(46, 20)
            TEjercicio.TabIndex = 14
            TEjercicio.TabStop = False
            ToolTip1.SetToolTip(TEjercicio, "Ejercicio")
            ' 
            ' TDelegacion
            ' 
            TDelegacion.BackColor = Color.FromArgb(CByte(192), CByte(255), CByte(255))
            TDelegacion.Location = New Point(244, 18)
            TDelegacion.Name = "TDelegacion"
            TDelegacion.Size = New Size(46, 20)
            TDelegacion.TabIndex = 13
            TDelegacion.TabStop = False
            ToolTip1.SetToolTip(TDelegacion, "Delegación")
            ' 
            ' LId
            ' 
            LId.BackColor = Color.LightGray
            LId.Location = New Point(6, 19)
            LId.Name = "LId"
            LId.Size = New Size(160, 16)
            LId.TabIndex = 1
            LId.Tag = "Id: Identificador único de documento"
            LId.Text = "0"
            LId.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' Label3
            ' 
            Label3.AutoSize = True
            Label3.Location = New Point(172, 21)
            Label3.Name = "Label3"
            Label3.Size = New Size(75, 13)
            Label3.TabIndex = 17
            Label3.Text = "Nº documento"
            ' 
            ' GroupBox1
            ' 
            GroupBox1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            GroupBox1.Controls.Add(LFechaDiaSemana)
            GroupBox1.Controls.Add(BFecha)
            GroupBox1.Controls.Add(LFecha)
            GroupBox1.Controls.Add(TFecha)
            GroupBox1.Controls.Add(LLFecha)
            GroupBox1.Controls.Add(PanelSegundaFecha)
            GroupBox1.Location = New Point(6, 82)
            GroupBox1.Name = "GroupBox1"
            GroupBox1.Size = New Size(751, 47)
            GroupBox1.TabIndex = 1
            GroupBox1.TabStop = False
            GroupBox1.Text = "Fechas"
            ' 
            ' LFechaDiaSemana
            ' 
            LFechaDiaSemana.AutoSize = True
            LFechaDiaSemana.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            LFechaDiaSemana.Location = New Point(301, 22)
            LFechaDiaSemana.Name = "LFechaDiaSemana"
            LFechaDiaSemana.Size = New Size(15, 13)
            LFechaDiaSemana.TabIndex = 13
            LFechaDiaSemana.Text = ".."
            ' 
            ' BFecha
            ' 
            BFecha.Location = New Point(186, 18)
            BFecha.Name = "BFecha"
            BFecha.Size = New Size(33, 21)
            BFecha.TabIndex = 12
            BFecha.TabStop = False
            BFecha.Text = "..."
            BFecha.UseVisualStyleBackColor = True
            ' 
            ' LFecha
            ' 
            LFecha.AutoSize = True
            LFecha.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            LFecha.Location = New Point(225, 22)
            LFecha.Name = "LFecha"
            LFecha.Size = New Size(15, 13)
            LFecha.TabIndex = 10
            LFecha.Text = ".."
            ' 
            ' TFecha
            ' 
            TFecha.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(192))
            TFecha.Location = New Point(93, 19)
            TFecha.Name = "TFecha"
            TFecha.Size = New Size(93, 20)
            TFecha.TabIndex = 9
            ' 
            ' LLFecha
            ' 
            LLFecha.AutoSize = True
            LLFecha.Location = New Point(9, 22)
            LLFecha.Name = "LLFecha"
            LLFecha.Size = New Size(37, 13)
            LLFecha.TabIndex = 8
            LLFecha.Text = "&Fecha"
            ' 
            ' PanelSegundaFecha
            ' 
            PanelSegundaFecha.Controls.Add(LSegundaFechaDiaSemana)
            PanelSegundaFecha.Controls.Add(BSegundaFecha)
            PanelSegundaFecha.Controls.Add(LSegundaFecha)
            PanelSegundaFecha.Controls.Add(TSegundaFecha)
            PanelSegundaFecha.Controls.Add(LLSegundaFecha)
            PanelSegundaFecha.Location = New Point(385, 16)
            PanelSegundaFecha.Name = "PanelSegundaFecha"
            PanelSegundaFecha.Size = New Size(315, 25)
            PanelSegundaFecha.TabIndex = 14
            PanelSegundaFecha.Visible = False
            ' 
            ' LSegundaFechaDiaSemana
            ' 
            LSegundaFechaDiaSemana.AutoSize = True
            LSegundaFechaDiaSemana.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            LSegundaFechaDiaSemana.Location = New Point(273, 6)
            LSegundaFechaDiaSemana.Name = "LSegundaFechaDiaSemana"
            LSegundaFechaDiaSemana.Size = New Size(15, 13)
            LSegundaFechaDiaSemana.TabIndex = 18
            LSegundaFechaDiaSemana.Text = ".."
            ' 
            ' BSegundaFecha
            ' 
            BSegundaFecha.Location = New Point(170, 2)
            BSegundaFecha.Name = "BSegundaFecha"
            BSegundaFecha.Size = New Size(33, 21)
            BSegundaFecha.TabIndex = 17
            BSegundaFecha.TabStop = False
            BSegundaFecha.Text = "..."
            BSegundaFecha.UseVisualStyleBackColor = True
            ' 
            ' LSegundaFecha
            ' 
            LSegundaFecha.AutoSize = True
            LSegundaFecha.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            LSegundaFecha.Location = New Point(209, 6)
            LSegundaFecha.Name = "LSegundaFecha"
            LSegundaFecha.Size = New Size(15, 13)
            LSegundaFecha.TabIndex = 16
            LSegundaFecha.Text = ".."
            ' 
            ' TSegundaFecha
            ' 
            TSegundaFecha.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(192))
            TSegundaFecha.Location = New Point(90, 3)
            TSegundaFecha.Name = "TSegundaFecha"
            TSegundaFecha.Size = New Size(80, 20)
            TSegundaFecha.TabIndex = 15
            TSegundaFecha.TabStop = False
            ' 
            ' LLSegundaFecha
            ' 
            LLSegundaFecha.AutoSize = True
            LLSegundaFecha.Location = New Point(2, 6)
            LLSegundaFecha.Name = "LLSegundaFecha"
            LLSegundaFecha.Size = New Size(37, 13)
            LLSegundaFecha.TabIndex = 14
            LLSegundaFecha.Text = "Fecha"
            ' 
            ' GrTercero
            ' 
            GrTercero.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            GrTercero.Controls.Add(LCodIva)
            GrTercero.Controls.Add(LCentro)
            GrTercero.Controls.Add(BCentro)
            GrTercero.Controls.Add(BTercero)
            GrTercero.Controls.Add(LNRegistrosCentro)
            GrTercero.Controls.Add(LLCentro)
            GrTercero.Controls.Add(LCentroNombre)
            GrTercero.Controls.Add(LTipoTercero)
            GrTercero.Controls.Add(TCentro)
            GrTercero.Controls.Add(LNRegistrosTercero)
            GrTercero.Controls.Add(LLTercero)
            GrTercero.Controls.Add(LTerceroNombre)
            GrTercero.Controls.Add(LTercero)
            GrTercero.Controls.Add(TTercero)
            GrTercero.Controls.Add(LBloqueado)
            GrTercero.Location = New Point(6, 19)
            GrTercero.Name = "GrTercero"
            GrTercero.Size = New Size(598, 62)
            GrTercero.TabIndex = 0
            GrTercero.TabStop = False
            GrTercero.Text = "Tercero"
            ' 
            ' LCodIva
            ' 
            LCodIva.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            LCodIva.AutoSize = True
            LCodIva.ImageAlign = ContentAlignment.MiddleRight
            LCodIva.Location = New Point(549, 18)
            LCodIva.Name = "LCodIva"
            LCodIva.Size = New Size(41, 13)
            LCodIva.TabIndex = 16
            LCodIva.Text = "CodIva"
            ' 
            ' LCentro
            ' 
            LCentro.AutoSize = True
            LCentro.Cursor = Cursors.Hand
            LCentro.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CByte(0))
            LCentro.Location = New Point(259, 40)
            LCentro.Name = "LCentro"
            LCentro.Size = New Size(15, 13)
            LCentro.TabIndex = 15
            LCentro.Text = ".."
            ' 
            ' BCentro
            ' 
            BCentro.Location = New Point(186, 36)
            BCentro.Name = "BCentro"
            BCentro.Size = New Size(33, 21)
            BCentro.TabIndex = 14
            BCentro.TabStop = False
            BCentro.Text = "..."
            BCentro.UseVisualStyleBackColor = True
            ' 
            ' BTercero
            ' 
            BTercero.Location = New Point(186, 14)
            BTercero.Name = "BTercero"
            BTercero.Size = New Size(33, 21)
            BTercero.TabIndex = 11
            BTercero.TabStop = False
            BTercero.Text = "..."
            BTercero.UseVisualStyleBackColor = True
            ' 
            ' LNRegistrosCentro
            ' 
            LNRegistrosCentro.BackColor = Color.Red
            LNRegistrosCentro.Font = New Font("Tahoma", 12.0F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            LNRegistrosCentro.ForeColor = Color.White
            LNRegistrosCentro.Location = New Point(48, 36)
            LNRegistrosCentro.Name = "LNRegistrosCentro"
            LNRegistrosCentro.Size = New Size(43, 19)
            LNRegistrosCentro.TabIndex = 12
            LNRegistrosCentro.Text = "22"
            LNRegistrosCentro.TextAlign = ContentAlignment.MiddleCenter
            LNRegistrosCentro.Visible = False
            ' 
            ' LLCentro
            ' 
            LLCentro.AutoSize = True
            LLCentro.Location = New Point(8, 39)
            LLCentro.Name = "LLCentro"
            LLCentro.Size = New Size(38, 13)
            LLCentro.TabIndex = 13
            LLCentro.Text = "Centro"
            ' 
            ' LCentroNombre
            ' 
            LCentroNombre.AutoSize = True
            LCentroNombre.Cursor = Cursors.Hand
            LCentroNombre.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CByte(0))
            LCentroNombre.Location = New Point(340, 40)
            LCentroNombre.Name = "LCentroNombre"
            LCentroNombre.Size = New Size(15, 13)
            LCentroNombre.TabIndex = 11
            LCentroNombre.Text = ".."
            ' 
            ' LTipoTercero
            ' 
            LTipoTercero.AutoSize = True
            LTipoTercero.Cursor = Cursors.Hand
            LTipoTercero.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CByte(0))
            LTipoTercero.Location = New Point(235, 18)
            LTipoTercero.Name = "LTipoTercero"
            LTipoTercero.Size = New Size(15, 13)
            LTipoTercero.TabIndex = 10
            LTipoTercero.Text = ".."
            ' 
            ' TCentro
            ' 
            TCentro.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(192))
            TCentro.Location = New Point(93, 36)
            TCentro.Name = "TCentro"
            TCentro.Size = New Size(93, 20)
            TCentro.TabIndex = 9
            ' 
            ' LNRegistrosTercero
            ' 
            LNRegistrosTercero.BackColor = Color.Red
            LNRegistrosTercero.Font = New Font("Tahoma", 12.0F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            LNRegistrosTercero.ForeColor = Color.White
            LNRegistrosTercero.Location = New Point(48, 14)
            LNRegistrosTercero.Name = "LNRegistrosTercero"
            LNRegistrosTercero.Size = New Size(43, 19)
            LNRegistrosTercero.TabIndex = 7
            LNRegistrosTercero.Text = "22"
            LNRegistrosTercero.TextAlign = ContentAlignment.MiddleCenter
            LNRegistrosTercero.Visible = False
            ' 
            ' LLTercero
            ' 
            LLTercero.AutoSize = True
            LLTercero.ImageAlign = ContentAlignment.MiddleRight
            LLTercero.Location = New Point(8, 17)
            LLTercero.Name = "LLTercero"
            LLTercero.Size = New Size(44, 13)
            LLTercero.TabIndex = 8
            LLTercero.Text = "Tercero"
            ' 
            ' LTerceroNombre
            ' 
            LTerceroNombre.AutoSize = True
            LTerceroNombre.Cursor = Cursors.Hand
            LTerceroNombre.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CByte(0))
            LTerceroNombre.Location = New Point(340, 18)
            LTerceroNombre.Name = "LTerceroNombre"
            LTerceroNombre.Size = New Size(15, 13)
            LTerceroNombre.TabIndex = 6
            LTerceroNombre.Text = ".."
            ' 
            ' LTercero
            ' 
            LTercero.AutoSize = True
            LTercero.Cursor = Cursors.Hand
            LTercero.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CByte(0))
            LTercero.Location = New Point(259, 18)
            LTercero.Name = "LTercero"
            LTercero.Size = New Size(15, 13)
            LTercero.TabIndex = 5
            LTercero.Text = ".."
            ' 
            ' TTercero
            ' 
            TTercero.BackColor = Color.FromArgb(CByte(255), CByte(192), CByte(192))
            TTercero.Location = New Point(93, 14)
            TTercero.Name = "TTercero"
            TTercero.Size = New Size(93, 20)
            TTercero.TabIndex = 3
            ' 
            ' LBloqueado
            ' 
            LBloqueado.Image = My.Resources.Imagenes.lock_16x16
            LBloqueado.Location = New Point(219, 15)
            LBloqueado.Name = "LBloqueado"
            LBloqueado.Size = New Size(18, 18)
            LBloqueado.TabIndex = 17
            LBloqueado.Visible = False
            ' 
            ' TabC
            ' 
            TabC.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            TabC.Controls.Add(TabCabecera)
            TabC.Controls.Add(TabLineas)
            TabC.Controls.Add(TabResumen)
            TabC.Controls.Add(TabDetalle)
            TabC.Controls.Add(TabTransporte)
            TabC.Controls.Add(TabObservaciones)
            TabC.Location = New Point(66, 249)
            TabC.Name = "TabC"
            TabC.SelectedIndex = 0
            TabC.Size = New Size(762, 292)
            TabC.TabIndex = 4
            TabC.TabStop = False
            ' 
            ' TabCabecera
            ' 
            TabCabecera.Controls.Add(GroupBox5)
            TabCabecera.Controls.Add(GrVarios)
            TabCabecera.Controls.Add(GroupBox4)
            TabCabecera.Controls.Add(GrCondiciones)
            TabCabecera.Location = New Point(4, 22)
            TabCabecera.Name = "TabCabecera"
            TabCabecera.Padding = New Padding(3)
            TabCabecera.Size = New Size(754, 266)
            TabCabecera.TabIndex = 0
            TabCabecera.Text = "Cabecera"
            TabCabecera.UseVisualStyleBackColor = True
            ' 
            ' GroupBox5
            ' 
            GroupBox5.Controls.Add(CoTipoMarca)
            GroupBox5.Controls.Add(LTipoMarca)
            GroupBox5.Controls.Add(ChMarca)
            GroupBox5.Location = New Point(494, 6)
            GroupBox5.Name = "GroupBox5"
            GroupBox5.Size = New Size(208, 73)
            GroupBox5.TabIndex = 24
            GroupBox5.TabStop = False
            GroupBox5.Text = "Marca"
            ' 
            ' CoTipoMarca
            ' 
            CoTipoMarca.DropDownStyle = ComboBoxStyle.DropDownList
            CoTipoMarca.FormattingEnabled = True
            CoTipoMarca.Location = New Point(77, 44)
            CoTipoMarca.Name = "CoTipoMarca"
            CoTipoMarca.Size = New Size(119, 21)
            CoTipoMarca.TabIndex = 51
            CoTipoMarca.Visible = False
            ' 
            ' LTipoMarca
            ' 
            LTipoMarca.AutoSize = True
            LTipoMarca.Location = New Point(11, 48)
            LTipoMarca.Name = "LTipoMarca"
            LTipoMarca.Size = New Size(60, 13)
            LTipoMarca.TabIndex = 50
            LTipoMarca.Text = "Tipo marca"
            LTipoMarca.Visible = False
            ' 
            ' ChMarca
            ' 
            ChMarca.AutoSize = True
            ChMarca.Location = New Point(16, 22)
            ChMarca.Name = "ChMarca"
            ChMarca.Size = New Size(68, 17)
            ChMarca.TabIndex = 49
            ChMarca.Text = "Marcado"
            ChMarca.UseVisualStyleBackColor = True
            ' 
            ' GrVarios
            ' 
            GrVarios.Controls.Add(CoCentroCoste3)
            GrVarios.Controls.Add(Label56)
            GrVarios.Controls.Add(CoCentroCoste2)
            GrVarios.Controls.Add(Label1)
            GrVarios.Controls.Add(LMoneda)
            GrVarios.Controls.Add(Label54)
            GrVarios.Controls.Add(TCambioEur)
            GrVarios.Controls.Add(CoTerceroInterno)
            GrVarios.Controls.Add(LTerceroInterno)
            GrVarios.Controls.Add(CoComercialInterno)
            GrVarios.Controls.Add(Label49)
            GrVarios.Controls.Add(CoAgente3)
            GrVarios.Controls.Add(Label48)
            GrVarios.Controls.Add(CoAgente2)
            GrVarios.Controls.Add(Label47)
            GrVarios.Controls.Add(CoAgente)
            GrVarios.Controls.Add(Label23)
            GrVarios.Controls.Add(CoMoneda)
            GrVarios.Controls.Add(Label5)
            GrVarios.Location = New Point(194, 85)
            GrVarios.Name = "GrVarios"
            GrVarios.Size = New Size(508, 196)
            GrVarios.TabIndex = 23
            GrVarios.TabStop = False
            GrVarios.Text = "Varios"
            ' 
            ' CoCentroCoste3
            ' 
            CoCentroCoste3.FormattingEnabled = True
            CoCentroCoste3.Location = New Point(412, 110)
            CoCentroCoste3.Name = "CoCentroCoste3"
            CoCentroCoste3.Size = New Size(86, 21)
            CoCentroCoste3.TabIndex = 44
            ' 
            ' Label56
            ' 
            Label56.AutoSize = True
            Label56.Location = New Point(313, 113)
            Label56.Name = "Label56"
            Label56.Size = New Size(76, 13)
            Label56.TabIndex = 43
            Label56.Text = "Centro coste 3"
            ' 
            ' CoCentroCoste2
            ' 
            CoCentroCoste2.FormattingEnabled = True
            CoCentroCoste2.Location = New Point(412, 87)
            CoCentroCoste2.Name = "CoCentroCoste2"
            CoCentroCoste2.Size = New Size(86, 21)
            CoCentroCoste2.TabIndex = 42
            ' 
            ' Label1
            ' 
            Label1.AutoSize = True
            Label1.Location = New Point(313, 90)
            Label1.Name = "Label1"
            Label1.Size = New Size(76, 13)
            Label1.TabIndex = 41
            Label1.Text = "Centro coste 2"
            ' 
            ' LMoneda
            ' 
            LMoneda.AutoSize = True
            LMoneda.Location = New Point(454, 21)
            LMoneda.Name = "LMoneda"
            LMoneda.Size = New Size(13, 13)
            LMoneda.TabIndex = 40
            LMoneda.Text = ".."
            ' 
            ' Label54
            ' 
            Label54.AutoSize = True
            Label54.Location = New Point(291, 21)
            Label54.Name = "Label54"
            Label54.Size = New Size(95, 13)
            Label54.TabIndex = 38
            Label54.Text = "Cambio EUR:  1€="
            ' 
            ' TCambioEur
            ' 
            TCambioEur.Location = New Point(389, 18)
            TCambioEur.Name = "TCambioEur"
            TCambioEur.Size = New Size(58, 20)
            TCambioEur.TabIndex = 39
            ' 
            ' CoTerceroInterno
            ' 
            CoTerceroInterno.FormattingEnabled = True
            CoTerceroInterno.Location = New Point(116, 157)
            CoTerceroInterno.Name = "CoTerceroInterno"
            CoTerceroInterno.Size = New Size(167, 21)
            CoTerceroInterno.TabIndex = 37
            ' 
            ' LTerceroInterno
            ' 
            LTerceroInterno.AutoSize = True
            LTerceroInterno.Location = New Point(17, 160)
            LTerceroInterno.Name = "LTerceroInterno"
            LTerceroInterno.Size = New Size(79, 13)
            LTerceroInterno.TabIndex = 36
            LTerceroInterno.Text = "Tercero interno"
            ' 
            ' CoComercialInterno
            ' 
            CoComercialInterno.FormattingEnabled = True
            CoComercialInterno.Location = New Point(116, 106)
            CoComercialInterno.Name = "CoComercialInterno"
            CoComercialInterno.Size = New Size(167, 21)
            CoComercialInterno.TabIndex = 35
            ' 
            ' Label49
            ' 
            Label49.AutoSize = True
            Label49.Location = New Point(17, 109)
            Label49.Name = "Label49"
            Label49.Size = New Size(88, 13)
            Label49.TabIndex = 34
            Label49.Text = "Comercial interno"
            ' 
            ' CoAgente3
            ' 
            CoAgente3.FormattingEnabled = True
            CoAgente3.Location = New Point(116, 84)
            CoAgente3.Name = "CoAgente3"
            CoAgente3.Size = New Size(167, 21)
            CoAgente3.TabIndex = 33
            ' 
            ' Label48
            ' 
            Label48.AutoSize = True
            Label48.Location = New Point(17, 87)
            Label48.Name = "Label48"
            Label48.Size = New Size(50, 13)
            Label48.TabIndex = 32
            Label48.Text = "Agente 3"
            ' 
            ' CoAgente2
            ' 
            CoAgente2.FormattingEnabled = True
            CoAgente2.Location = New Point(116, 62)
            CoAgente2.Name = "CoAgente2"
            CoAgente2.Size = New Size(167, 21)
            CoAgente2.TabIndex = 31
            ' 
            ' Label47
            ' 
            Label47.AutoSize = True
            Label47.Location = New Point(17, 65)
            Label47.Name = "Label47"
            Label47.Size = New Size(50, 13)
            Label47.TabIndex = 30
            Label47.Text = "Agente 2"
            ' 
            ' CoAgente
            ' 
            CoAgente.FormattingEnabled = True
            CoAgente.Location = New Point(116, 40)
            CoAgente.Name = "CoAgente"
            CoAgente.Size = New Size(167, 21)
            CoAgente.TabIndex = 27
            ' 
            ' Label23
            ' 
            Label23.AutoSize = True
            Label23.Location = New Point(17, 43)
            Label23.Name = "Label23"
            Label23.Size = New Size(41, 13)
            Label23.TabIndex = 26
            Label23.Text = "Agente"
            ' 
            ' CoMoneda
            ' 
            CoMoneda.DropDownStyle = ComboBoxStyle.DropDownList
            CoMoneda.FormattingEnabled = True
            CoMoneda.Location = New Point(116, 18)
            CoMoneda.Name = "CoMoneda"
            CoMoneda.Size = New Size(167, 21)
            CoMoneda.TabIndex = 25
            ' 
            ' Label5
            ' 
            Label5.AutoSize = True
            Label5.Location = New Point(17, 21)
            Label5.Name = "Label5"
            Label5.Size = New Size(46, 13)
            Label5.TabIndex = 24
            Label5.Text = "Moneda"
            ' 
            ' GroupBox4
            ' 
            GroupBox4.Controls.Add(CoTipoOperacion)
            GroupBox4.Controls.Add(Label6)
            GroupBox4.Location = New Point(194, 6)
            GroupBox4.Name = "GroupBox4"
            GroupBox4.Size = New Size(294, 73)
            GroupBox4.TabIndex = 22
            GroupBox4.TabStop = False
            GroupBox4.Text = "Impuestos"
            ' 
            ' CoTipoOperacion
            ' 
            CoTipoOperacion.FormattingEnabled = True
            CoTipoOperacion.Location = New Point(116, 22)
            CoTipoOperacion.Name = "CoTipoOperacion"
            CoTipoOperacion.Size = New Size(167, 21)
            CoTipoOperacion.TabIndex = 24
            ' 
            ' Label6
            ' 
            Label6.AutoSize = True
            Label6.Location = New Point(17, 26)
            Label6.Name = "Label6"
            Label6.Size = New Size(93, 13)
            Label6.TabIndex = 20
            Label6.Text = "Tipo de operación"
            ' 
            ' GrCondiciones
            ' 
            GrCondiciones.Controls.Add(ChNoFacturable)
            GrCondiciones.Controls.Add(ChListaArtTarifa)
            GrCondiciones.Controls.Add(ChSoloArtTarifa)
            GrCondiciones.Controls.Add(ChAplicarTasas)
            GrCondiciones.Controls.Add(GroupBox7)
            GrCondiciones.Controls.Add(CoFormaPago)
            GrCondiciones.Controls.Add(Label22)
            GrCondiciones.Controls.Add(CoTarifa)
            GrCondiciones.Controls.Add(Label9)
            GrCondiciones.Location = New Point(6, 6)
            GrCondiciones.Name = "GrCondiciones"
            GrCondiciones.Size = New Size(182, 275)
            GrCondiciones.TabIndex = 21
            GrCondiciones.TabStop = False
            GrCondiciones.Text = "Condiciones"
            ' 
            ' ChNoFacturable
            ' 
            ChNoFacturable.AutoSize = True
            ChNoFacturable.BackColor = Color.Transparent
            ChNoFacturable.Cursor = Cursors.Default
            ChNoFacturable.ForeColor = SystemColors.ControlText
            ChNoFacturable.Location = New Point(89, 252)
            ChNoFacturable.Name = "ChNoFacturable"
            ChNoFacturable.RightToLeft = RightToLeft.No
            ChNoFacturable.Size = New Size(90, 17)
            ChNoFacturable.TabIndex = 127
            ChNoFacturable.Text = "No facturable"
            ChNoFacturable.UseVisualStyleBackColor = False
            ' 
            ' ChListaArtTarifa
            ' 
            ChListaArtTarifa.AutoSize = True
            ChListaArtTarifa.Enabled = False
            ChListaArtTarifa.Location = New Point(122, 67)
            ChListaArtTarifa.Name = "ChListaArtTarifa"
            ChListaArtTarifa.Size = New Size(48, 17)
            ChListaArtTarifa.TabIndex = 50
            ChListaArtTarifa.Text = "Lista"
            ChListaArtTarifa.UseVisualStyleBackColor = True
            ' 
            ' ChSoloArtTarifa
            ' 
            ChSoloArtTarifa.AutoSize = True
            ChSoloArtTarifa.Enabled = False
            ChSoloArtTarifa.Location = New Point(9, 67)
            ChSoloArtTarifa.Name = "ChSoloArtTarifa"
            ChSoloArtTarifa.Size = New Size(88, 17)
            ChSoloArtTarifa.TabIndex = 49
            ChSoloArtTarifa.Text = "Sólo art.tarifa"
            ChSoloArtTarifa.UseVisualStyleBackColor = True
            ' 
            ' ChAplicarTasas
            ' 
            ChAplicarTasas.AutoSize = True
            ChAplicarTasas.Location = New Point(6, 252)
            ChAplicarTasas.Name = "ChAplicarTasas"
            ChAplicarTasas.Size = New Size(86, 17)
            ChAplicarTasas.TabIndex = 48
            ChAplicarTasas.Text = "Aplicar tasas"
            ChAplicarTasas.UseVisualStyleBackColor = True
            ' 
            ' GroupBox7
            ' 
            GroupBox7.Controls.Add(Label10)
            GroupBox7.Controls.Add(TDto1)
            GroupBox7.Controls.Add(Label11)
            GroupBox7.Controls.Add(TDto2)
            GroupBox7.Controls.Add(Label13)
            GroupBox7.Controls.Add(Label12)
            GroupBox7.Controls.Add(Label20)
            GroupBox7.Controls.Add(Label15)
            GroupBox7.Controls.Add(TProntoPago)
            GroupBox7.Controls.Add(TDto3)
            GroupBox7.Controls.Add(Label21)
            GroupBox7.Controls.Add(Label14)
            GroupBox7.Controls.Add(Label18)
            GroupBox7.Controls.Add(TRappel)
            GroupBox7.Controls.Add(Label19)
            GroupBox7.Location = New Point(8, 90)
            GroupBox7.Name = "GroupBox7"
            GroupBox7.Size = New Size(167, 156)
            GroupBox7.TabIndex = 47
            GroupBox7.TabStop = False
            GroupBox7.Text = "Descuentos en cabecera"
            ' 
            ' Label10
            ' 
            Label10.AutoSize = True
            Label10.Location = New Point(6, 20)
            Label10.Name = "Label10"
            Label10.Size = New Size(68, 13)
            Label10.TabIndex = 24
            Label10.Text = "Descuento 1"
            ' 
            ' TDto1
            ' 
            TDto1.Location = New Point(86, 16)
            TDto1.Name = "TDto1"
            TDto1.Size = New Size(58, 20)
            TDto1.TabIndex = 25
            ' 
            ' Label11
            ' 
            Label11.AutoSize = True
            Label11.Location = New Point(147, 19)
            Label11.Name = "Label11"
            Label11.Size = New Size(15, 13)
            Label11.TabIndex = 26
            Label11.Text = "%"
            ' 
            ' TDto2
            ' 
            TDto2.Location = New Point(86, 37)
            TDto2.Name = "TDto2"
            TDto2.Size = New Size(58, 20)
            TDto2.TabIndex = 28
            ' 
            ' Label13
            ' 
            Label13.AutoSize = True
            Label13.Location = New Point(6, 41)
            Label13.Name = "Label13"
            Label13.Size = New Size(68, 13)
            Label13.TabIndex = 27
            Label13.Text = "Descuento 2"
            ' 
            ' Label12
            ' 
            Label12.AutoSize = True
            Label12.Location = New Point(147, 40)
            Label12.Name = "Label12"
            Label12.Size = New Size(15, 13)
            Label12.TabIndex = 29
            Label12.Text = "%"
            ' 
            ' Label20
            ' 
            Label20.AutoSize = True
            Label20.Location = New Point(147, 129)
            Label20.Name = "Label20"
            Label20.Size = New Size(15, 13)
            Label20.TabIndex = 41
            Label20.Text = "%"
            ' 
            ' Label15
            ' 
            Label15.AutoSize = True
            Label15.Location = New Point(6, 62)
            Label15.Name = "Label15"
            Label15.Size = New Size(68, 13)
            Label15.TabIndex = 30
            Label15.Text = "Descuento 3"
            ' 
            ' TProntoPago
            ' 
            TProntoPago.Location = New Point(86, 126)
            TProntoPago.Name = "TProntoPago"
            TProntoPago.Size = New Size(58, 20)
            TProntoPago.TabIndex = 40
            ' 
            ' TDto3
            ' 
            TDto3.Location = New Point(86, 58)
            TDto3.Name = "TDto3"
            TDto3.Size = New Size(58, 20)
            TDto3.TabIndex = 31
            ' 
            ' Label21
            ' 
            Label21.AutoSize = True
            Label21.Location = New Point(6, 130)
            Label21.Name = "Label21"
            Label21.Size = New Size(65, 13)
            Label21.TabIndex = 39
            Label21.Text = "Pronto pago"
            ' 
            ' Label14
            ' 
            Label14.AutoSize = True
            Label14.Location = New Point(147, 61)
            Label14.Name = "Label14"
            Label14.Size = New Size(15, 13)
            Label14.TabIndex = 32
            Label14.Text = "%"
            ' 
            ' Label18
            ' 
            Label18.AutoSize = True
            Label18.Location = New Point(147, 96)
            Label18.Name = "Label18"
            Label18.Size = New Size(15, 13)
            Label18.TabIndex = 38
            Label18.Text = "%"
            ' 
            ' TRappel
            ' 
            TRappel.Location = New Point(86, 93)
            TRappel.Name = "TRappel"
            TRappel.Size = New Size(58, 20)
            TRappel.TabIndex = 37
            ' 
            ' Label19
            ' 
            Label19.AutoSize = True
            Label19.Location = New Point(7, 96)
            Label19.Name = "Label19"
            Label19.Size = New Size(41, 13)
            Label19.TabIndex = 36
            Label19.Text = "Rappel"
            ' 
            ' CoFormaPago
            ' 
            CoFormaPago.FormattingEnabled = True
            CoFormaPago.Location = New Point(78, 18)
            CoFormaPago.Name = "CoFormaPago"
            CoFormaPago.Size = New Size(98, 21)
            CoFormaPago.TabIndex = 43
            ' 
            ' Label22
            ' 
            Label22.AutoSize = True
            Label22.Location = New Point(6, 22)
            Label22.Name = "Label22"
            Label22.Size = New Size(63, 13)
            Label22.TabIndex = 42
            Label22.Text = "Forma pago"
            ' 
            ' CoTarifa
            ' 
            CoTarifa.FormattingEnabled = True
            CoTarifa.Location = New Point(78, 40)
            CoTarifa.Name = "CoTarifa"
            CoTarifa.Size = New Size(98, 21)
            CoTarifa.TabIndex = 23
            ' 
            ' Label9
            ' 
            Label9.AutoSize = True
            Label9.Location = New Point(6, 43)
            Label9.Name = "Label9"
            Label9.Size = New Size(34, 13)
            Label9.TabIndex = 22
            Label9.Text = "Tarifa"
            ' 
            ' TabLineas
            ' 
            TabLineas.Controls.Add(BVinculosArticulo)
            TabLineas.Controls.Add(BGenerarLineas)
            TabLineas.Controls.Add(LUltPrecio)
            TabLineas.Controls.Add(LUltimoPrecio)
            TabLineas.Controls.Add(ChRecientes)
            TabLineas.Controls.Add(SplitCLineas)
            TabLineas.Controls.Add(BLinOpciones)
            TabLineas.Controls.Add(Label2)
            TabLineas.Controls.Add(CoBusquedaArticulos)
            TabLineas.Controls.Add(BUltimosPrecios)
            TabLineas.Location = New Point(4, 22)
            TabLineas.Name = "TabLineas"
            TabLineas.Padding = New Padding(3)
            TabLineas.Size = New Size(754, 266)
            TabLineas.TabIndex = 1
            TabLineas.Text = "Líneas"
            TabLineas.UseVisualStyleBackColor = True
            ' 
            ' BVinculosArticulo
            ' 
            BVinculosArticulo.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            BVinculosArticulo.Image = My.Resources.Imagenes.link
            BVinculosArticulo.Location = New Point(293, 2)
            BVinculosArticulo.Name = "BVinculosArticulo"
            BVinculosArticulo.Size = New Size(33, 23)
            BVinculosArticulo.TabIndex = 121
            BVinculosArticulo.UseVisualStyleBackColor = True
            BVinculosArticulo.Visible = False
            ' 
            ' BGenerarLineas
            ' 
            BGenerarLineas.ContextMenuStrip = ContextMenuLineasOpciones
            BGenerarLineas.Location = New Point(71, 2)
            BGenerarLineas.Name = "BGenerarLineas"
            BGenerarLineas.Size = New Size(86, 23)
            BGenerarLineas.TabIndex = 27
            BGenerarLineas.TabStop = False
            BGenerarLineas.Text = "Generar líneas"
            ToolTip1.SetToolTip(BGenerarLineas, "Campos visibles")
            BGenerarLineas.UseVisualStyleBackColor = True
            ' 
            ' ContextMenuLineasOpciones
            ' 
            ContextMenuLineasOpciones.Items.AddRange(New ToolStripItem() {LinActivarBusquedaMenuItem, ToolStripSeparator12, LinPermitirEdicionConceptoMenuItem, LinPermitirEdicionEstadoMenuItem, LinPermitirEdicionPrecioMenuItem, ToolStripSeparator11, LinPreguntarPrecioSiEsCeroMenuItem, VisualizarUltimoPrecioMenuItem})
            ContextMenuLineasOpciones.Name = "ContextMenuLineasOpciones"
            ContextMenuLineasOpciones.Size = New Size(319, 148)
            ' 
            ' LinActivarBusquedaMenuItem
            ' 
            LinActivarBusquedaMenuItem.CheckOnClick = True
            LinActivarBusquedaMenuItem.Name = "LinActivarBusquedaMenuItem"
            LinActivarBusquedaMenuItem.Size = New Size(318, 22)
            LinActivarBusquedaMenuItem.Text = "Activar búsqueda automática"
            ' 
            ' ToolStripSeparator12
            ' 
            ToolStripSeparator12.Name = "ToolStripSeparator12"
            ToolStripSeparator12.Size = New Size(315, 6)
            ' 
            ' LinPermitirEdicionConceptoMenuItem
            ' 
            LinPermitirEdicionConceptoMenuItem.CheckOnClick = True
            LinPermitirEdicionConceptoMenuItem.Name = "LinPermitirEdicionConceptoMenuItem"
            LinPermitirEdicionConceptoMenuItem.Size = New Size(318, 22)
            LinPermitirEdicionConceptoMenuItem.Text = "Permitir edición directa de la descripción"
            ' 
            ' LinPermitirEdicionEstadoMenuItem
            ' 
            LinPermitirEdicionEstadoMenuItem.CheckOnClick = True
            LinPermitirEdicionEstadoMenuItem.Name = "LinPermitirEdicionEstadoMenuItem"
            LinPermitirEdicionEstadoMenuItem.Size = New Size(318, 22)
            LinPermitirEdicionEstadoMenuItem.Text = "Permitir edición directa del estado"
            ' 
            ' LinPermitirEdicionPrecioMenuItem
            ' 
            LinPermitirEdicionPrecioMenuItem.CheckOnClick = True
            LinPermitirEdicionPrecioMenuItem.Name = "LinPermitirEdicionPrecioMenuItem"
            LinPermitirEdicionPrecioMenuItem.Size = New Size(318, 22)
            LinPermitirEdicionPrecioMenuItem.Text = "Permitir edición directa del precio"
            ' 
            ' ToolStripSeparator11
            ' 
            ToolStripSeparator11.Name = "ToolStripSeparator11"
            ToolStripSeparator11.Size = New Size(315, 6)
            ' 
            ' LinPreguntarPrecioSiEsCeroMenuItem
            ' 
            LinPreguntarPrecioSiEsCeroMenuItem.Checked = True
            LinPreguntarPrecioSiEsCeroMenuItem.CheckOnClick = True
            LinPreguntarPrecioSiEsCeroMenuItem.CheckState = CheckState.Checked
            LinPreguntarPrecioSiEsCeroMenuItem.Name = "LinPreguntarPrecioSiEsCeroMenuItem"
            LinPreguntarPrecioSiEsCeroMenuItem.Size = New Size(318, 22)
            LinPreguntarPrecioSiEsCeroMenuItem.Text = "Preguntar precio si es cero, al cambiar de línea"
            ' 
            ' VisualizarUltimoPrecioMenuItem
            ' 
            VisualizarUltimoPrecioMenuItem.Checked = True
            VisualizarUltimoPrecioMenuItem.CheckOnClick = True
            VisualizarUltimoPrecioMenuItem.CheckState = CheckState.Checked
            VisualizarUltimoPrecioMenuItem.Name = "VisualizarUltimoPrecioMenuItem"
            VisualizarUltimoPrecioMenuItem.Size = New Size(318, 22)
            VisualizarUltimoPrecioMenuItem.Text = "Visualizar siempre el último precio del cliente "
            ' 
            ' LUltPrecio
            ' 
            LUltPrecio.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            LUltPrecio.AutoSize = True
            LUltPrecio.ContextMenuStrip = ContextMenuUltimosPrecios
            LUltPrecio.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            LUltPrecio.ForeColor = Color.DarkBlue
            LUltPrecio.Location = New Point(195, 7)
            LUltPrecio.Name = "LUltPrecio"
            LUltPrecio.Size = New Size(32, 13)
            LUltPrecio.TabIndex = 25
            LUltPrecio.Text = "0.00"
            ToolTip1.SetToolTip(LUltPrecio, "Último precio centro / Último precio cliente")
            LUltPrecio.Visible = False
            ' 
            ' ContextMenuUltimosPrecios
            ' 
            ContextMenuUltimosPrecios.Items.AddRange(New ToolStripItem() {UltimosPreciosClienteCentroMenuItem, UltimosPreciosClienteMenuItem, UltimosPreciosArticuloMenuItem})
            ContextMenuUltimosPrecios.Name = "ContextMenuUltimosPrecios"
            ContextMenuUltimosPrecios.Size = New Size(426, 70)
            ' 
            ' UltimosPreciosClienteCentroMenuItem
            ' 
            UltimosPreciosClienteCentroMenuItem.Name = "UltimosPreciosClienteCentroMenuItem"
            UltimosPreciosClienteCentroMenuItem.Size = New Size(425, 22)
            UltimosPreciosClienteCentroMenuItem.Text = "Últimos precios del artículo actual, para el cliente y el centro actual"
            ' 
            ' UltimosPreciosClienteMenuItem
            ' 
            UltimosPreciosClienteMenuItem.Name = "UltimosPreciosClienteMenuItem"
            UltimosPreciosClienteMenuItem.Size = New Size(425, 22)
            UltimosPreciosClienteMenuItem.Text = "Últimos precios del artículo actual, para el cliente actual"
            ' 
            ' UltimosPreciosArticuloMenuItem
            ' 
            UltimosPreciosArticuloMenuItem.Name = "UltimosPreciosArticuloMenuItem"
            UltimosPreciosArticuloMenuItem.Size = New Size(425, 22)
            UltimosPreciosArticuloMenuItem.Text = "Últimos precios del artículo actual, para cualquier cliente"
            ' 
            ' LUltimoPrecio
            ' 
            LUltimoPrecio.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            LUltimoPrecio.AutoSize = True
            LUltimoPrecio.ContextMenuStrip = ContextMenuUltimosPrecios
            LUltimoPrecio.Location = New Point(125, 7)
            LUltimoPrecio.Name = "LUltimoPrecio"
            LUltimoPrecio.Size = New Size(74, 13)
            LUltimoPrecio.TabIndex = 24
            LUltimoPrecio.Text = "Último precio: "
            LUltimoPrecio.Visible = False
            ' 
            ' ChRecientes
            ' 
            ChRecientes.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            ChRecientes.Appearance = Appearance.Button
            ChRecientes.AutoSize = True
            ChRecientes.ContextMenuStrip = ContextMenuTipicos
            ChRecientes.Location = New Point(642, 2)
            ChRecientes.Name = "ChRecientes"
            ChRecientes.Size = New Size(65, 23)
            ChRecientes.TabIndex = 23
            ChRecientes.Text = "Recientes"
            ToolTip1.SetToolTip(ChRecientes, "Búsqueda por artículos recientes del tercero")
            ChRecientes.UseVisualStyleBackColor = True
            ' 
            ' ContextMenuTipicos
            ' 
            ContextMenuTipicos.Items.AddRange(New ToolStripItem() {TipicosDiasCalculoMenuItem, TipicosCalculadosMenuItem, TipicosVerPrecios, ToolStripSeparator10, TipicosCargarPanelMenuItem})
            ContextMenuTipicos.Name = "ContextMenuStrip1"
            ContextMenuTipicos.Size = New Size(299, 98)
            ' 
            ' TipicosDiasCalculoMenuItem
            ' 
            TipicosDiasCalculoMenuItem.Name = "TipicosDiasCalculoMenuItem"
            TipicosDiasCalculoMenuItem.Size = New Size(298, 22)
            TipicosDiasCalculoMenuItem.Text = "Días de cálculo: 60"
            ' 
            ' TipicosCalculadosMenuItem
            ' 
            TipicosCalculadosMenuItem.CheckOnClick = True
            TipicosCalculadosMenuItem.Name = "TipicosCalculadosMenuItem"
            TipicosCalculadosMenuItem.Size = New Size(298, 22)
            TipicosCalculadosMenuItem.Text = "Mostrar los artículos típicos calculados"
            ' 
            ' TipicosVerPrecios
            ' 
            TipicosVerPrecios.CheckOnClick = True
            TipicosVerPrecios.Name = "TipicosVerPrecios"
            TipicosVerPrecios.Size = New Size(298, 22)
            TipicosVerPrecios.Text = "Ver precios"
            ' 
            ' ToolStripSeparator10
            ' 
            ToolStripSeparator10.Name = "ToolStripSeparator10"
            ToolStripSeparator10.Size = New Size(295, 6)
            ' 
            ' TipicosCargarPanelMenuItem
            ' 
            TipicosCargarPanelMenuItem.CheckOnClick = True
            TipicosCargarPanelMenuItem.Name = "TipicosCargarPanelMenuItem"
            TipicosCargarPanelMenuItem.Size = New Size(298, 22)
            TipicosCargarPanelMenuItem.Text = "Abrir panel de artículos típicos por defecto"
            ' 
            ' SplitCLineas
            ' 
            SplitCLineas.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            SplitCLineas.Location = New Point(3, 28)
            SplitCLineas.Name = "SplitCLineas"
            ' 
            ' SplitCLineas.Panel1
            ' 
            SplitCLineas.Panel1.Controls.Add(StrGrLineas)
            ' 
            ' SplitCLineas.Panel2
            ' 
            SplitCLineas.Panel2.Controls.Add(ListaArtTipicos)
            SplitCLineas.Size = New Size(704, 256)
            SplitCLineas.SplitterDistance = 561
            SplitCLineas.TabIndex = 22
            ' 
            ' StrGrLineas
            ' 
            StrGrLineas.AlPulsarEnterDesplazarCursorHaciaAbajo = False
            StrGrLineas.Location = New Point(3, 3)
            StrGrLineas.MostrarPanelInferior = False
            StrGrLineas.MostrarPanelSuperior = False
            StrGrLineas.Name = "StrGrLineas"
            StrGrLineas.PieActualizacionAutomatica = False
            StrGrLineas.Size = New Size(298, 148)
            StrGrLineas.TabIndex = 16
            ' 
            ' ListaArtTipicos
            ' 
            ListaArtTipicos.Font = New Font("Courier New", 8.25F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
            ListaArtTipicos.FormattingEnabled = True
            ListaArtTipicos.ItemHeight = 14
            ListaArtTipicos.Location = New Point(3, 3)
            ListaArtTipicos.Name = "ListaArtTipicos"
            ListaArtTipicos.Size = New Size(120, 88)
            ListaArtTipicos.TabIndex = 24
            ' 
            ' BLinOpciones
            ' 
            BLinOpciones.ContextMenuStrip = ContextMenuLineasOpciones
            BLinOpciones.Location = New Point(3, 2)
            BLinOpciones.Name = "BLinOpciones"
            BLinOpciones.Size = New Size(62, 23)
            BLinOpciones.TabIndex = 21
            BLinOpciones.TabStop = False
            BLinOpciones.Text = "Opciones"
            ToolTip1.SetToolTip(BLinOpciones, "Campos visibles")
            BLinOpciones.UseVisualStyleBackColor = True
            ' 
            ' Label2
            ' 
            Label2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            Label2.AutoSize = True
            Label2.Location = New Point(332, 7)
            Label2.Name = "Label2"
            Label2.Size = New Size(114, 13)
            Label2.TabIndex = 19
            Label2.Text = "Busqueda de artículos"
            ' 
            ' CoBusquedaArticulos
            ' 
            CoBusquedaArticulos.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            CoBusquedaArticulos.DropDownStyle = ComboBoxStyle.DropDownList
            CoBusquedaArticulos.FormattingEnabled = True
            CoBusquedaArticulos.Location = New Point(448, 4)
            CoBusquedaArticulos.Name = "CoBusquedaArticulos"
            CoBusquedaArticulos.Size = New Size(173, 21)
            CoBusquedaArticulos.TabIndex = 17
            CoBusquedaArticulos.TabStop = False
            ' 
            ' BUltimosPrecios
            ' 
            BUltimosPrecios.Anchor = AnchorStyles.Top Or AnchorStyles.Right
            BUltimosPrecios.ContextMenuStrip = ContextMenuUltimosPrecios
            BUltimosPrecios.Location = New Point(188, 2)
            BUltimosPrecios.Name = "BUltimosPrecios"
            BUltimosPrecios.Size = New Size(99, 23)
            BUltimosPrecios.TabIndex = 26
            BUltimosPrecios.TabStop = False
            BUltimosPrecios.Text = "Últimos precios"
            ToolTip1.SetToolTip(BUltimosPrecios, "Últimos precios en albaranes")
            BUltimosPrecios.UseVisualStyleBackColor = True
            ' 
            ' TabResumen
            ' 
            TabResumen.Controls.Add(GroupBox6)
            TabResumen.Controls.Add(StrGrResumen)
            TabResumen.Location = New Point(4, 22)
            TabResumen.Name = "TabResumen"
            TabResumen.Size = New Size(754, 266)
            TabResumen.TabIndex = 2
            TabResumen.Text = "Resumen"
            TabResumen.UseVisualStyleBackColor = True
            ' 
            ' GroupBox6
            ' 
            GroupBox6.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
            GroupBox6.Controls.Add(GrTotalesEur)
            GroupBox6.Controls.Add(GrTotales)
            GroupBox6.Controls.Add(GroupBox3)
            GroupBox6.Controls.Add(TTotalKgs)
            GroupBox6.Controls.Add(Label16)
            GroupBox6.Controls.Add(TTotalUds)
            GroupBox6.Controls.Add(Label17)
            GroupBox6.Controls.Add(TTotalCajas)
            GroupBox6.Controls.Add(Label29)
            GroupBox6.Controls.Add(TTotalPalets)
            GroupBox6.Controls.Add(Label28)
            GroupBox6.Controls.Add(TTotalBultos)
            GroupBox6.Controls.Add(Label27)
            GroupBox6.Location = New Point(3, 3)
            GroupBox6.Name = "GroupBox6"
            GroupBox6.Size = New Size(704, 148)
            GroupBox6.TabIndex = 17
            GroupBox6.TabStop = False
            GroupBox6.Text = "Totales"
            ' 
            ' GrTotalesEur
            ' 
            GrTotalesEur.Controls.Add(Label67)
            GrTotalesEur.Controls.Add(Label66)
            GrTotalesEur.Controls.Add(Label65)
            GrTotalesEur.Controls.Add(Label64)
            GrTotalesEur.Controls.Add(Label63)
            GrTotalesEur.Controls.Add(Label53)
            GrTotalesEur.Controls.Add(LBaseEur)
            GrTotalesEur.Controls.Add(Label55)
            GrTotalesEur.Controls.Add(LIrpfEur)
            GrTotalesEur.Controls.Add(Label57)
            GrTotalesEur.Controls.Add(LIvaEur)
            GrTotalesEur.Controls.Add(LTotalEur)
            GrTotalesEur.Controls.Add(Label60)
            GrTotalesEur.Controls.Add(Label61)
            GrTotalesEur.Controls.Add(LReEur)
            GrTotalesEur.Location = New Point(517, 13)
            GrTotalesEur.Name = "GrTotalesEur"
            GrTotalesEur.Size = New Size(170, 129)
            GrTotalesEur.TabIndex = 41
            GrTotalesEur.TabStop = False
            GrTotalesEur.Text = "Totales €"
            ' 
            ' Label67
            ' 
            Label67.AutoSize = True
            Label67.Location = New Point(146, 101)
            Label67.Name = "Label67"
            Label67.Size = New Size(13, 13)
            Label67.TabIndex = 39
            Label67.Text = "€"
            ' 
            ' Label66
            ' 
            Label66.AutoSize = True
            Label66.Location = New Point(146, 81)
            Label66.Name = "Label66"
            Label66.Size = New Size(13, 13)
            Label66.TabIndex = 38
            Label66.Text = "€"
            ' 
            ' Label65
            ' 
            Label65.AutoSize = True
            Label65.Location = New Point(146, 61)
            Label65.Name = "Label65"
            Label65.Size = New Size(13, 13)
            Label65.TabIndex = 37
            Label65.Text = "€"
            ' 
            ' Label64
            ' 
            Label64.AutoSize = True
            Label64.Location = New Point(146, 41)
            Label64.Name = "Label64"
            Label64.Size = New Size(13, 13)
            Label64.TabIndex = 36
            Label64.Text = "€"
            ' 
            ' Label63
            ' 
            Label63.AutoSize = True
            Label63.Location = New Point(146, 21)
            Label63.Name = "Label63"
            Label63.Size = New Size(13, 13)
            Label63.TabIndex = 35
            Label63.Text = "€"
            ' 
            ' Label53
            ' 
            Label53.AutoSize = True
            Label53.Location = New Point(6, 21)
            Label53.Name = "Label53"
            Label53.Size = New Size(31, 13)
            Label53.TabIndex = 25
            Label53.Text = "Base"
            ' 
            ' LBaseEur
            ' 
            LBaseEur.BorderStyle = BorderStyle.Fixed3D
            LBaseEur.Location = New Point(43, 17)
            LBaseEur.Name = "LBaseEur"
            LBaseEur.Size = New Size(101, 20)
            LBaseEur.TabIndex = 26
            LBaseEur.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' Label55
            ' 
            Label55.AutoSize = True
            Label55.Location = New Point(6, 41)
            Label55.Name = "Label55"
            Label55.Size = New Size(22, 13)
            Label55.TabIndex = 27
            Label55.Text = "Irpf"
            ' 
            ' LIrpfEur
            ' 
            LIrpfEur.BorderStyle = BorderStyle.Fixed3D
            LIrpfEur.Location = New Point(43, 37)
            LIrpfEur.Name = "LIrpfEur"
            LIrpfEur.Size = New Size(101, 20)
            LIrpfEur.TabIndex = 28
            LIrpfEur.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' Label57
            ' 
            Label57.AutoSize = True
            Label57.Location = New Point(6, 61)
            Label57.Name = "Label57"
            Label57.Size = New Size(22, 13)
            Label57.TabIndex = 29
            Label57.Text = "Iva"
            ' 
            ' LIvaEur
            ' 
            LIvaEur.BorderStyle = BorderStyle.Fixed3D
            LIvaEur.Location = New Point(43, 57)
            LIvaEur.Name = "LIvaEur"
            LIvaEur.Size = New Size(101, 20)
            LIvaEur.TabIndex = 30
            LIvaEur.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' LTotalEur
            ' 
            LTotalEur.BorderStyle = BorderStyle.Fixed3D
            LTotalEur.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
            LTotalEur.Location = New Point(43, 97)
            LTotalEur.Name = "LTotalEur"
            LTotalEur.Size = New Size(101, 20)
            LTotalEur.TabIndex = 34
            LTotalEur.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' Label60
            ' 
            Label60.AutoSize = True
            Label60.Location = New Point(6, 81)
            Label60.Name = "Label60"
            Label60.Size = New Size(27, 13)
            Label60.TabIndex = 31
            Label60.Text = "R.e."
            ' 
            ' Label61
            ' 
            Label61.AutoSize = True
            Label61.Location = New Point(6, 101)
            Label61.Name = "Label61"
            Label61.Size = New Size(31, 13)
            Label61.TabIndex = 33
            Label61.Text = "Total"
            ' 
            ' LReEur
            ' 
            LReEur.BorderStyle = BorderStyle.Fixed3D
            LReEur.Location = New Point(43, 77)
            LReEur.Name = "LReEur"
            LReEur.Size = New Size(101, 20)
            LReEur.TabIndex = 32
            LReEur.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' GrTotales
            ' 
            GrTotales.Controls.Add(Label30)
            GrTotales.Controls.Add(LBase)
            GrTotales.Controls.Add(Label31)
            GrTotales.Controls.Add(LIrpf)
            GrTotales.Controls.Add(Label34)
            GrTotales.Controls.Add(LIva)
            GrTotales.Controls.Add(LTotal)
            GrTotales.Controls.Add(Label36)
            GrTotales.Controls.Add(Label38)
            GrTotales.Controls.Add(LRe)
            GrTotales.Location = New Point(343, 13)
            GrTotales.Name = "GrTotales"
            GrTotales.Size = New Size(169, 129)
            GrTotales.TabIndex = 40
            GrTotales.TabStop = False
            GrTotales.Text = "Totales"
            GrTotales.Visible = False
            ' 
            ' Label30
            ' 
            Label30.AutoSize = True
            Label30.Location = New Point(6, 21)
            Label30.Name = "Label30"
            Label30.Size = New Size(31, 13)
            Label30.TabIndex = 25
            Label30.Text = "Base"
            ' 
            ' LBase
            ' 
            LBase.BorderStyle = BorderStyle.Fixed3D
            LBase.Location = New Point(43, 17)
            LBase.Name = "LBase"
            LBase.Size = New Size(101, 20)
            LBase.TabIndex = 26
            LBase.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' Label31
            ' 
            Label31.AutoSize = True
            Label31.Location = New Point(6, 41)
            Label31.Name = "Label31"
            Label31.Size = New Size(22, 13)
            Label31.TabIndex = 27
            Label31.Text = "Irpf"
            ' 
            ' LIrpf
            ' 
            LIrpf.BorderStyle = BorderStyle.Fixed3D
            LIrpf.Location = New Point(43, 37)
            LIrpf.Name = "LIrpf"
            LIrpf.Size = New Size(101, 20)
            LIrpf.TabIndex = 28
            LIrpf.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' Label34
            ' 
            Label34.AutoSize = True
            Label34.Location = New Point(6, 61)
            Label34.Name = "Label34"
            Label34.Size = New Size(22, 13)
            Label34.TabIndex = 29
            Label34.Text = "Iva"
            ' 
            ' LIva
            ' 
            LIva.BorderStyle = BorderStyle.Fixed3D
            LIva.Location = New Point(43, 57)
            LIva.Name = "LIva"
            LIva.Size = New Size(101, 20)
            LIva.TabIndex = 30
            LIva.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' LTotal
            ' 
            LTotal.BorderStyle = BorderStyle.Fixed3D
            LTotal.Location = New Point(43, 97)
            LTotal.Name = "LTotal"
            LTotal.Size = New Size(101, 20)
            LTotal.TabIndex = 34
            LTotal.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' Label36
            ' 
            Label36.AutoSize = True
            Label36.Location = New Point(6, 81)
            Label36.Name = "Label36"
            Label36.Size = New Size(27, 13)
            Label36.TabIndex = 31
            Label36.Text = "R.e."
            ' 
            ' Label38
            ' 
            Label38.AutoSize = True
            Label38.Location = New Point(6, 101)
            Label38.Name = "Label38"
            Label38.Size = New Size(31, 13)
            Label38.TabIndex = 33
            Label38.Text = "Total"
            ' 
            ' LRe
            ' 
            LRe.BorderStyle = BorderStyle.Fixed3D
            LRe.Location = New Point(43, 77)
            LRe.Name = "LRe"
            LRe.Size = New Size(101, 20)
            LRe.TabIndex = 32
            LRe.TextAlign = ContentAlignment.MiddleRight
            ' 
            ' GroupBox3
            ' 
            GroupBox3.Controls.Add(Label7)
            GroupBox3.Controls.Add(Label4)
            GroupBox3.Controls.Add(TIdSubclaveIrpf)
            GroupBox3.Controls.Add(TIdClaveIrpf)
            GroupBox3.Controls.Add(TSubclaveIrpf)
            GroupBox3.Controls.Add(TClaveIrpf)
            GroupBox3.Controls.Add(TTipoIrpf)
            GroupBox3.Controls.Add(Label52)
            GroupBox3.Controls.Add(TBaseIrpf)
            GroupBox3.Controls.Add(Label51)
            GroupBox3.Controls.Add(TPorcIrpf)
            GroupBox3.Controls.Add(Label50)
            GroupBox3.Location = New Point(190, 13)
            GroupBox3.Name = "GroupBox3"
            GroupBox3.Size = New Size(135, 122)
            GroupBox3.TabIndex = 39
            GroupBox3.TabStop = False
            GroupBox3.Text = "IRPF"
            ' 
            ' Label7
            ' 
            Label7.AutoSize = True
            Label7.Location = New Point(2, 87)
            Label7.Name = "Label7"
            Label7.Size = New Size(34, 13)
            Label7.TabIndex = 32
            Label7.Text = "Clave"
            Label7.Visible = False
            ' 
            ' Label4
            ' 
            Label4.AutoSize = True
            Label4.Location = New Point(2, 62)
            Label4.Name = "Label4"
            Label4.Size = New Size(46, 13)
            Label4.TabIndex = 31
            Label4.Text = "Tipo Irpf"
            Label4.Visible = False
            ' 
            ' TIdSubclaveIrpf
            ' 
            TIdSubclaveIrpf.AcceptsReturn = True
            TIdSubclaveIrpf.BackColor = SystemColors.Window
            TIdSubclaveIrpf.Cursor = Cursors.IBeam
            TIdSubclaveIrpf.Enabled = False
            TIdSubclaveIrpf.ForeColor = SystemColors.WindowText
            TIdSubclaveIrpf.Location = New Point(90, 92)
            TIdSubclaveIrpf.MaxLength = 0
            TIdSubclaveIrpf.Name = "TIdSubclaveIrpf"
            TIdSubclaveIrpf.RightToLeft = RightToLeft.No
            TIdSubclaveIrpf.Size = New Size(26, 20)
            TIdSubclaveIrpf.TabIndex = 30
            TIdSubclaveIrpf.Tag = "T.IdSubclaveIrpf"
            TIdSubclaveIrpf.Visible = False
            ' 
            ' TIdClaveIrpf
            ' 
            TIdClaveIrpf.AcceptsReturn = True
            TIdClaveIrpf.BackColor = SystemColors.Window
            TIdClaveIrpf.Cursor = Cursors.IBeam
            TIdClaveIrpf.Enabled = False
            TIdClaveIrpf.ForeColor = SystemColors.WindowText
            TIdClaveIrpf.Location = New Point(58, 92)
            TIdClaveIrpf.MaxLength = 0
            TIdClaveIrpf.Name = "TIdClaveIrpf"
            TIdClaveIrpf.RightToLeft = RightToLeft.No
            TIdClaveIrpf.Size = New Size(26, 20)
            TIdClaveIrpf.TabIndex = 29
            TIdClaveIrpf.Tag = "T.IdClaveIrpf"
            TIdClaveIrpf.Visible = False
            ' 
            ' TSubclaveIrpf
            ' 
            TSubclaveIrpf.AcceptsReturn = True
            TSubclaveIrpf.BackColor = SystemColors.Window
            TSubclaveIrpf.Cursor = Cursors.IBeam
            TSubclaveIrpf.Enabled = False
            TSubclaveIrpf.ForeColor = SystemColors.WindowText
            TSubclaveIrpf.Location = New Point(90, 84)
            TSubclaveIrpf.MaxLength = 0
            TSubclaveIrpf.Name = "TSubclaveIrpf"
            TSubclaveIrpf.RightToLeft = RightToLeft.No
            TSubclaveIrpf.Size = New Size(26, 20)
            TSubclaveIrpf.TabIndex = 28
            TSubclaveIrpf.Tag = ""
            TSubclaveIrpf.Visible = False
            ' 
            ' TClaveIrpf
            ' 
            TClaveIrpf.AcceptsReturn = True
            TClaveIrpf.BackColor = SystemColors.Window
            TClaveIrpf.Cursor = Cursors.IBeam
            TClaveIrpf.Enabled = False
            TClaveIrpf.ForeColor = SystemColors.WindowText
            TClaveIrpf.Location = New Point(58, 84)
            TClaveIrpf.MaxLength = 0
            TClaveIrpf.Name = "TClaveIrpf"
            TClaveIrpf.RightToLeft = RightToLeft.No
            TClaveIrpf.Size = New Size(26, 20)
            TClaveIrpf.TabIndex = 27
            TClaveIrpf.Tag = ""
            TClaveIrpf.Visible = False
            ' 
            ' TTipoIrpf
            ' 
            TTipoIrpf.AcceptsReturn = True
            TTipoIrpf.BackColor = SystemColors.Window
            TTipoIrpf.Cursor = Cursors.IBeam
            TTipoIrpf.ForeColor = SystemColors.WindowText
            TTipoIrpf.Location = New Point(58, 59)
            TTipoIrpf.MaxLength = 0
            TTipoIrpf.Name = "TTipoIrpf"
            TTipoIrpf.RightToLeft = RightToLeft.No
            TTipoIrpf.Size = New Size(54, 20)
            TTipoIrpf.TabIndex = 26
            TTipoIrpf.Tag = "T.TipoIrpf"
            TTipoIrpf.Visible = False
            ' 
            ' Label52
            ' 
            Label52.AutoSize = True
            Label52.Location = New Point(113, 17)
            Label52.Name = "Label52"
            Label52.Size = New Size(15, 13)
            Label52.TabIndex = 25
            Label52.Text = "%"
            ' 
            ' TBaseIrpf
            ' 
            TBaseIrpf.Enabled = False
            TBaseIrpf.Location = New Point(58, 35)
            TBaseIrpf.Name = "TBaseIrpf"
            TBaseIrpf.Size = New Size(72, 20)
            TBaseIrpf.TabIndex = 24
            ' 
            ' Label51
            ' 
            Label51.AutoSize = True
            Label51.Location = New Point(4, 38)
            Label51.Name = "Label51"
            Label51.Size = New Size(49, 13)
            Label51.TabIndex = 23
            Label51.Text = "Base Irpf"
            ' 
            ' TPorcIrpf
            ' 
            TPorcIrpf.Location = New Point(58, 14)
            TPorcIrpf.Name = "TPorcIrpf"
            TPorcIrpf.Size = New Size(54, 20)
            TPorcIrpf.TabIndex = 22
            ' 
            ' Label50
            ' 
            Label50.AutoSize = True
            Label50.Location = New Point(3, 17)
            Label50.Name = "Label50"
            Label50.Size = New Size(56, 13)
            Label50.TabIndex = 21
            Label50.Text = "Retención"
            ' 
            ' TTotalKgs
            ' 
            TTotalKgs.Location = New Point(76, 115)
            TTotalKgs.Name = "TTotalKgs"
            TTotalKgs.Size = New Size(72, 20)
            TTotalKgs.TabIndex = 38
            ' 
            ' Label16
            ' 
            Label16.AutoSize = True
            Label16.Location = New Point(22, 118)
            Label16.Name = "Label16"
            Label16.Size = New Size(51, 13)
            Label16.TabIndex = 37
            Label16.Text = "Total kgs"
            ' 
            ' TTotalUds
            ' 
            TTotalUds.Location = New Point(76, 94)
            TTotalUds.Name = "TTotalUds"
            TTotalUds.Size = New Size(72, 20)
            TTotalUds.TabIndex = 36
            ' 
            ' Label17
            ' 
            Label17.AutoSize = True
            Label17.Location = New Point(22, 97)
            Label17.Name = "Label17"
            Label17.Size = New Size(51, 13)
            Label17.TabIndex = 35
            Label17.Text = "Total uds"
            ' 
            ' TTotalCajas
            ' 
            TTotalCajas.Location = New Point(76, 65)
            TTotalCajas.Name = "TTotalCajas"
            TTotalCajas.Size = New Size(72, 20)
            TTotalCajas.TabIndex = 24
            ' 
            ' Label29
            ' 
            Label29.AutoSize = True
            Label29.Location = New Point(8, 68)
            Label29.Name = "Label29"
            Label29.Size = New Size(59, 13)
            Label29.TabIndex = 23
            Label29.Text = "Total cajas"
            ' 
            ' TTotalPalets
            ' 
            TTotalPalets.Location = New Point(76, 44)
            TTotalPalets.Name = "TTotalPalets"
            TTotalPalets.Size = New Size(72, 20)
            TTotalPalets.TabIndex = 22
            ' 
            ' Label28
            ' 
            Label28.AutoSize = True
            Label28.Location = New Point(8, 47)
            Label28.Name = "Label28"
            Label28.Size = New Size(62, 13)
            Label28.TabIndex = 21
            Label28.Text = "Total palets"
            ' 
            ' TTotalBultos
            ' 
            TTotalBultos.Location = New Point(76, 23)
            TTotalBultos.Name = "TTotalBultos"
            TTotalBultos.Size = New Size(72, 20)
            TTotalBultos.TabIndex = 20
            ' 
            ' Label27
            ' 
            Label27.AutoSize = True
            Label27.Location = New Point(8, 26)
            Label27.Name = "Label27"
            Label27.Size = New Size(62, 13)
            Label27.TabIndex = 0
            Label27.Text = "Total bultos"
            ' 
            ' StrGrResumen
            ' 
            StrGrResumen.AlPulsarEnterDesplazarCursorHaciaAbajo = False
            StrGrResumen.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            StrGrResumen.Location = New Point(3, 157)
            StrGrResumen.MostrarPanelInferior = False
            StrGrResumen.MostrarPanelSuperior = False
            StrGrResumen.Name = "StrGrResumen"
            StrGrResumen.PieActualizacionAutomatica = False
            StrGrResumen.Size = New Size(704, 127)
            StrGrResumen.TabIndex = 16
            StrGrResumen.TabStop = False
            ' 
            ' TabDetalle
            ' 
            TabDetalle.Controls.Add(StrGrDetalle)
            TabDetalle.Location = New Point(4, 22)
            TabDetalle.Name = "TabDetalle"
            TabDetalle.Size = New Size(754, 266)
            TabDetalle.TabIndex = 4
            TabDetalle.Text = "Detalle"
            TabDetalle.UseVisualStyleBackColor = True
            ' 
            ' StrGrDetalle
            ' 
            StrGrDetalle.AlPulsarEnterDesplazarCursorHaciaAbajo = False
            StrGrDetalle.Dock = DockStyle.Fill
            StrGrDetalle.Location = New Point(0, 0)
            StrGrDetalle.MostrarPanelInferior = False
            StrGrDetalle.MostrarPanelSuperior = False
            StrGrDetalle.Name = "StrGrDetalle"
            StrGrDetalle.PieActualizacionAutomatica = False
            StrGrDetalle.Size = New Size(754, 266)
            StrGrDetalle.TabIndex = 16
            StrGrDetalle.TabStop = False
            ' 
            ' TabTransporte
            ' 
            TabTransporte.Controls.Add(GrTransportista)
            TabTransporte.Controls.Add(TObsTransporte)
            TabTransporte.Controls.Add(Label26)
            TabTransporte.Controls.Add(GrRepartidor)
            TabTransporte.Controls.Add(TMatricula)
            TabTransporte.Controls.Add(Label33)
            TabTransporte.Controls.Add(RaRepartidor)
            TabTransporte.Controls.Add(RaTransportista)
            TabTransporte.Location = New Point(4, 22)
            TabTransporte.Name = "TabTransporte"
            TabTransporte.Size = New Size(754, 266)
            TabTransporte.TabIndex = 6
            TabTransporte.Text = "Transporte"
            TabTransporte.UseVisualStyleBackColor = True
            ' 
            ' GrTransportista
            ' 
            GrTransportista.Controls.Add(BTransportista)
            GrTransportista.Controls.Add(Label46)
            GrTransportista.Controls.Add(TextBox13)
            GrTransportista.Controls.Add(Label42)
            GrTransportista.Controls.Add(CheckBox1)
            GrTransportista.Controls.Add(Label8)
            GrTransportista.Controls.Add(TImpTte)
            GrTransportista.Controls.Add(CoTransportista)
            GrTransportista.Location = New Point(161, 3)
            GrTransportista.Name = "GrTransportista"
            GrTransportista.Size = New Size(508, 90)
            GrTransportista.TabIndex = 30
            GrTransportista.TabStop = False
            GrTransportista.Text = "Transporte"
            GrTransportista.Visible = False
            ' 
            ' BTransportista
            ' 
            BTransportista.Location = New Point(256, 18)
            BTransportista.Name = "BTransportista"
            BTransportista.Size = New Size(33, 21)
            BTransportista.TabIndex = 39
            BTransportista.TabStop = False
            BTransportista.Text = "..."
            BTransportista.UseVisualStyleBackColor = True
            ' 
            ' Label46
            ' 
            Label46.AutoSize = True
            Label46.Location = New Point(17, 66)
            Label46.Name = "Label46"
            Label46.Size = New Size(93, 13)
            Label46.TabIndex = 37
            Label46.Text = "Albarán transporte"
            ' 
            ' TextBox13
            ' 
            TextBox13.Location = New Point(119, 62)
            TextBox13.Name = "TextBox13"
            TextBox13.Size = New Size(131, 20)
            TextBox13.TabIndex = 38
            ' 
            ' Label42
            ' 
            Label42.AutoSize = True
            Label42.Location = New Point(17, 22)
            Label42.Name = "Label42"
            Label42.Size = New Size(68, 13)
            Label42.TabIndex = 36
            Label42.Text = "Transportista"
            ' 
            ' CheckBox1
            ' 
            CheckBox1.AutoSize = True
            CheckBox1.Location = New Point(259, 44)
            CheckBox1.Name = "CheckBox1"
            CheckBox1.Size = New Size(222, 17)
            CheckBox1.TabIndex = 35
            CheckBox1.Text = "Incrementa el documento. (Artículo TTE)."
            CheckBox1.UseVisualStyleBackColor = True
            ' 
            ' Label8
            ' 
            Label8.AutoSize = True
            Label8.Location = New Point(17, 45)
            Label8.Name = "Label8"
            Label8.Size = New Size(42, 13)
            Label8.TabIndex = 33
            Label8.Text = "Importe"
            ' 
            ' TImpTte
            ' 
            TImpTte.Location = New Point(119, 41)
            TImpTte.Name = "TImpTte"
            TImpTte.Size = New Size(131, 20)
            TImpTte.TabIndex = 34
            ' 
            ' CoTransportista
            ' 
            CoTransportista.FormattingEnabled = True
            CoTransportista.Location = New Point(119, 19)
            CoTransportista.Name = "CoTransportista"
            CoTransportista.Size = New Size(131, 21)
            CoTransportista.TabIndex = 31
            ' 
            ' TObsTransporte
            ' 
            TObsTransporte.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            TObsTransporte.Location = New Point(13, 130)
            TObsTransporte.Multiline = True
            TObsTransporte.Name = "TObsTransporte"
            TObsTransporte.ScrollBars = ScrollBars.Both
            TObsTransporte.Size = New Size(722, 143)
            TObsTransporte.TabIndex = 2
            TObsTransporte.Tag = "ObservacionTransporte"
            ' 
            ' Label26
            ' 
            Label26.AutoSize = True
            Label26.Location = New Point(11, 114)
            Label26.Name = "Label26"
            Label26.Size = New Size(145, 13)
            Label26.TabIndex = 18
            Label26.Text = "Observaciones del transporte"
            ' 
            ' GrRepartidor
            ' 
            GrRepartidor.Controls.Add(CoVehiculo)
            GrRepartidor.Controls.Add(GrRepartidorComision)
            GrRepartidor.Controls.Add(Label35)
            GrRepartidor.Controls.Add(Label37)
            GrRepartidor.Controls.Add(TRutaOrden)
            GrRepartidor.Controls.Add(CoRepartidor)
            GrRepartidor.Controls.Add(CoRuta)
            GrRepartidor.Controls.Add(Label32)
            GrRepartidor.Controls.Add(Label25)
            GrRepartidor.Location = New Point(159, 3)
            GrRepartidor.Name = "GrRepartidor"
            GrRepartidor.Size = New Size(418, 105)
            GrRepartidor.TabIndex = 33
            GrRepartidor.TabStop = False
            GrRepartidor.Text = "Repartidor"
            ' 
            ' CoVehiculo
            ' 
            CoVehiculo.FormattingEnabled = True
            CoVehiculo.Location = New Point(71, 73)
            CoVehiculo.Name = "CoVehiculo"
            CoVehiculo.Size = New Size(155, 21)
            CoVehiculo.TabIndex = 49
            ' 
            ' GrRepartidorComision
            ' 
            GrRepartidorComision.Controls.Add(Label45)
            GrRepartidorComision.Controls.Add(Label44)
            GrRepartidorComision.Controls.Add(Label43)
            GrRepartidorComision.Controls.Add(TextBox7)
            GrRepartidorComision.Controls.Add(Label41)
            GrRepartidorComision.Controls.Add(TextBox4)
            GrRepartidorComision.Controls.Add(TextBox8)
            GrRepartidorComision.Controls.Add(Label39)
            GrRepartidorComision.Controls.Add(Label40)
            GrRepartidorComision.Location = New Point(240, 7)
            GrRepartidorComision.Name = "GrRepartidorComision"
            GrRepartidorComision.Size = New Size(170, 90)
            GrRepartidorComision.TabIndex = 48
            GrRepartidorComision.TabStop = False
            GrRepartidorComision.Text = "Comisión repartidor"
            ' 
            ' Label45
            ' 
            Label45.AutoSize = True
            Label45.Location = New Point(11, 66)
            Label45.Name = "Label45"
            Label45.Size = New Size(31, 13)
            Label45.TabIndex = 50
            Label45.Text = "Total"
            ' 
            ' Label44
            ' 
            Label44.AutoSize = True
            Label44.Location = New Point(137, 66)
            Label44.Name = "Label44"
            Label44.Size = New Size(13, 13)
            Label44.TabIndex = 49
            Label44.Text = "€"
            ' 
            ' Label43
            ' 
            Label43.AutoSize = True
            Label43.Location = New Point(36, 44)
            Label43.Name = "Label43"
            Label43.Size = New Size(48, 13)
            Label43.TabIndex = 48
            Label43.Text = "Por viaje"
            ' 
            ' TextBox7
            ' 
            TextBox7.Location = New Point(52, 63)
            TextBox7.Name = "TextBox7"
            TextBox7.Size = New Size(84, 20)
            TextBox7.TabIndex = 42
            ' 
            ' Label41
            ' 
            Label41.AutoSize = True
            Label41.Location = New Point(137, 44)
            Label41.Name = "Label41"
            Label41.Size = New Size(13, 13)
            Label41.TabIndex = 47
            Label41.Text = "€"
            ' 
            ' TextBox4
            ' 
            TextBox4.Location = New Point(87, 19)
            TextBox4.Name = "TextBox4"
            TextBox4.Size = New Size(49, 20)
            TextBox4.TabIndex = 41
            ' 
            ' TextBox8
            ' 
            TextBox8.Location = New Point(87, 41)
            TextBox8.Name = "TextBox8"
            TextBox8.Size = New Size(49, 20)
            TextBox8.TabIndex = 46
            ' 
            ' Label39
            ' 
            Label39.AutoSize = True
            Label39.Location = New Point(35, 22)
            Label39.Name = "Label39"
            Label39.Size = New Size(49, 13)
            Label39.TabIndex = 40
            Label39.Text = "Por peso"
            ' 
            ' Label40
            ' 
            Label40.AutoSize = True
            Label40.Location = New Point(137, 22)
            Label40.Name = "Label40"
            Label40.Size = New Size(30, 13)
            Label40.TabIndex = 43
            Label40.Text = "€/kg"
            ' 
            ' Label35
            ' 
            Label35.AutoSize = True
            Label35.Location = New Point(142, 49)
            Label35.Name = "Label35"
            Label35.Size = New Size(36, 13)
            Label35.TabIndex = 39
            Label35.Text = "Orden"
            ' 
            ' Label37
            ' 
            Label37.AutoSize = True
            Label37.Location = New Point(10, 22)
            Label37.Name = "Label37"
            Label37.Size = New Size(56, 13)
            Label37.TabIndex = 31
            Label37.Text = "Repartidor"
            ' 
            ' TRutaOrden
            ' 
            TRutaOrden.Location = New Point(184, 46)
            TRutaOrden.Name = "TRutaOrden"
            TRutaOrden.Size = New Size(42, 20)
            TRutaOrden.TabIndex = 38
            ToolTip1.SetToolTip(TRutaOrden, "Orden de ruta")
            ' 
            ' CoRepartidor
            ' 
            CoRepartidor.FormattingEnabled = True
            CoRepartidor.Location = New Point(71, 19)
            CoRepartidor.Name = "CoRepartidor"
            CoRepartidor.Size = New Size(155, 21)
            CoRepartidor.TabIndex = 30
            ' 
            ' CoRuta
            ' 
            CoRuta.FormattingEnabled = True
            CoRuta.Location = New Point(71, 46)
            CoRuta.Name = "CoRuta"
            CoRuta.Size = New Size(63, 21)
            CoRuta.TabIndex = 37
            ' 
            ' Label32
            ' 
            Label32.AutoSize = True
            Label32.Location = New Point(16, 76)
            Label32.Name = "Label32"
            Label32.Size = New Size(50, 13)
            Label32.TabIndex = 20
            Label32.Text = "Vehículo"
            ' 
            ' Label25
            ' 
            Label25.AutoSize = True
            Label25.Location = New Point(32, 49)
            Label25.Name = "Label25"
            Label25.Size = New Size(30, 13)
            Label25.TabIndex = 36
            Label25.Text = "Ruta"
            ' 
            ' TMatricula
            ' 
            TMatricula.Location = New Point(77, 79)
            TMatricula.Name = "TMatricula"
            TMatricula.Size = New Size(70, 20)
            TMatricula.TabIndex = 23
            ' 
            ' Label33
            ' 
            Label33.AutoSize = True
            Label33.Location = New Point(19, 82)
            Label33.Name = "Label33"
            Label33.Size = New Size(52, 13)
            Label33.TabIndex = 22
            Label33.Text = "Matrícula"
            ' 
            ' RaRepartidor
            ' 
            RaRepartidor.AutoSize = True
            RaRepartidor.Checked = True
            RaRepartidor.Location = New Point(24, 16)
            RaRepartidor.Name = "RaRepartidor"
            RaRepartidor.Size = New Size(106, 17)
            RaRepartidor.TabIndex = 5
            RaRepartidor.TabStop = True
            RaRepartidor.Text = "Repartidor propio"
            RaRepartidor.UseVisualStyleBackColor = True
            ' 
            ' RaTransportista
            ' 
            RaTransportista.AutoSize = True
            RaTransportista.Location = New Point(24, 39)
            RaTransportista.Name = "RaTransportista"
            RaTransportista.Size = New Size(116, 17)
            RaTransportista.TabIndex = 32
            RaTransportista.Text = "Empresa transporte"
            RaTransportista.UseVisualStyleBackColor = True
            ' 
            ' TabObservaciones
            ' 
            TabObservaciones.Controls.Add(TabObs)
            TabObservaciones.Location = New Point(4, 22)
            TabObservaciones.Name = "TabObservaciones"
            TabObservaciones.Size = New Size(754, 266)
            TabObservaciones.TabIndex = 5
            TabObservaciones.Text = "Observaciones"
            TabObservaciones.UseVisualStyleBackColor = True
            ' 
            ' TabObs
            ' 
            TabObs.Controls.Add(TabObsExternas)
            TabObs.Controls.Add(TabObsInternas)
            TabObs.Controls.Add(TabPreparacion)
            TabObs.Dock = DockStyle.Fill
            TabObs.Location = New Point(0, 0)
            TabObs.Name = "TabObs"
            TabObs.SelectedIndex = 0
            TabObs.Size = New Size(754, 266)
            TabObs.TabIndex = 0
            TabObs.Tag = ""
            ' 
            ' TabObsExternas
            ' 
            TabObsExternas.Controls.Add(TObsExt)
            TabObsExternas.Location = New Point(4, 22)
            TabObsExternas.Name = "TabObsExternas"
            TabObsExternas.Padding = New Padding(3)
            TabObsExternas.Size = New Size(746, 240)
            TabObsExternas.TabIndex = 1
            TabObsExternas.Text = "Externas"
            TabObsExternas.UseVisualStyleBackColor = True
            ' 
            ' TObsExt
            ' 
            TObsExt.Dock = DockStyle.Fill
            TObsExt.Location = New Point(3, 3)
            TObsExt.Multiline = True
            TObsExt.Name = "TObsExt"
            TObsExt.ScrollBars = ScrollBars.Both
            TObsExt.Size = New Size(740, 234)
            TObsExt.TabIndex = 0
            TObsExt.Tag = "ObservacionExterna"
            ' 
            ' TabObsInternas
            ' 
            TabObsInternas.Controls.Add(TObsInt)
            TabObsInternas.Location = New Point(4, 22)
            TabObsInternas.Name = "TabObsInternas"
            TabObsInternas.Padding = New Padding(3)
            TabObsInternas.Size = New Size(746, 240)
            TabObsInternas.TabIndex = 0
            TabObsInternas.Text = "Internas"
            TabObsInternas.UseVisualStyleBackColor = True
            ' 
            ' TObsInt
            ' 
            TObsInt.Dock = DockStyle.Fill
            TObsInt.Location = New Point(3, 3)
            TObsInt.Multiline = True
            TObsInt.Name = "TObsInt"
            TObsInt.ScrollBars = ScrollBars.Both
            TObsInt.Size = New Size(740, 234)
            TObsInt.TabIndex = 1
            TObsInt.Tag = "ObservacionInterna"
            ' 
            ' TabPreparacion
            ' 
            TabPreparacion.Controls.Add(TObsPrep)
            TabPreparacion.Location = New Point(4, 22)
            TabPreparacion.Name = "TabPreparacion"
            TabPreparacion.Size = New Size(746, 240)
            TabPreparacion.TabIndex = 3
            TabPreparacion.Text = "Preparación"
            TabPreparacion.UseVisualStyleBackColor = True
            ' 
            ' TObsPrep
            ' 
            TObsPrep.Dock = DockStyle.Fill
            TObsPrep.Location = New Point(0, 0)
            TObsPrep.Multiline = True
            TObsPrep.Name = "TObsPrep"
            TObsPrep.ScrollBars = ScrollBars.Both
            TObsPrep.Size = New Size(746, 240)
            TObsPrep.TabIndex = 2
            TObsPrep.Tag = "ObsPreparacion"
            ' 
            ' PictIzquierda
            ' 
            PictIzquierda.Dock = DockStyle.Left
            PictIzquierda.Location = New Point(0, 25)
            PictIzquierda.Name = "PictIzquierda"
            PictIzquierda.Size = New Size(60, 517)
            PictIzquierda.TabIndex = 1
            PictIzquierda.TabStop = False
            ' 
            ' Timer1
            ' 
            Timer1.Interval = 600
            ' 
            ' FDoc
            ' 
            AutoScaleDimensions = New SizeF(6.0F, 13.0F)
            AutoScaleMode = AutoScaleMode.Font
            ClientSize = New Size(835, 566)
            Controls.Add(TabC)
            Controls.Add(GrDatosPrincipales)
            Controls.Add(PictIzquierda)
            Controls.Add(ToolStrip1)
            Controls.Add(StatusStrip1)
            KeyPreview = True
            Name = "FDoc"
            StartPosition = FormStartPosition.CenterParent
            Text = "Documento"
            ToolStrip1.ResumeLayout(False)
            ToolStrip1.PerformLayout()
            StatusStrip1.ResumeLayout(False)
            StatusStrip1.PerformLayout()
            GrDatosPrincipales.ResumeLayout(False)
            GrTotalEur.ResumeLayout(False)
            GroupBox2.ResumeLayout(False)
            GroupBox2.PerformLayout()
            GroupBox1.ResumeLayout(False)
            GroupBox1.PerformLayout()
            PanelSegundaFecha.ResumeLayout(False)
            PanelSegundaFecha.PerformLayout()
            GrTercero.ResumeLayout(False)
            GrTercero.PerformLayout()
            TabC.ResumeLayout(False)
            TabCabecera.ResumeLayout(False)
            GroupBox5.ResumeLayout(False)
            GroupBox5.PerformLayout()
            GrVarios.ResumeLayout(False)
            GrVarios.PerformLayout()
            GroupBox4.ResumeLayout(False)
            GroupBox4.PerformLayout()
            GrCondiciones.ResumeLayout(False)
            GrCondiciones.PerformLayout()
            GroupBox7.ResumeLayout(False)
            GroupBox7.PerformLayout()
            TabLineas.ResumeLayout(False)
            TabLineas.PerformLayout()
            ContextMenuLineasOpciones.ResumeLayout(False)
            ContextMenuUltimosPrecios.ResumeLayout(False)
            ContextMenuTipicos.ResumeLayout(False)
            SplitCLineas.Panel1.ResumeLayout(False)
            SplitCLineas.Panel2.ResumeLayout(False)
            CType(SplitCLineas, System.ComponentModel.ISupportInitialize).EndInit()
            SplitCLineas.ResumeLayout(False)
            TabResumen.ResumeLayout(False)
            GroupBox6.ResumeLayout(False)
            GroupBox6.PerformLayout()
            GrTotalesEur.ResumeLayout(False)
            GrTotalesEur.PerformLayout()
            GrTotales.ResumeLayout(False)
            GrTotales.PerformLayout()
            GroupBox3.ResumeLayout(False)
            GroupBox3.PerformLayout()
            TabDetalle.ResumeLayout(False)
            TabTransporte.ResumeLayout(False)
            TabTransporte.PerformLayout()
            GrTransportista.ResumeLayout(False)
            GrTransportista.PerformLayout()
            GrRepartidor.ResumeLayout(False)
            GrRepartidor.PerformLayout()
            GrRepartidorComision.ResumeLayout(False)
            GrRepartidorComision.PerformLayout()
            TabObservaciones.ResumeLayout(False)
            TabObs.ResumeLayout(False)
            TabObsExternas.ResumeLayout(False)
            TabObsExternas.PerformLayout()
            TabObsInternas.ResumeLayout(False)
            TabObsInternas.PerformLayout()
            TabPreparacion.ResumeLayout(False)
            TabPreparacion.PerformLayout()
            CType(PictIzquierda, System.ComponentModel.ISupportInitialize).EndInit()
            ResumeLayout(False)
            PerformLayout()
        End Sub

    End Class
End Namespace
