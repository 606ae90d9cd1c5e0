Namespace StrTrazabilidad
Partial Class FMatVPartida
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatVPartida))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Terceros = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_LiquidarCompra = New System.Windows.Forms.ToolStripButton()
        Me.TSB_LiquidarMaquila = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabCabecera = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LPesoNetoConOreo = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.LNetoDecomisado = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LPesoNetoSd = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.LNAnimales = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.GrOtrosDatos = New System.Windows.Forms.GroupBox()
        Me.CoComercial = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TGuia = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TVolante = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GrEntrador = New System.Windows.Forms.GroupBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.TExplotacionComisionista = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.LEntradorTipo = New System.Windows.Forms.Label()
        Me.LEntradorCentroNombre = New System.Windows.Forms.Label()
        Me.LEntradorTerceroNombre = New System.Windows.Forms.Label()
        Me.TEntradorCentro = New System.Windows.Forms.TextBox()
        Me.BEntradorCentro = New System.Windows.Forms.Button()
        Me.TEntradorTercero = New System.Windows.Forms.TextBox()
        Me.BEntradorTercero = New System.Windows.Forms.Button()
        Me.BEntradorTipo = New System.Windows.Forms.Button()
        Me.LEntradorTipoNombre = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TFechaCierre = New System.Windows.Forms.TextBox()
        Me.BFechaCierre = New System.Windows.Forms.Button()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GrFechaEntrega = New System.Windows.Forms.GroupBox()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.BFecha = New System.Windows.Forms.Button()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.GrProveedor = New System.Windows.Forms.GroupBox()
        Me.ChMaquila = New System.Windows.Forms.CheckBox()
        Me.ChGenerarCompraAnimales = New System.Windows.Forms.CheckBox()
        Me.TTerceroFact = New System.Windows.Forms.TextBox()
        Me.LTipoTercero = New System.Windows.Forms.Label()
        Me.LTerceroFact = New System.Windows.Forms.Label()
        Me.LExplotacion = New System.Windows.Forms.Label()
        Me.TExplotacion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.LTercero = New System.Windows.Forms.Label()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.LTipoTerceroNombre = New System.Windows.Forms.Label()
        Me.LLTercero = New System.Windows.Forms.Label()
        Me.l_l_2 = New System.Windows.Forms.Label()
        Me.l_l_5 = New System.Windows.Forms.Label()
        Me.GrPrincipal = New System.Windows.Forms.GroupBox()
        Me.TMatadero = New System.Windows.Forms.TextBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LExpedientes = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.TEjercicio = New System.Windows.Forms.TextBox()
        Me.TDelega = New System.Windows.Forms.TextBox()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabTransporte = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TTteImporte = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TTtePrecio = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TTteNumero = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TTteObservacion = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TTteNif = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TTteConductor = New System.Windows.Forms.TextBox()
        Me.TTteMatricula = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LTteTipo = New System.Windows.Forms.Label()
        Me.LTteCentroNombre = New System.Windows.Forms.Label()
        Me.LTteCodigoNombre = New System.Windows.Forms.Label()
        Me.TTteCentro = New System.Windows.Forms.TextBox()
        Me.BTteCentro = New System.Windows.Forms.Button()
        Me.TTteCodigo = New System.Windows.Forms.TextBox()
        Me.BTteCodigo = New System.Windows.Forms.Button()
        Me.BTteTipo = New System.Windows.Forms.Button()
        Me.LTteTipoNombre = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TabDetalle = New System.Windows.Forms.TabPage()
        Me.LV = New System.Windows.Forms.ListView()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Lista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Opciones = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSB_Precios = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_PrecioSeleccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Pesos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.MoverAOtraPartidaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Incidencias = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabObservacion = New System.Windows.Forms.TabPage()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.TabOtrosDatos = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LCreadoPor = New System.Windows.Forms.Label()
        Me.LFechaCreacion = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.LAnuladoPor = New System.Windows.Forms.Label()
        Me.LFechaAnulacion = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GrLiquidaciones = New System.Windows.Forms.GroupBox()
        Me.GrMaquila = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.LTipoLiqM = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LUsuarioLiquidacion = New System.Windows.Forms.Label()
        Me.LFraVentaMaquila = New System.Windows.Forms.Label()
        Me.LFechaLiquidacion = New System.Windows.Forms.Label()
        Me.LFraCompraCueros = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.LTipoLiqC = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.LUsuarioLiquidacionC = New System.Windows.Forms.Label()
        Me.LFechaLiquidacionC = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.LFraEntradorCompraAnimales = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.LFraEntradorEliminacionRes = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LExportadoPor = New System.Windows.Forms.Label()
        Me.LFechaExportacion = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabLiqPrevista = New System.Windows.Forms.TabPage()
        Me.BImprimirTalon = New System.Windows.Forms.Button()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.TImporteDto = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TPorcRetencion = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.TPorcProntoPago = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.TImporteDtoAnimal = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.ChLiquidado = New System.Windows.Forms.CheckBox()
        Me.TPesoVivo = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.ChLiqVivo = New System.Windows.Forms.CheckBox()
        Me.TTipoAnimales = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.BImprimirLiqPrevista = New System.Windows.Forms.Button()
        Me.BPrecios = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TTtePrecintoRemolque = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TTteMatriculaRemolque = New System.Windows.Forms.TextBox()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.TCodigoAutorizacion = New System.Windows.Forms.TextBox()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabCabecera.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GrOtrosDatos.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GrEntrador.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GrFechaEntrega.SuspendLayout()
        Me.GrProveedor.SuspendLayout()
        Me.GrPrincipal.SuspendLayout()
        Me.TabTransporte.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabDetalle.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.TabObservacion.SuspendLayout()
        Me.TabOtrosDatos.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrLiquidaciones.SuspendLayout()
        Me.GrMaquila.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabLiqPrevista.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Terceros, Me.ToolStripSeparator3, Me.TSB_LiquidarCompra, Me.TSB_LiquidarMaquila, Me.ToolStripSeparator4, Me.TSB_Grabar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(637, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Terceros
        '
        Me.TSB_Terceros.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Terceros.Image = CType(resources.GetObject("TSB_Terceros.Image"), System.Drawing.Image)
        Me.TSB_Terceros.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Terceros.Name = "TSB_Terceros"
        Me.TSB_Terceros.Size = New System.Drawing.Size(54, 22)
        Me.TSB_Terceros.Text = "Terceros"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_LiquidarCompra
        '
        Me.TSB_LiquidarCompra.Image = My.Resources.Imagenes.Factura_16
        Me.TSB_LiquidarCompra.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_LiquidarCompra.Name = "TSB_LiquidarCompra"
        Me.TSB_LiquidarCompra.Size = New System.Drawing.Size(190, 22)
        Me.TSB_LiquidarCompra.Text = "Generar liquidación de compra"
        '
        'TSB_LiquidarMaquila
        '
        Me.TSB_LiquidarMaquila.Image = My.Resources.Imagenes.Factura_16
        Me.TSB_LiquidarMaquila.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_LiquidarMaquila.Name = "TSB_LiquidarMaquila"
        Me.TSB_LiquidarMaquila.Size = New System.Drawing.Size(192, 22)
        Me.TSB_LiquidarMaquila.Text = "Generar liquidación de maquila"
        Me.TSB_LiquidarMaquila.Visible = False
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = My.Resources.Imagenes.saveHS
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(85, 22)
        Me.TSB_Grabar.Text = "(F3) &Grabar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabCabecera)
        Me.TabC.Controls.Add(Me.TabTransporte)
        Me.TabC.Controls.Add(Me.TabDetalle)
        Me.TabC.Controls.Add(Me.TabObservacion)
        Me.TabC.Controls.Add(Me.TabOtrosDatos)
        Me.TabC.Controls.Add(Me.TabLiqPrevista)
        Me.TabC.Location = New System.Drawing.Point(2, 30)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(635, 530)
        Me.TabC.TabIndex = 1
        '
        'TabCabecera
        '
        Me.TabCabecera.Controls.Add(Me.GroupBox5)
        Me.TabCabecera.Controls.Add(Me.GroupBox10)
        Me.TabCabecera.Controls.Add(Me.GroupBox9)
        Me.TabCabecera.Controls.Add(Me.GrOtrosDatos)
        Me.TabCabecera.Controls.Add(Me.GroupBox6)
        Me.TabCabecera.Controls.Add(Me.GrEntrador)
        Me.TabCabecera.Controls.Add(Me.GroupBox4)
        Me.TabCabecera.Controls.Add(Me.GrFechaEntrega)
        Me.TabCabecera.Controls.Add(Me.GrProveedor)
        Me.TabCabecera.Controls.Add(Me.GrPrincipal)
        Me.TabCabecera.Location = New System.Drawing.Point(4, 22)
        Me.TabCabecera.Name = "TabCabecera"
        Me.TabCabecera.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCabecera.Size = New System.Drawing.Size(627, 504)
        Me.TabCabecera.TabIndex = 0
        Me.TabCabecera.Text = "Datos de la partida"
        Me.TabCabecera.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.LPesoNetoConOreo)
        Me.GroupBox5.Controls.Add(Me.Label24)
        Me.GroupBox5.Controls.Add(Me.LPesoNeto)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.LNetoDecomisado)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.LPesoNetoSd)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Enabled = False
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox5.Location = New System.Drawing.Point(214, 404)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(200, 98)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Cantidad"
        '
        'LPesoNetoConOreo
        '
        Me.LPesoNetoConOreo.BackColor = System.Drawing.Color.Transparent
        Me.LPesoNetoConOreo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPesoNetoConOreo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNetoConOreo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNetoConOreo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPesoNetoConOreo.Location = New System.Drawing.Point(112, 69)
        Me.LPesoNetoConOreo.Name = "LPesoNetoConOreo"
        Me.LPesoNetoConOreo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNetoConOreo.Size = New System.Drawing.Size(79, 19)
        Me.LPesoNetoConOreo.TabIndex = 33
        Me.LPesoNetoConOreo.Text = "0.00"
        Me.LPesoNetoConOreo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(6, 72)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(99, 13)
        Me.Label24.TabIndex = 32
        Me.Label24.Text = "Peso neto tras oreo"
        '
        'LPesoNeto
        '
        Me.LPesoNeto.BackColor = System.Drawing.Color.Transparent
        Me.LPesoNeto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPesoNeto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNeto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNeto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPesoNeto.Location = New System.Drawing.Point(112, 50)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNeto.Size = New System.Drawing.Size(79, 19)
        Me.LPesoNeto.TabIndex = 31
        Me.LPesoNeto.Text = "0.00"
        Me.LPesoNeto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(6, 53)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(101, 13)
        Me.Label22.TabIndex = 30
        Me.Label22.Text = "Neto báscula válido"
        '
        'LNetoDecomisado
        '
        Me.LNetoDecomisado.BackColor = System.Drawing.Color.Transparent
        Me.LNetoDecomisado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNetoDecomisado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNetoDecomisado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNetoDecomisado.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LNetoDecomisado.Location = New System.Drawing.Point(112, 31)
        Me.LNetoDecomisado.Name = "LNetoDecomisado"
        Me.LNetoDecomisado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNetoDecomisado.Size = New System.Drawing.Size(79, 19)
        Me.LNetoDecomisado.TabIndex = 29
        Me.LNetoDecomisado.Text = "0.00"
        Me.LNetoDecomisado.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(6, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(84, 13)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "Peso decomisos"
        '
        'LPesoNetoSd
        '
        Me.LPesoNetoSd.BackColor = System.Drawing.Color.Transparent
        Me.LPesoNetoSd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPesoNetoSd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNetoSd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNetoSd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPesoNetoSd.Location = New System.Drawing.Point(112, 12)
        Me.LPesoNetoSd.Name = "LPesoNetoSd"
        Me.LPesoNetoSd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNetoSd.Size = New System.Drawing.Size(79, 19)
        Me.LPesoNetoSd.TabIndex = 27
        Me.LPesoNetoSd.Text = "0.00"
        Me.LPesoNetoSd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(6, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(95, 13)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "Peso neto báscula"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.LNAnimales)
        Me.GroupBox10.Controls.Add(Me.Label13)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 449)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(200, 53)
        Me.GroupBox10.TabIndex = 34
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Visible = False
        '
        'LNAnimales
        '
        Me.LNAnimales.BackColor = System.Drawing.Color.Transparent
        Me.LNAnimales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNAnimales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNAnimales.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNAnimales.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LNAnimales.Location = New System.Drawing.Point(108, 19)
        Me.LNAnimales.Name = "LNAnimales"
        Me.LNAnimales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNAnimales.Size = New System.Drawing.Size(79, 19)
        Me.LNAnimales.TabIndex = 25
        Me.LNAnimales.Text = "0"
        Me.LNAnimales.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(2, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(103, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Número de animales"
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.Controls.Add(Me.Label21)
        Me.GroupBox9.Controls.Add(Me.Label50)
        Me.GroupBox9.Controls.Add(Me.TextBox2)
        Me.GroupBox9.Controls.Add(Me.Label54)
        Me.GroupBox9.Controls.Add(Me.Label56)
        Me.GroupBox9.Controls.Add(Me.Label57)
        Me.GroupBox9.Controls.Add(Me.TextBox3)
        Me.GroupBox9.Controls.Add(Me.Button1)
        Me.GroupBox9.Controls.Add(Me.TextBox4)
        Me.GroupBox9.Controls.Add(Me.Button2)
        Me.GroupBox9.Controls.Add(Me.Button3)
        Me.GroupBox9.Controls.Add(Me.Label58)
        Me.GroupBox9.Controls.Add(Me.Label59)
        Me.GroupBox9.Controls.Add(Me.Label60)
        Me.GroupBox9.Controls.Add(Me.Label61)
        Me.GroupBox9.Enabled = False
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox9.Location = New System.Drawing.Point(165, 128)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(454, 111)
        Me.GroupBox9.TabIndex = 33
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "GANADERO (Sólo si es el mismo para todos los animales)"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label21.Location = New System.Drawing.Point(69, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(66, 21)
        Me.Label21.TabIndex = 15
        '
        'Label50
        '
        Me.Label50.Image = My.Resources.Imagenes.codigo_barras
        Me.Label50.Location = New System.Drawing.Point(289, 21)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(32, 13)
        Me.Label50.TabIndex = 14
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Location = New System.Drawing.Point(69, 18)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(219, 20)
        Me.TextBox2.TabIndex = 1
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label54.Location = New System.Drawing.Point(2, 21)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(62, 13)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "Explotación"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label56.Location = New System.Drawing.Point(169, 85)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(274, 21)
        Me.Label56.TabIndex = 13
        Me.Label56.Visible = False
        '
        'Label57
        '
        Me.Label57.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label57.Location = New System.Drawing.Point(169, 64)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(274, 21)
        Me.Label57.TabIndex = 9
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = True
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox3.Location = New System.Drawing.Point(69, 85)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox3.Size = New System.Drawing.Size(65, 20)
        Me.TextBox3.TabIndex = 11
        Me.TextBox3.Visible = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(135, 85)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(33, 21)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.AcceptsReturn = True
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox4.Location = New System.Drawing.Point(69, 64)
        Me.TextBox4.MaxLength = 0
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox4.Size = New System.Drawing.Size(65, 20)
        Me.TextBox4.TabIndex = 7
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(135, 64)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(33, 21)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(135, 43)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(33, 21)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label58.Location = New System.Drawing.Point(169, 43)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(274, 21)
        Me.Label58.TabIndex = 5
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(2, 68)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(54, 13)
        Me.Label59.TabIndex = 6
        Me.Label59.Text = "Ganadero"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(2, 89)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(38, 13)
        Me.Label60.TabIndex = 10
        Me.Label60.Text = "Centro"
        Me.Label60.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(2, 47)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(28, 13)
        Me.Label61.TabIndex = 2
        Me.Label61.Text = "Tipo"
        '
        'GrOtrosDatos
        '
        Me.GrOtrosDatos.Controls.Add(Me.CoComercial)
        Me.GrOtrosDatos.Controls.Add(Me.Label45)
        Me.GrOtrosDatos.Location = New System.Drawing.Point(420, 400)
        Me.GrOtrosDatos.Name = "GrOtrosDatos"
        Me.GrOtrosDatos.Size = New System.Drawing.Size(199, 43)
        Me.GrOtrosDatos.TabIndex = 32
        Me.GrOtrosDatos.TabStop = False
        Me.GrOtrosDatos.Text = "Otros datos"
        Me.GrOtrosDatos.Visible = False
        '
        'CoComercial
        '
        Me.CoComercial.FormattingEnabled = True
        Me.CoComercial.Location = New System.Drawing.Point(97, 19)
        Me.CoComercial.Name = "CoComercial"
        Me.CoComercial.Size = New System.Drawing.Size(96, 21)
        Me.CoComercial.TabIndex = 4
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(6, 22)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(85, 13)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "Comercial propio"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TCodigoAutorizacion)
        Me.GroupBox6.Controls.Add(Me.Label75)
        Me.GroupBox6.Controls.Add(Me.TGuia)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.TVolante)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 249)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(151, 87)
        Me.GroupBox6.TabIndex = 31
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Documentación"
        '
        'TGuia
        '
        Me.TGuia.AcceptsReturn = True
        Me.TGuia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TGuia.BackColor = System.Drawing.SystemColors.Window
        Me.TGuia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGuia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGuia.Location = New System.Drawing.Point(53, 19)
        Me.TGuia.MaxLength = 0
        Me.TGuia.Name = "TGuia"
        Me.TGuia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGuia.Size = New System.Drawing.Size(92, 20)
        Me.TGuia.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Guía"
        '
        'TVolante
        '
        Me.TVolante.AcceptsReturn = True
        Me.TVolante.BackColor = System.Drawing.SystemColors.Window
        Me.TVolante.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TVolante.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TVolante.Location = New System.Drawing.Point(53, 40)
        Me.TVolante.MaxLength = 0
        Me.TVolante.Name = "TVolante"
        Me.TVolante.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TVolante.Size = New System.Drawing.Size(92, 20)
        Me.TVolante.TabIndex = 60
        Me.TVolante.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(6, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 59
        Me.Label19.Text = "Volante"
        '
        'GrEntrador
        '
        Me.GrEntrador.Controls.Add(Me.Label69)
        Me.GrEntrador.Controls.Add(Me.TExplotacionComisionista)
        Me.GrEntrador.Controls.Add(Me.Label70)
        Me.GrEntrador.Controls.Add(Me.Label44)
        Me.GrEntrador.Controls.Add(Me.TextBox7)
        Me.GrEntrador.Controls.Add(Me.Label41)
        Me.GrEntrador.Controls.Add(Me.TextBox6)
        Me.GrEntrador.Controls.Add(Me.Label40)
        Me.GrEntrador.Controls.Add(Me.LEntradorTipo)
        Me.GrEntrador.Controls.Add(Me.LEntradorCentroNombre)
        Me.GrEntrador.Controls.Add(Me.LEntradorTerceroNombre)
        Me.GrEntrador.Controls.Add(Me.TEntradorCentro)
        Me.GrEntrador.Controls.Add(Me.BEntradorCentro)
        Me.GrEntrador.Controls.Add(Me.TEntradorTercero)
        Me.GrEntrador.Controls.Add(Me.BEntradorTercero)
        Me.GrEntrador.Controls.Add(Me.BEntradorTipo)
        Me.GrEntrador.Controls.Add(Me.LEntradorTipoNombre)
        Me.GrEntrador.Controls.Add(Me.Label25)
        Me.GrEntrador.Controls.Add(Me.Label26)
        Me.GrEntrador.Controls.Add(Me.Label27)
        Me.GrEntrador.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrEntrador.Location = New System.Drawing.Point(165, 249)
        Me.GrEntrador.Name = "GrEntrador"
        Me.GrEntrador.Size = New System.Drawing.Size(454, 145)
        Me.GrEntrador.TabIndex = 8
        Me.GrEntrador.TabStop = False
        Me.GrEntrador.Text = "Agente: COMISIONISTA DE LA COMPRA"
        '
        'Label69
        '
        Me.Label69.Image = My.Resources.Imagenes.codigo_barras
        Me.Label69.Location = New System.Drawing.Point(289, 22)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(32, 13)
        Me.Label69.TabIndex = 35
        '
        'TExplotacionComisionista
        '
        Me.TExplotacionComisionista.AcceptsReturn = True
        Me.TExplotacionComisionista.BackColor = System.Drawing.SystemColors.Window
        Me.TExplotacionComisionista.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExplotacionComisionista.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExplotacionComisionista.Location = New System.Drawing.Point(69, 19)
        Me.TExplotacionComisionista.MaxLength = 0
        Me.TExplotacionComisionista.Name = "TExplotacionComisionista"
        Me.TExplotacionComisionista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExplotacionComisionista.Size = New System.Drawing.Size(219, 20)
        Me.TExplotacionComisionista.TabIndex = 34
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label70.Location = New System.Drawing.Point(2, 22)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(62, 13)
        Me.Label70.TabIndex = 33
        Me.Label70.Text = "Explotación"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(409, 111)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(30, 13)
        Me.Label44.TabIndex = 32
        Me.Label44.Text = "€/kg"
        Me.Label44.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.AcceptsReturn = True
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox7.Location = New System.Drawing.Point(356, 109)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox7.Size = New System.Drawing.Size(53, 20)
        Me.TextBox7.TabIndex = 31
        Me.TextBox7.Visible = False
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(294, 111)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(15, 13)
        Me.Label41.TabIndex = 30
        Me.Label41.Text = "%"
        Me.Label41.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.AcceptsReturn = True
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox6.Location = New System.Drawing.Point(240, 109)
        Me.TextBox6.MaxLength = 0
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox6.Size = New System.Drawing.Size(53, 20)
        Me.TextBox6.TabIndex = 29
        Me.TextBox6.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(185, 112)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(49, 13)
        Me.Label40.TabIndex = 28
        Me.Label40.Text = "Comisión"
        Me.Label40.Visible = False
        '
        'LEntradorTipo
        '
        Me.LEntradorTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEntradorTipo.BackColor = System.Drawing.Color.Transparent
        Me.LEntradorTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEntradorTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEntradorTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LEntradorTipo.Location = New System.Drawing.Point(69, 45)
        Me.LEntradorTipo.Name = "LEntradorTipo"
        Me.LEntradorTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEntradorTipo.Size = New System.Drawing.Size(66, 21)
        Me.LEntradorTipo.TabIndex = 27
        '
        'LEntradorCentroNombre
        '
        Me.LEntradorCentroNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEntradorCentroNombre.BackColor = System.Drawing.Color.Transparent
        Me.LEntradorCentroNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEntradorCentroNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEntradorCentroNombre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LEntradorCentroNombre.Location = New System.Drawing.Point(169, 87)
        Me.LEntradorCentroNombre.Name = "LEntradorCentroNombre"
        Me.LEntradorCentroNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEntradorCentroNombre.Size = New System.Drawing.Size(274, 21)
        Me.LEntradorCentroNombre.TabIndex = 26
        Me.LEntradorCentroNombre.Visible = False
        '
        'LEntradorTerceroNombre
        '
        Me.LEntradorTerceroNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEntradorTerceroNombre.BackColor = System.Drawing.Color.Transparent
        Me.LEntradorTerceroNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEntradorTerceroNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEntradorTerceroNombre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LEntradorTerceroNombre.Location = New System.Drawing.Point(169, 66)
        Me.LEntradorTerceroNombre.Name = "LEntradorTerceroNombre"
        Me.LEntradorTerceroNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEntradorTerceroNombre.Size = New System.Drawing.Size(275, 21)
        Me.LEntradorTerceroNombre.TabIndex = 22
        '
        'TEntradorCentro
        '
        Me.TEntradorCentro.AcceptsReturn = True
        Me.TEntradorCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TEntradorCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntradorCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntradorCentro.Location = New System.Drawing.Point(69, 87)
        Me.TEntradorCentro.MaxLength = 0
        Me.TEntradorCentro.Name = "TEntradorCentro"
        Me.TEntradorCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntradorCentro.Size = New System.Drawing.Size(65, 20)
        Me.TEntradorCentro.TabIndex = 24
        Me.TEntradorCentro.Visible = False
        '
        'BEntradorCentro
        '
        Me.BEntradorCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BEntradorCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEntradorCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEntradorCentro.Location = New System.Drawing.Point(135, 87)
        Me.BEntradorCentro.Name = "BEntradorCentro"
        Me.BEntradorCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEntradorCentro.Size = New System.Drawing.Size(33, 21)
        Me.BEntradorCentro.TabIndex = 25
        Me.BEntradorCentro.Text = "..."
        Me.BEntradorCentro.UseVisualStyleBackColor = False
        Me.BEntradorCentro.Visible = False
        '
        'TEntradorTercero
        '
        Me.TEntradorTercero.AcceptsReturn = True
        Me.TEntradorTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TEntradorTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntradorTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntradorTercero.Location = New System.Drawing.Point(69, 66)
        Me.TEntradorTercero.MaxLength = 0
        Me.TEntradorTercero.Name = "TEntradorTercero"
        Me.TEntradorTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntradorTercero.Size = New System.Drawing.Size(65, 20)
        Me.TEntradorTercero.TabIndex = 20
        '
        'BEntradorTercero
        '
        Me.BEntradorTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BEntradorTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEntradorTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEntradorTercero.Location = New System.Drawing.Point(135, 66)
        Me.BEntradorTercero.Name = "BEntradorTercero"
        Me.BEntradorTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEntradorTercero.Size = New System.Drawing.Size(33, 21)
        Me.BEntradorTercero.TabIndex = 21
        Me.BEntradorTercero.Text = "..."
        Me.BEntradorTercero.UseVisualStyleBackColor = False
        '
        'BEntradorTipo
        '
        Me.BEntradorTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BEntradorTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEntradorTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEntradorTipo.Location = New System.Drawing.Point(135, 45)
        Me.BEntradorTipo.Name = "BEntradorTipo"
        Me.BEntradorTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEntradorTipo.Size = New System.Drawing.Size(33, 21)
        Me.BEntradorTipo.TabIndex = 17
        Me.BEntradorTipo.Text = "..."
        Me.BEntradorTipo.UseVisualStyleBackColor = False
        '
        'LEntradorTipoNombre
        '
        Me.LEntradorTipoNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LEntradorTipoNombre.BackColor = System.Drawing.Color.Transparent
        Me.LEntradorTipoNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEntradorTipoNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEntradorTipoNombre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LEntradorTipoNombre.Location = New System.Drawing.Point(169, 45)
        Me.LEntradorTipoNombre.Name = "LEntradorTipoNombre"
        Me.LEntradorTipoNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEntradorTipoNombre.Size = New System.Drawing.Size(275, 21)
        Me.LEntradorTipoNombre.TabIndex = 18
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(2, 70)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(41, 13)
        Me.Label25.TabIndex = 19
        Me.Label25.Text = "Agente"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(2, 91)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 23
        Me.Label26.Text = "Centro"
        Me.Label26.Visible = False
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(2, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(28, 13)
        Me.Label27.TabIndex = 16
        Me.Label27.Text = "Tipo"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.TFechaCierre)
        Me.GroupBox4.Controls.Add(Me.BFechaCierre)
        Me.GroupBox4.Controls.Add(Me.CoEstado)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox4.Location = New System.Drawing.Point(8, 337)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(151, 73)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Situación"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(7, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Estado"
        '
        'TFechaCierre
        '
        Me.TFechaCierre.AcceptsReturn = True
        Me.TFechaCierre.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCierre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaCierre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaCierre.Location = New System.Drawing.Point(46, 42)
        Me.TFechaCierre.MaxLength = 0
        Me.TFechaCierre.Name = "TFechaCierre"
        Me.TFechaCierre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaCierre.Size = New System.Drawing.Size(69, 20)
        Me.TFechaCierre.TabIndex = 23
        '
        'BFechaCierre
        '
        Me.BFechaCierre.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaCierre.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaCierre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaCierre.Location = New System.Drawing.Point(115, 41)
        Me.BFechaCierre.Name = "BFechaCierre"
        Me.BFechaCierre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaCierre.Size = New System.Drawing.Size(33, 21)
        Me.BFechaCierre.TabIndex = 22
        Me.BFechaCierre.Text = "..."
        Me.BFechaCierre.UseVisualStyleBackColor = False
        '
        'CoEstado
        '
        Me.CoEstado.FormattingEnabled = True
        Me.CoEstado.Location = New System.Drawing.Point(47, 19)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.Size = New System.Drawing.Size(101, 21)
        Me.CoEstado.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 45)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(42, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "F cierre"
        '
        'GrFechaEntrega
        '
        Me.GrFechaEntrega.Controls.Add(Me.TFecha)
        Me.GrFechaEntrega.Controls.Add(Me.BFecha)
        Me.GrFechaEntrega.Controls.Add(Me.LFecha_0)
        Me.GrFechaEntrega.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFechaEntrega.Location = New System.Drawing.Point(8, 203)
        Me.GrFechaEntrega.Name = "GrFechaEntrega"
        Me.GrFechaEntrega.Size = New System.Drawing.Size(151, 40)
        Me.GrFechaEntrega.TabIndex = 2
        Me.GrFechaEntrega.TabStop = False
        Me.GrFechaEntrega.Text = "Fecha"
        '
        'TFecha
        '
        Me.TFecha.AcceptsReturn = True
        Me.TFecha.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha.Location = New System.Drawing.Point(42, 14)
        Me.TFecha.MaxLength = 0
        Me.TFecha.Name = "TFecha"
        Me.TFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha.Size = New System.Drawing.Size(72, 20)
        Me.TFecha.TabIndex = 1
        '
        'BFecha
        '
        Me.BFecha.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha.Location = New System.Drawing.Point(115, 13)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha.Size = New System.Drawing.Size(33, 21)
        Me.BFecha.TabIndex = 2
        Me.BFecha.Text = "..."
        Me.BFecha.UseVisualStyleBackColor = False
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(3, 17)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(37, 13)
        Me.LFecha_0.TabIndex = 0
        Me.LFecha_0.Text = "Fecha"
        '
        'GrProveedor
        '
        Me.GrProveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrProveedor.Controls.Add(Me.ChMaquila)
        Me.GrProveedor.Controls.Add(Me.ChGenerarCompraAnimales)
        Me.GrProveedor.Controls.Add(Me.TTerceroFact)
        Me.GrProveedor.Controls.Add(Me.LTipoTercero)
        Me.GrProveedor.Controls.Add(Me.LTerceroFact)
        Me.GrProveedor.Controls.Add(Me.LExplotacion)
        Me.GrProveedor.Controls.Add(Me.TExplotacion)
        Me.GrProveedor.Controls.Add(Me.Label9)
        Me.GrProveedor.Controls.Add(Me.LCentro)
        Me.GrProveedor.Controls.Add(Me.LTercero)
        Me.GrProveedor.Controls.Add(Me.TCentro)
        Me.GrProveedor.Controls.Add(Me.BCentro)
        Me.GrProveedor.Controls.Add(Me.TTercero)
        Me.GrProveedor.Controls.Add(Me.BTercero)
        Me.GrProveedor.Controls.Add(Me.BTipoTercero)
        Me.GrProveedor.Controls.Add(Me.LTipoTerceroNombre)
        Me.GrProveedor.Controls.Add(Me.LLTercero)
        Me.GrProveedor.Controls.Add(Me.l_l_2)
        Me.GrProveedor.Controls.Add(Me.l_l_5)
        Me.GrProveedor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrProveedor.Location = New System.Drawing.Point(165, 6)
        Me.GrProveedor.Name = "GrProveedor"
        Me.GrProveedor.Size = New System.Drawing.Size(454, 120)
        Me.GrProveedor.TabIndex = 1
        Me.GrProveedor.TabStop = False
        Me.GrProveedor.Text = "DESTINATARIO DE LA LIQUIDACION"
        '
        'ChMaquila
        '
        Me.ChMaquila.AutoSize = True
        Me.ChMaquila.Location = New System.Drawing.Point(371, 14)
        Me.ChMaquila.Name = "ChMaquila"
        Me.ChMaquila.Size = New System.Drawing.Size(63, 17)
        Me.ChMaquila.TabIndex = 63
        Me.ChMaquila.Text = "Maquila"
        Me.ChMaquila.UseVisualStyleBackColor = True
        '
        'ChGenerarCompraAnimales
        '
        Me.ChGenerarCompraAnimales.AutoSize = True
        Me.ChGenerarCompraAnimales.Checked = True
        Me.ChGenerarCompraAnimales.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChGenerarCompraAnimales.Location = New System.Drawing.Point(371, 33)
        Me.ChGenerarCompraAnimales.Name = "ChGenerarCompraAnimales"
        Me.ChGenerarCompraAnimales.Size = New System.Drawing.Size(62, 17)
        Me.ChGenerarCompraAnimales.TabIndex = 28
        Me.ChGenerarCompraAnimales.Text = "Compra"
        Me.ChGenerarCompraAnimales.UseVisualStyleBackColor = True
        '
        'TTerceroFact
        '
        Me.TTerceroFact.AcceptsReturn = True
        Me.TTerceroFact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTerceroFact.BackColor = System.Drawing.SystemColors.Window
        Me.TTerceroFact.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTerceroFact.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTerceroFact.Location = New System.Drawing.Point(371, 94)
        Me.TTerceroFact.MaxLength = 0
        Me.TTerceroFact.Name = "TTerceroFact"
        Me.TTerceroFact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTerceroFact.Size = New System.Drawing.Size(72, 20)
        Me.TTerceroFact.TabIndex = 62
        Me.TTerceroFact.TabStop = False
        '
        'LTipoTercero
        '
        Me.LTipoTercero.BackColor = System.Drawing.Color.Transparent
        Me.LTipoTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipoTercero.Location = New System.Drawing.Point(69, 53)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoTercero.Size = New System.Drawing.Size(66, 21)
        Me.LTipoTercero.TabIndex = 15
        '
        'LTerceroFact
        '
        Me.LTerceroFact.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTerceroFact.AutoSize = True
        Me.LTerceroFact.BackColor = System.Drawing.Color.Transparent
        Me.LTerceroFact.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTerceroFact.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTerceroFact.Location = New System.Drawing.Point(299, 98)
        Me.LTerceroFact.Name = "LTerceroFact"
        Me.LTerceroFact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTerceroFact.Size = New System.Drawing.Size(68, 13)
        Me.LTerceroFact.TabIndex = 61
        Me.LTerceroFact.Text = "Tercero fact."
        '
        'LExplotacion
        '
        Me.LExplotacion.Image = My.Resources.Imagenes.codigo_barras
        Me.LExplotacion.Location = New System.Drawing.Point(289, 27)
        Me.LExplotacion.Name = "LExplotacion"
        Me.LExplotacion.Size = New System.Drawing.Size(32, 13)
        Me.LExplotacion.TabIndex = 14
        '
        'TExplotacion
        '
        Me.TExplotacion.AcceptsReturn = True
        Me.TExplotacion.BackColor = System.Drawing.SystemColors.Window
        Me.TExplotacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExplotacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExplotacion.Location = New System.Drawing.Point(69, 24)
        Me.TExplotacion.MaxLength = 0
        Me.TExplotacion.Name = "TExplotacion"
        Me.TExplotacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExplotacion.Size = New System.Drawing.Size(219, 20)
        Me.TExplotacion.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label9.Location = New System.Drawing.Point(2, 27)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Explotación"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LCentro
        '
        Me.LCentro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCentro.BackColor = System.Drawing.Color.Transparent
        Me.LCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCentro.Location = New System.Drawing.Point(169, 95)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(124, 21)
        Me.LCentro.TabIndex = 13
        Me.LCentro.Visible = False
        '
        'LTercero
        '
        Me.LTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTercero.BackColor = System.Drawing.Color.Transparent
        Me.LTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTercero.Location = New System.Drawing.Point(169, 74)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTercero.Size = New System.Drawing.Size(274, 21)
        Me.LTercero.TabIndex = 9
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(69, 95)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(65, 20)
        Me.TCentro.TabIndex = 11
        Me.TCentro.Visible = False
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(135, 95)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 12
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        Me.BCentro.Visible = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(69, 74)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(65, 20)
        Me.TTercero.TabIndex = 7
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(135, 74)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 8
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(135, 53)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTipoTercero.TabIndex = 4
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'LTipoTerceroNombre
        '
        Me.LTipoTerceroNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTipoTerceroNombre.BackColor = System.Drawing.Color.Transparent
        Me.LTipoTerceroNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoTerceroNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoTerceroNombre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipoTerceroNombre.Location = New System.Drawing.Point(169, 53)
        Me.LTipoTerceroNombre.Name = "LTipoTerceroNombre"
        Me.LTipoTerceroNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoTerceroNombre.Size = New System.Drawing.Size(274, 21)
        Me.LTipoTerceroNombre.TabIndex = 5
        '
        'LLTercero
        '
        Me.LLTercero.AutoSize = True
        Me.LLTercero.BackColor = System.Drawing.Color.Transparent
        Me.LLTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLTercero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLTercero.Location = New System.Drawing.Point(2, 78)
        Me.LLTercero.Name = "LLTercero"
        Me.LLTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTercero.Size = New System.Drawing.Size(56, 13)
        Me.LLTercero.TabIndex = 6
        Me.LLTercero.Text = "Proveedor"
        '
        'l_l_2
        '
        Me.l_l_2.AutoSize = True
        Me.l_l_2.BackColor = System.Drawing.Color.Transparent
        Me.l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_2.Location = New System.Drawing.Point(2, 99)
        Me.l_l_2.Name = "l_l_2"
        Me.l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_2.Size = New System.Drawing.Size(38, 13)
        Me.l_l_2.TabIndex = 10
        Me.l_l_2.Text = "Centro"
        Me.l_l_2.Visible = False
        '
        'l_l_5
        '
        Me.l_l_5.AutoSize = True
        Me.l_l_5.BackColor = System.Drawing.Color.Transparent
        Me.l_l_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_5.Location = New System.Drawing.Point(2, 57)
        Me.l_l_5.Name = "l_l_5"
        Me.l_l_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_5.Size = New System.Drawing.Size(28, 13)
        Me.l_l_5.TabIndex = 2
        Me.l_l_5.Text = "Tipo"
        '
        'GrPrincipal
        '
        Me.GrPrincipal.Controls.Add(Me.TMatadero)
        Me.GrPrincipal.Controls.Add(Me.TId)
        Me.GrPrincipal.Controls.Add(Me.LExpedientes)
        Me.GrPrincipal.Controls.Add(Me.Label30)
        Me.GrPrincipal.Controls.Add(Me.TNumero)
        Me.GrPrincipal.Controls.Add(Me.TSerie)
        Me.GrPrincipal.Controls.Add(Me.TEjercicio)
        Me.GrPrincipal.Controls.Add(Me.TDelega)
        Me.GrPrincipal.Controls.Add(Me.TEmpresa)
        Me.GrPrincipal.Controls.Add(Me.Label5)
        Me.GrPrincipal.Controls.Add(Me.Label4)
        Me.GrPrincipal.Controls.Add(Me.Label2)
        Me.GrPrincipal.Controls.Add(Me.Label3)
        Me.GrPrincipal.Controls.Add(Me.Label1)
        Me.GrPrincipal.Enabled = False
        Me.GrPrincipal.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrPrincipal.Location = New System.Drawing.Point(8, 6)
        Me.GrPrincipal.Name = "GrPrincipal"
        Me.GrPrincipal.Size = New System.Drawing.Size(151, 194)
        Me.GrPrincipal.TabIndex = 0
        Me.GrPrincipal.TabStop = False
        Me.GrPrincipal.Text = "Documento"
        '
        'TMatadero
        '
        Me.TMatadero.AcceptsReturn = True
        Me.TMatadero.BackColor = System.Drawing.SystemColors.Window
        Me.TMatadero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMatadero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMatadero.Location = New System.Drawing.Point(73, 168)
        Me.TMatadero.MaxLength = 0
        Me.TMatadero.Name = "TMatadero"
        Me.TMatadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMatadero.Size = New System.Drawing.Size(72, 20)
        Me.TMatadero.TabIndex = 62
        Me.TMatadero.TabStop = False
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.Enabled = False
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(73, 19)
        Me.TId.MaxLength = 4
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(72, 20)
        Me.TId.TabIndex = 59
        Me.TId.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LExpedientes
        '
        Me.LExpedientes.AutoSize = True
        Me.LExpedientes.BackColor = System.Drawing.Color.Transparent
        Me.LExpedientes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExpedientes.Enabled = False
        Me.LExpedientes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExpedientes.Location = New System.Drawing.Point(6, 22)
        Me.LExpedientes.Name = "LExpedientes"
        Me.LExpedientes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExpedientes.Size = New System.Drawing.Size(51, 13)
        Me.LExpedientes.TabIndex = 60
        Me.LExpedientes.Text = "Id partida"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(6, 171)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(52, 13)
        Me.Label30.TabIndex = 61
        Me.Label30.Text = "Matadero"
        '
        'TNumero
        '
        Me.TNumero.AcceptsReturn = True
        Me.TNumero.BackColor = System.Drawing.SystemColors.Window
        Me.TNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumero.Location = New System.Drawing.Point(73, 133)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(72, 20)
        Me.TNumero.TabIndex = 54
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(73, 112)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(72, 20)
        Me.TSerie.TabIndex = 53
        '
        'TEjercicio
        '
        Me.TEjercicio.AcceptsReturn = True
        Me.TEjercicio.BackColor = System.Drawing.SystemColors.Window
        Me.TEjercicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjercicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjercicio.Location = New System.Drawing.Point(73, 91)
        Me.TEjercicio.MaxLength = 4
        Me.TEjercicio.Name = "TEjercicio"
        Me.TEjercicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjercicio.Size = New System.Drawing.Size(72, 20)
        Me.TEjercicio.TabIndex = 52
        '
        'TDelega
        '
        Me.TDelega.AcceptsReturn = True
        Me.TDelega.BackColor = System.Drawing.SystemColors.Window
        Me.TDelega.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelega.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelega.Location = New System.Drawing.Point(73, 70)
        Me.TDelega.MaxLength = 3
        Me.TDelega.Name = "TDelega"
        Me.TDelega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelega.Size = New System.Drawing.Size(72, 20)
        Me.TDelega.TabIndex = 50
        '
        'TEmpresa
        '
        Me.TEmpresa.AcceptsReturn = True
        Me.TEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.TEmpresa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEmpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEmpresa.Location = New System.Drawing.Point(73, 49)
        Me.TEmpresa.MaxLength = 4
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEmpresa.Size = New System.Drawing.Size(72, 20)
        Me.TEmpresa.TabIndex = 49
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(6, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 58
        Me.Label5.Text = "Empresa"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Número"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Serie"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 94)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Ejercicio"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Delegación"
        '
        'TabTransporte
        '
        Me.TabTransporte.Controls.Add(Me.GroupBox8)
        Me.TabTransporte.Controls.Add(Me.GroupBox7)
        Me.TabTransporte.Location = New System.Drawing.Point(4, 22)
        Me.TabTransporte.Name = "TabTransporte"
        Me.TabTransporte.Size = New System.Drawing.Size(627, 504)
        Me.TabTransporte.TabIndex = 3
        Me.TabTransporte.Text = "Transporte"
        Me.TabTransporte.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TTtePrecintoRemolque)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Controls.Add(Me.TTteMatriculaRemolque)
        Me.GroupBox8.Controls.Add(Me.Label74)
        Me.GroupBox8.Controls.Add(Me.Label52)
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.Label34)
        Me.GroupBox8.Controls.Add(Me.TTteImporte)
        Me.GroupBox8.Controls.Add(Me.Label33)
        Me.GroupBox8.Controls.Add(Me.TTtePrecio)
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.TTteNumero)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.TTteObservacion)
        Me.GroupBox8.Controls.Add(Me.Label39)
        Me.GroupBox8.Controls.Add(Me.TTteNif)
        Me.GroupBox8.Controls.Add(Me.Label38)
        Me.GroupBox8.Controls.Add(Me.TTteConductor)
        Me.GroupBox8.Controls.Add(Me.TTteMatricula)
        Me.GroupBox8.Controls.Add(Me.Label42)
        Me.GroupBox8.Controls.Add(Me.Label43)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox8.Location = New System.Drawing.Point(8, 96)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(609, 334)
        Me.GroupBox8.TabIndex = 10
        Me.GroupBox8.TabStop = False
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Transparent
        Me.Label52.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(358, 97)
        Me.Label52.Name = "Label52"
        Me.Label52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label52.Size = New System.Drawing.Size(19, 13)
        Me.Label52.TabIndex = 37
        Me.Label52.Text = "ud"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Transparent
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(358, 139)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(13, 13)
        Me.Label51.TabIndex = 36
        Me.Label51.Text = "€"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(358, 118)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(30, 13)
        Me.Label34.TabIndex = 35
        Me.Label34.Text = "€/ud"
        '
        'TTteImporte
        '
        Me.TTteImporte.AcceptsReturn = True
        Me.TTteImporte.BackColor = System.Drawing.SystemColors.Window
        Me.TTteImporte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTteImporte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTteImporte.Location = New System.Drawing.Point(253, 136)
        Me.TTteImporte.MaxLength = 0
        Me.TTteImporte.Name = "TTteImporte"
        Me.TTteImporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTteImporte.Size = New System.Drawing.Size(99, 20)
        Me.TTteImporte.TabIndex = 34
        Me.TTteImporte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(173, 139)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(42, 13)
        Me.Label33.TabIndex = 33
        Me.Label33.Text = "Importe"
        '
        'TTtePrecio
        '
        Me.TTtePrecio.AcceptsReturn = True
        Me.TTtePrecio.BackColor = System.Drawing.SystemColors.Window
        Me.TTtePrecio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTtePrecio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTtePrecio.Location = New System.Drawing.Point(253, 115)
        Me.TTtePrecio.MaxLength = 0
        Me.TTtePrecio.Name = "TTtePrecio"
        Me.TTtePrecio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTtePrecio.Size = New System.Drawing.Size(99, 20)
        Me.TTtePrecio.TabIndex = 32
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(173, 118)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(74, 13)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "Precio unitario"
        '
        'TTteNumero
        '
        Me.TTteNumero.AcceptsReturn = True
        Me.TTteNumero.BackColor = System.Drawing.SystemColors.Window
        Me.TTteNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTteNumero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTteNumero.Location = New System.Drawing.Point(253, 94)
        Me.TTteNumero.MaxLength = 0
        Me.TTteNumero.Name = "TTteNumero"
        Me.TTteNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTteNumero.Size = New System.Drawing.Size(99, 20)
        Me.TTteNumero.TabIndex = 30
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(173, 97)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(63, 13)
        Me.Label31.TabIndex = 29
        Me.Label31.Text = "Nº animales"
        '
        'TTteObservacion
        '
        Me.TTteObservacion.AcceptsReturn = True
        Me.TTteObservacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTteObservacion.BackColor = System.Drawing.SystemColors.Window
        Me.TTteObservacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTteObservacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTteObservacion.Location = New System.Drawing.Point(9, 172)
        Me.TTteObservacion.MaxLength = 0
        Me.TTteObservacion.Multiline = True
        Me.TTteObservacion.Name = "TTteObservacion"
        Me.TTteObservacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTteObservacion.Size = New System.Drawing.Size(589, 156)
        Me.TTteObservacion.TabIndex = 28
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(6, 156)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(145, 13)
        Me.Label39.TabIndex = 27
        Me.Label39.Text = "Observaciones del transporte"
        '
        'TTteNif
        '
        Me.TTteNif.AcceptsReturn = True
        Me.TTteNif.BackColor = System.Drawing.SystemColors.Window
        Me.TTteNif.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTteNif.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTteNif.Location = New System.Drawing.Point(68, 40)
        Me.TTteNif.MaxLength = 0
        Me.TTteNif.Name = "TTteNif"
        Me.TTteNif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTteNif.Size = New System.Drawing.Size(99, 20)
        Me.TTteNif.TabIndex = 26
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(5, 43)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(20, 13)
        Me.Label38.TabIndex = 25
        Me.Label38.Text = "Nif"
        '
        'TTteConductor
        '
        Me.TTteConductor.AcceptsReturn = True
        Me.TTteConductor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTteConductor.BackColor = System.Drawing.SystemColors.Window
        Me.TTteConductor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTteConductor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTteConductor.Location = New System.Drawing.Point(68, 19)
        Me.TTteConductor.MaxLength = 0
        Me.TTteConductor.Name = "TTteConductor"
        Me.TTteConductor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTteConductor.Size = New System.Drawing.Size(530, 20)
        Me.TTteConductor.TabIndex = 24
        '
        'TTteMatricula
        '
        Me.TTteMatricula.AcceptsReturn = True
        Me.TTteMatricula.BackColor = System.Drawing.SystemColors.Window
        Me.TTteMatricula.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTteMatricula.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTteMatricula.Location = New System.Drawing.Point(271, 40)
        Me.TTteMatricula.MaxLength = 0
        Me.TTteMatricula.Name = "TTteMatricula"
        Me.TTteMatricula.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTteMatricula.Size = New System.Drawing.Size(99, 20)
        Me.TTteMatricula.TabIndex = 20
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(173, 43)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(89, 13)
        Me.Label42.TabIndex = 19
        Me.Label42.Text = "Matrícula camión"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(5, 22)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(56, 13)
        Me.Label43.TabIndex = 23
        Me.Label43.Text = "Conductor"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LTteTipo)
        Me.GroupBox7.Controls.Add(Me.LTteCentroNombre)
        Me.GroupBox7.Controls.Add(Me.LTteCodigoNombre)
        Me.GroupBox7.Controls.Add(Me.TTteCentro)
        Me.GroupBox7.Controls.Add(Me.BTteCentro)
        Me.GroupBox7.Controls.Add(Me.TTteCodigo)
        Me.GroupBox7.Controls.Add(Me.BTteCodigo)
        Me.GroupBox7.Controls.Add(Me.BTteTipo)
        Me.GroupBox7.Controls.Add(Me.LTteTipoNombre)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox7.Location = New System.Drawing.Point(8, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(609, 87)
        Me.GroupBox7.TabIndex = 9
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Transportista"
        '
        'LTteTipo
        '
        Me.LTteTipo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTteTipo.BackColor = System.Drawing.Color.Transparent
        Me.LTteTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTteTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTteTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTteTipo.Location = New System.Drawing.Point(69, 16)
        Me.LTteTipo.Name = "LTteTipo"
        Me.LTteTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTteTipo.Size = New System.Drawing.Size(65, 21)
        Me.LTteTipo.TabIndex = 27
        '
        'LTteCentroNombre
        '
        Me.LTteCentroNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTteCentroNombre.BackColor = System.Drawing.Color.Transparent
        Me.LTteCentroNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTteCentroNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTteCentroNombre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTteCentroNombre.Location = New System.Drawing.Point(169, 58)
        Me.LTteCentroNombre.Name = "LTteCentroNombre"
        Me.LTteCentroNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTteCentroNombre.Size = New System.Drawing.Size(430, 21)
        Me.LTteCentroNombre.TabIndex = 26
        Me.LTteCentroNombre.Visible = False
        '
        'LTteCodigoNombre
        '
        Me.LTteCodigoNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTteCodigoNombre.BackColor = System.Drawing.Color.Transparent
        Me.LTteCodigoNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTteCodigoNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTteCodigoNombre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTteCodigoNombre.Location = New System.Drawing.Point(169, 37)
        Me.LTteCodigoNombre.Name = "LTteCodigoNombre"
        Me.LTteCodigoNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTteCodigoNombre.Size = New System.Drawing.Size(430, 21)
        Me.LTteCodigoNombre.TabIndex = 22
        '
        'TTteCentro
        '
        Me.TTteCentro.AcceptsReturn = True
        Me.TTteCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TTteCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTteCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTteCentro.Location = New System.Drawing.Point(69, 58)
        Me.TTteCentro.MaxLength = 0
        Me.TTteCentro.Name = "TTteCentro"
        Me.TTteCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTteCentro.Size = New System.Drawing.Size(65, 20)
        Me.TTteCentro.TabIndex = 24
        Me.TTteCentro.Visible = False
        '
        'BTteCentro
        '
        Me.BTteCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BTteCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTteCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTteCentro.Location = New System.Drawing.Point(135, 58)
        Me.BTteCentro.Name = "BTteCentro"
        Me.BTteCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTteCentro.Size = New System.Drawing.Size(33, 21)
        Me.BTteCentro.TabIndex = 25
        Me.BTteCentro.Text = "..."
        Me.BTteCentro.UseVisualStyleBackColor = False
        Me.BTteCentro.Visible = False
        '
        'TTteCodigo
        '
        Me.TTteCodigo.AcceptsReturn = True
        Me.TTteCodigo.BackColor = System.Drawing.SystemColors.Window
        Me.TTteCodigo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTteCodigo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTteCodigo.Location = New System.Drawing.Point(69, 37)
        Me.TTteCodigo.MaxLength = 0
        Me.TTteCodigo.Name = "TTteCodigo"
        Me.TTteCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTteCodigo.Size = New System.Drawing.Size(65, 20)
        Me.TTteCodigo.TabIndex = 20
        '
        'BTteCodigo
        '
        Me.BTteCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.BTteCodigo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTteCodigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTteCodigo.Location = New System.Drawing.Point(135, 37)
        Me.BTteCodigo.Name = "BTteCodigo"
        Me.BTteCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTteCodigo.Size = New System.Drawing.Size(33, 21)
        Me.BTteCodigo.TabIndex = 21
        Me.BTteCodigo.Text = "..."
        Me.BTteCodigo.UseVisualStyleBackColor = False
        '
        'BTteTipo
        '
        Me.BTteTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BTteTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTteTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTteTipo.Location = New System.Drawing.Point(135, 16)
        Me.BTteTipo.Name = "BTteTipo"
        Me.BTteTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTteTipo.Size = New System.Drawing.Size(33, 21)
        Me.BTteTipo.TabIndex = 17
        Me.BTteTipo.Text = "..."
        Me.BTteTipo.UseVisualStyleBackColor = False
        '
        'LTteTipoNombre
        '
        Me.LTteTipoNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTteTipoNombre.BackColor = System.Drawing.Color.Transparent
        Me.LTteTipoNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTteTipoNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTteTipoNombre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTteTipoNombre.Location = New System.Drawing.Point(169, 16)
        Me.LTteTipoNombre.Name = "LTteTipoNombre"
        Me.LTteTipoNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTteTipoNombre.Size = New System.Drawing.Size(429, 21)
        Me.LTteTipoNombre.TabIndex = 18
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(2, 41)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(40, 13)
        Me.Label35.TabIndex = 19
        Me.Label35.Text = "Código"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(2, 62)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(38, 13)
        Me.Label36.TabIndex = 23
        Me.Label36.Text = "Centro"
        Me.Label36.Visible = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(2, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(28, 13)
        Me.Label37.TabIndex = 16
        Me.Label37.Text = "Tipo"
        '
        'TabDetalle
        '
        Me.TabDetalle.Controls.Add(Me.LV)
        Me.TabDetalle.Controls.Add(Me.TS1)
        Me.TabDetalle.Location = New System.Drawing.Point(4, 22)
        Me.TabDetalle.Name = "TabDetalle"
        Me.TabDetalle.Size = New System.Drawing.Size(627, 504)
        Me.TabDetalle.TabIndex = 2
        Me.TabDetalle.Text = "Detalle"
        Me.TabDetalle.UseVisualStyleBackColor = True
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 25)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(627, 479)
        Me.LV.TabIndex = 56
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Lista, Me.TSB_Copiar, Me.ToolStripSeparator5, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar, Me.ToolStripSeparator1, Me.TSB_Opciones, Me.ToolStripSeparator6, Me.TSB_Incidencias, Me.ToolStripSeparator2})
        Me.TS1.Location = New System.Drawing.Point(0, 0)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(627, 25)
        Me.TS1.TabIndex = 51
        Me.TS1.Text = "ToolStrip1"
        '
        'TSB_Lista
        '
        Me.TSB_Lista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Lista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Lista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Lista.Name = "TSB_Lista"
        Me.TSB_Lista.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Lista.Text = "Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Nuevo.Text = "Nuevo"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Borrar.Text = "Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Opciones
        '
        Me.TSB_Opciones.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Opciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Precios, Me.TSB_PrecioSeleccion, Me.ToolStripSeparator7, Me.TSB_Pesos, Me.ToolStripSeparator8, Me.MoverAOtraPartidaMenuItem})
        Me.TSB_Opciones.Image = CType(resources.GetObject("TSB_Opciones.Image"), System.Drawing.Image)
        Me.TSB_Opciones.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Opciones.Name = "TSB_Opciones"
        Me.TSB_Opciones.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Opciones.Text = "Opciones"
        '
        'TSB_Precios
        '
        Me.TSB_Precios.Name = "TSB_Precios"
        Me.TSB_Precios.Size = New System.Drawing.Size(330, 22)
        Me.TSB_Precios.Text = "Edición de precios"
        '
        'TSB_PrecioSeleccion
        '
        Me.TSB_PrecioSeleccion.Name = "TSB_PrecioSeleccion"
        Me.TSB_PrecioSeleccion.Size = New System.Drawing.Size(330, 22)
        Me.TSB_PrecioSeleccion.Text = "Cambiar precio de compra de la selección actual"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(327, 6)
        '
        'TSB_Pesos
        '
        Me.TSB_Pesos.Name = "TSB_Pesos"
        Me.TSB_Pesos.Size = New System.Drawing.Size(330, 22)
        Me.TSB_Pesos.Text = "Recalcular pesos"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(327, 6)
        '
        'MoverAOtraPartidaMenuItem
        '
        Me.MoverAOtraPartidaMenuItem.Name = "MoverAOtraPartidaMenuItem"
        Me.MoverAOtraPartidaMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.MoverAOtraPartidaMenuItem.Text = "Mover selección a otra partida"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Incidencias
        '
        Me.TSB_Incidencias.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Incidencias.Image = CType(resources.GetObject("TSB_Incidencias.Image"), System.Drawing.Image)
        Me.TSB_Incidencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Incidencias.Name = "TSB_Incidencias"
        Me.TSB_Incidencias.Size = New System.Drawing.Size(70, 22)
        Me.TSB_Incidencias.Text = "Incidencias"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TabObservacion
        '
        Me.TabObservacion.Controls.Add(Me.TObservacion)
        Me.TabObservacion.Location = New System.Drawing.Point(4, 22)
        Me.TabObservacion.Name = "TabObservacion"
        Me.TabObservacion.Padding = New System.Windows.Forms.Padding(3)
        Me.TabObservacion.Size = New System.Drawing.Size(627, 504)
        Me.TabObservacion.TabIndex = 1
        Me.TabObservacion.Text = "Observaciones"
        Me.TabObservacion.UseVisualStyleBackColor = True
        '
        'TObservacion
        '
        Me.TObservacion.AcceptsReturn = True
        Me.TObservacion.BackColor = System.Drawing.SystemColors.Window
        Me.TObservacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObservacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObservacion.Location = New System.Drawing.Point(3, 3)
        Me.TObservacion.MaxLength = 0
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObservacion.Size = New System.Drawing.Size(621, 498)
        Me.TObservacion.TabIndex = 50
        '
        'TabOtrosDatos
        '
        Me.TabOtrosDatos.Controls.Add(Me.GroupBox3)
        Me.TabOtrosDatos.Controls.Add(Me.GroupBox2)
        Me.TabOtrosDatos.Controls.Add(Me.GrLiquidaciones)
        Me.TabOtrosDatos.Controls.Add(Me.GroupBox1)
        Me.TabOtrosDatos.Location = New System.Drawing.Point(4, 22)
        Me.TabOtrosDatos.Name = "TabOtrosDatos"
        Me.TabOtrosDatos.Size = New System.Drawing.Size(627, 504)
        Me.TabOtrosDatos.TabIndex = 4
        Me.TabOtrosDatos.Text = "Otros datos"
        Me.TabOtrosDatos.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LCreadoPor)
        Me.GroupBox3.Controls.Add(Me.LFechaCreacion)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label15)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(6, 357)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(200, 73)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Creación"
        '
        'LCreadoPor
        '
        Me.LCreadoPor.BackColor = System.Drawing.Color.Transparent
        Me.LCreadoPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCreadoPor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCreadoPor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCreadoPor.Location = New System.Drawing.Point(107, 47)
        Me.LCreadoPor.Name = "LCreadoPor"
        Me.LCreadoPor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCreadoPor.Size = New System.Drawing.Size(87, 20)
        Me.LCreadoPor.TabIndex = 62
        '
        'LFechaCreacion
        '
        Me.LFechaCreacion.BackColor = System.Drawing.Color.Transparent
        Me.LFechaCreacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaCreacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaCreacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaCreacion.Location = New System.Drawing.Point(107, 24)
        Me.LFechaCreacion.Name = "LFechaCreacion"
        Me.LFechaCreacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaCreacion.Size = New System.Drawing.Size(87, 20)
        Me.LFechaCreacion.TabIndex = 61
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 60
        Me.Label14.Text = "Creado por"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(81, 13)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "Fecha creación"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.LAnuladoPor)
        Me.GroupBox2.Controls.Add(Me.LFechaAnulacion)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(212, 357)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 73)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Anulación"
        '
        'LAnuladoPor
        '
        Me.LAnuladoPor.BackColor = System.Drawing.Color.Transparent
        Me.LAnuladoPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAnuladoPor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAnuladoPor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAnuladoPor.Location = New System.Drawing.Point(107, 47)
        Me.LAnuladoPor.Name = "LAnuladoPor"
        Me.LAnuladoPor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAnuladoPor.Size = New System.Drawing.Size(87, 20)
        Me.LAnuladoPor.TabIndex = 62
        '
        'LFechaAnulacion
        '
        Me.LFechaAnulacion.BackColor = System.Drawing.Color.Transparent
        Me.LFechaAnulacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaAnulacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaAnulacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaAnulacion.Location = New System.Drawing.Point(107, 24)
        Me.LFechaAnulacion.Name = "LFechaAnulacion"
        Me.LFechaAnulacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaAnulacion.Size = New System.Drawing.Size(87, 20)
        Me.LFechaAnulacion.TabIndex = 61
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "Anulado por"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(86, 13)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "Fecha anulación"
        '
        'GrLiquidaciones
        '
        Me.GrLiquidaciones.Controls.Add(Me.GrMaquila)
        Me.GrLiquidaciones.Controls.Add(Me.GroupBox13)
        Me.GrLiquidaciones.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrLiquidaciones.Location = New System.Drawing.Point(6, 3)
        Me.GrLiquidaciones.Name = "GrLiquidaciones"
        Me.GrLiquidaciones.Size = New System.Drawing.Size(613, 348)
        Me.GrLiquidaciones.TabIndex = 9
        Me.GrLiquidaciones.TabStop = False
        Me.GrLiquidaciones.Text = "Liquidaciones"
        '
        'GrMaquila
        '
        Me.GrMaquila.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrMaquila.Controls.Add(Me.Label47)
        Me.GrMaquila.Controls.Add(Me.LTipoLiqM)
        Me.GrMaquila.Controls.Add(Me.Label46)
        Me.GrMaquila.Controls.Add(Me.Label29)
        Me.GrMaquila.Controls.Add(Me.Label17)
        Me.GrMaquila.Controls.Add(Me.LUsuarioLiquidacion)
        Me.GrMaquila.Controls.Add(Me.LFraVentaMaquila)
        Me.GrMaquila.Controls.Add(Me.LFechaLiquidacion)
        Me.GrMaquila.Controls.Add(Me.LFraCompraCueros)
        Me.GrMaquila.Location = New System.Drawing.Point(9, 19)
        Me.GrMaquila.Name = "GrMaquila"
        Me.GrMaquila.Size = New System.Drawing.Size(597, 127)
        Me.GrMaquila.TabIndex = 0
        Me.GrMaquila.TabStop = False
        Me.GrMaquila.Text = "MAQUILA"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.Color.Transparent
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(252, 85)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(81, 13)
        Me.Label47.TabIndex = 74
        Me.Label47.Text = "Tipo liquidación"
        '
        'LTipoLiqM
        '
        Me.LTipoLiqM.BackColor = System.Drawing.Color.Transparent
        Me.LTipoLiqM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoLiqM.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoLiqM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoLiqM.Location = New System.Drawing.Point(255, 98)
        Me.LTipoLiqM.Name = "LTipoLiqM"
        Me.LTipoLiqM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoLiqM.Size = New System.Drawing.Size(89, 20)
        Me.LTipoLiqM.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.LTipoLiqM, "Compra de cueros")
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(6, 42)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(146, 13)
        Me.Label46.TabIndex = 69
        Me.Label46.Text = "Factura de compra de cueros"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(6, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(147, 13)
        Me.Label29.TabIndex = 66
        Me.Label29.Text = "Venta de servicio de matanza"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(14, 85)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(138, 13)
        Me.Label17.TabIndex = 72
        Me.Label17.Text = "Fecha liquidación    Usuario"
        '
        'LUsuarioLiquidacion
        '
        Me.LUsuarioLiquidacion.BackColor = System.Drawing.Color.Transparent
        Me.LUsuarioLiquidacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUsuarioLiquidacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuarioLiquidacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUsuarioLiquidacion.Location = New System.Drawing.Point(108, 98)
        Me.LUsuarioLiquidacion.Name = "LUsuarioLiquidacion"
        Me.LUsuarioLiquidacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUsuarioLiquidacion.Size = New System.Drawing.Size(125, 20)
        Me.LUsuarioLiquidacion.TabIndex = 71
        Me.ToolTip1.SetToolTip(Me.LUsuarioLiquidacion, "Compra de subproductos")
        '
        'LFraVentaMaquila
        '
        Me.LFraVentaMaquila.BackColor = System.Drawing.Color.Transparent
        Me.LFraVentaMaquila.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFraVentaMaquila.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFraVentaMaquila.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFraVentaMaquila.Location = New System.Drawing.Point(218, 21)
        Me.LFraVentaMaquila.Name = "LFraVentaMaquila"
        Me.LFraVentaMaquila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFraVentaMaquila.Size = New System.Drawing.Size(371, 20)
        Me.LFraVentaMaquila.TabIndex = 67
        Me.ToolTip1.SetToolTip(Me.LFraVentaMaquila, "Venta de servicios de matanza")
        '
        'LFechaLiquidacion
        '
        Me.LFechaLiquidacion.BackColor = System.Drawing.Color.Transparent
        Me.LFechaLiquidacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaLiquidacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaLiquidacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaLiquidacion.Location = New System.Drawing.Point(17, 98)
        Me.LFechaLiquidacion.Name = "LFechaLiquidacion"
        Me.LFechaLiquidacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaLiquidacion.Size = New System.Drawing.Size(86, 20)
        Me.LFechaLiquidacion.TabIndex = 70
        Me.ToolTip1.SetToolTip(Me.LFechaLiquidacion, "Fecha liquidación")
        '
        'LFraCompraCueros
        '
        Me.LFraCompraCueros.BackColor = System.Drawing.Color.Transparent
        Me.LFraCompraCueros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFraCompraCueros.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFraCompraCueros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFraCompraCueros.Location = New System.Drawing.Point(218, 41)
        Me.LFraCompraCueros.Name = "LFraCompraCueros"
        Me.LFraCompraCueros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFraCompraCueros.Size = New System.Drawing.Size(371, 20)
        Me.LFraCompraCueros.TabIndex = 68
        Me.ToolTip1.SetToolTip(Me.LFraCompraCueros, "Compra de cueros")
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label55)
        Me.GroupBox13.Controls.Add(Me.LTipoLiqC)
        Me.GroupBox13.Controls.Add(Me.Label53)
        Me.GroupBox13.Controls.Add(Me.LUsuarioLiquidacionC)
        Me.GroupBox13.Controls.Add(Me.LFechaLiquidacionC)
        Me.GroupBox13.Controls.Add(Me.Label23)
        Me.GroupBox13.Controls.Add(Me.LFraEntradorCompraAnimales)
        Me.GroupBox13.Controls.Add(Me.Label48)
        Me.GroupBox13.Controls.Add(Me.LFraEntradorEliminacionRes)
        Me.GroupBox13.Location = New System.Drawing.Point(9, 165)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(597, 101)
        Me.GroupBox13.TabIndex = 65
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "COMPRA DE CANALES"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(252, 63)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(81, 13)
        Me.Label55.TabIndex = 77
        Me.Label55.Text = "Tipo liquidación"
        '
        'LTipoLiqC
        '
        Me.LTipoLiqC.BackColor = System.Drawing.Color.Transparent
        Me.LTipoLiqC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoLiqC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoLiqC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoLiqC.Location = New System.Drawing.Point(255, 76)
        Me.LTipoLiqC.Name = "LTipoLiqC"
        Me.LTipoLiqC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoLiqC.Size = New System.Drawing.Size(89, 20)
        Me.LTipoLiqC.TabIndex = 76
        Me.ToolTip1.SetToolTip(Me.LTipoLiqC, "Compra de cueros")
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(16, 63)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(138, 13)
        Me.Label53.TabIndex = 75
        Me.Label53.Text = "Fecha liquidación    Usuario"
        '
        'LUsuarioLiquidacionC
        '
        Me.LUsuarioLiquidacionC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUsuarioLiquidacionC.BackColor = System.Drawing.Color.Transparent
        Me.LUsuarioLiquidacionC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUsuarioLiquidacionC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuarioLiquidacionC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUsuarioLiquidacionC.Location = New System.Drawing.Point(110, 76)
        Me.LUsuarioLiquidacionC.Name = "LUsuarioLiquidacionC"
        Me.LUsuarioLiquidacionC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUsuarioLiquidacionC.Size = New System.Drawing.Size(123, 20)
        Me.LUsuarioLiquidacionC.TabIndex = 74
        Me.ToolTip1.SetToolTip(Me.LUsuarioLiquidacionC, "Compra de subproductos")
        '
        'LFechaLiquidacionC
        '
        Me.LFechaLiquidacionC.BackColor = System.Drawing.Color.Transparent
        Me.LFechaLiquidacionC.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaLiquidacionC.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaLiquidacionC.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaLiquidacionC.Location = New System.Drawing.Point(19, 76)
        Me.LFechaLiquidacionC.Name = "LFechaLiquidacionC"
        Me.LFechaLiquidacionC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaLiquidacionC.Size = New System.Drawing.Size(86, 20)
        Me.LFechaLiquidacionC.TabIndex = 73
        Me.ToolTip1.SetToolTip(Me.LFechaLiquidacionC, "Fecha liquidación")
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 20)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(102, 13)
        Me.Label23.TabIndex = 59
        Me.Label23.Text = "Compra de animales"
        '
        'LFraEntradorCompraAnimales
        '
        Me.LFraEntradorCompraAnimales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFraEntradorCompraAnimales.BackColor = System.Drawing.Color.Transparent
        Me.LFraEntradorCompraAnimales.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFraEntradorCompraAnimales.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFraEntradorCompraAnimales.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFraEntradorCompraAnimales.Location = New System.Drawing.Point(224, 19)
        Me.LFraEntradorCompraAnimales.Name = "LFraEntradorCompraAnimales"
        Me.LFraEntradorCompraAnimales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFraEntradorCompraAnimales.Size = New System.Drawing.Size(365, 20)
        Me.LFraEntradorCompraAnimales.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.LFraEntradorCompraAnimales, "Compra de animales")
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(6, 40)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(117, 13)
        Me.Label48.TabIndex = 63
        Me.Label48.Text = "Eliminación de residuos"
        '
        'LFraEntradorEliminacionRes
        '
        Me.LFraEntradorEliminacionRes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFraEntradorEliminacionRes.BackColor = System.Drawing.Color.Transparent
        Me.LFraEntradorEliminacionRes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFraEntradorEliminacionRes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFraEntradorEliminacionRes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFraEntradorEliminacionRes.Location = New System.Drawing.Point(224, 39)
        Me.LFraEntradorEliminacionRes.Name = "LFraEntradorEliminacionRes"
        Me.LFraEntradorEliminacionRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFraEntradorEliminacionRes.Size = New System.Drawing.Size(365, 20)
        Me.LFraEntradorEliminacionRes.TabIndex = 62
        Me.ToolTip1.SetToolTip(Me.LFraEntradorEliminacionRes, "Cargo eliminación de residuos")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LExportadoPor)
        Me.GroupBox1.Controls.Add(Me.LFechaExportacion)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(418, 357)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 73)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Exportación"
        '
        'LExportadoPor
        '
        Me.LExportadoPor.BackColor = System.Drawing.Color.Transparent
        Me.LExportadoPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LExportadoPor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExportadoPor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExportadoPor.Location = New System.Drawing.Point(107, 47)
        Me.LExportadoPor.Name = "LExportadoPor"
        Me.LExportadoPor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExportadoPor.Size = New System.Drawing.Size(87, 20)
        Me.LExportadoPor.TabIndex = 62
        '
        'LFechaExportacion
        '
        Me.LFechaExportacion.BackColor = System.Drawing.Color.Transparent
        Me.LFechaExportacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaExportacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaExportacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaExportacion.Location = New System.Drawing.Point(107, 24)
        Me.LFechaExportacion.Name = "LFechaExportacion"
        Me.LFechaExportacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaExportacion.Size = New System.Drawing.Size(87, 20)
        Me.LFechaExportacion.TabIndex = 61
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 60
        Me.Label7.Text = "Exportado por"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(95, 13)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Fecha exportación"
        '
        'TabLiqPrevista
        '
        Me.TabLiqPrevista.Controls.Add(Me.BImprimirTalon)
        Me.TabLiqPrevista.Controls.Add(Me.Label73)
        Me.TabLiqPrevista.Controls.Add(Me.Label72)
        Me.TabLiqPrevista.Controls.Add(Me.TImporteDto)
        Me.TabLiqPrevista.Controls.Add(Me.Label71)
        Me.TabLiqPrevista.Controls.Add(Me.Label67)
        Me.TabLiqPrevista.Controls.Add(Me.TPorcRetencion)
        Me.TabLiqPrevista.Controls.Add(Me.Label68)
        Me.TabLiqPrevista.Controls.Add(Me.Label66)
        Me.TabLiqPrevista.Controls.Add(Me.TPorcProntoPago)
        Me.TabLiqPrevista.Controls.Add(Me.Label65)
        Me.TabLiqPrevista.Controls.Add(Me.Label64)
        Me.TabLiqPrevista.Controls.Add(Me.TImporteDtoAnimal)
        Me.TabLiqPrevista.Controls.Add(Me.Label63)
        Me.TabLiqPrevista.Controls.Add(Me.ChLiquidado)
        Me.TabLiqPrevista.Controls.Add(Me.TPesoVivo)
        Me.TabLiqPrevista.Controls.Add(Me.Label49)
        Me.TabLiqPrevista.Controls.Add(Me.ChLiqVivo)
        Me.TabLiqPrevista.Controls.Add(Me.TTipoAnimales)
        Me.TabLiqPrevista.Controls.Add(Me.Label62)
        Me.TabLiqPrevista.Controls.Add(Me.BImprimirLiqPrevista)
        Me.TabLiqPrevista.Controls.Add(Me.BPrecios)
        Me.TabLiqPrevista.Location = New System.Drawing.Point(4, 22)
        Me.TabLiqPrevista.Name = "TabLiqPrevista"
        Me.TabLiqPrevista.Size = New System.Drawing.Size(627, 504)
        Me.TabLiqPrevista.TabIndex = 5
        Me.TabLiqPrevista.Text = "Liq prevista"
        Me.TabLiqPrevista.UseVisualStyleBackColor = True
        '
        'BImprimirTalon
        '
        Me.BImprimirTalon.Location = New System.Drawing.Point(486, 26)
        Me.BImprimirTalon.Name = "BImprimirTalon"
        Me.BImprimirTalon.Size = New System.Drawing.Size(133, 23)
        Me.BImprimirTalon.TabIndex = 68
        Me.BImprimirTalon.Text = "Imprimir talón"
        Me.BImprimirTalon.UseVisualStyleBackColor = True
        Me.BImprimirTalon.Visible = False
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(526, 111)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(19, 13)
        Me.Label73.TabIndex = 67
        Me.Label73.Text = "kg"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.BackColor = System.Drawing.Color.Transparent
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(205, 137)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(13, 13)
        Me.Label72.TabIndex = 66
        Me.Label72.Text = "€"
        '
        'TImporteDto
        '
        Me.TImporteDto.AcceptsReturn = True
        Me.TImporteDto.BackColor = System.Drawing.SystemColors.Window
        Me.TImporteDto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TImporteDto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TImporteDto.Location = New System.Drawing.Point(127, 134)
        Me.TImporteDto.MaxLength = 0
        Me.TImporteDto.Name = "TImporteDto"
        Me.TImporteDto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TImporteDto.Size = New System.Drawing.Size(72, 20)
        Me.TImporteDto.TabIndex = 65
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.BackColor = System.Drawing.Color.Transparent
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(34, 137)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(90, 13)
        Me.Label71.TabIndex = 64
        Me.Label71.Text = "Otros descuentos"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(205, 189)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(15, 13)
        Me.Label67.TabIndex = 63
        Me.Label67.Text = "%"
        '
        'TPorcRetencion
        '
        Me.TPorcRetencion.AcceptsReturn = True
        Me.TPorcRetencion.BackColor = System.Drawing.SystemColors.Window
        Me.TPorcRetencion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPorcRetencion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPorcRetencion.Location = New System.Drawing.Point(127, 186)
        Me.TPorcRetencion.MaxLength = 0
        Me.TPorcRetencion.Name = "TPorcRetencion"
        Me.TPorcRetencion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPorcRetencion.Size = New System.Drawing.Size(72, 20)
        Me.TPorcRetencion.TabIndex = 62
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(34, 189)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(56, 13)
        Me.Label68.TabIndex = 61
        Me.Label68.Text = "Retención"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(205, 163)
        Me.Label66.Name = "Label66"
        Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label66.Size = New System.Drawing.Size(15, 13)
        Me.Label66.TabIndex = 60
        Me.Label66.Text = "%"
        '
        'TPorcProntoPago
        '
        Me.TPorcProntoPago.AcceptsReturn = True
        Me.TPorcProntoPago.BackColor = System.Drawing.SystemColors.Window
        Me.TPorcProntoPago.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPorcProntoPago.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPorcProntoPago.Location = New System.Drawing.Point(127, 160)
        Me.TPorcProntoPago.MaxLength = 0
        Me.TPorcProntoPago.Name = "TPorcProntoPago"
        Me.TPorcProntoPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPorcProntoPago.Size = New System.Drawing.Size(72, 20)
        Me.TPorcProntoPago.TabIndex = 59
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(34, 163)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(87, 13)
        Me.Label65.TabIndex = 58
        Me.Label65.Text = "Dto. pronto pago"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(205, 111)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(42, 13)
        Me.Label64.TabIndex = 57
        Me.Label64.Text = "/animal"
        '
        'TImporteDtoAnimal
        '
        Me.TImporteDtoAnimal.AcceptsReturn = True
        Me.TImporteDtoAnimal.BackColor = System.Drawing.SystemColors.Window
        Me.TImporteDtoAnimal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TImporteDtoAnimal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TImporteDtoAnimal.Location = New System.Drawing.Point(127, 108)
        Me.TImporteDtoAnimal.MaxLength = 0
        Me.TImporteDtoAnimal.Name = "TImporteDtoAnimal"
        Me.TImporteDtoAnimal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TImporteDtoAnimal.Size = New System.Drawing.Size(72, 20)
        Me.TImporteDtoAnimal.TabIndex = 56
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label63.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label63.Location = New System.Drawing.Point(34, 111)
        Me.Label63.Name = "Label63"
        Me.Label63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label63.Size = New System.Drawing.Size(59, 13)
        Me.Label63.TabIndex = 55
        Me.Label63.Text = "Descuento"
        '
        'ChLiquidado
        '
        Me.ChLiquidado.AutoSize = True
        Me.ChLiquidado.Location = New System.Drawing.Point(358, 30)
        Me.ChLiquidado.Name = "ChLiquidado"
        Me.ChLiquidado.Size = New System.Drawing.Size(72, 17)
        Me.ChLiquidado.TabIndex = 54
        Me.ChLiquidado.Text = "Liquidado"
        Me.ChLiquidado.UseVisualStyleBackColor = True
        '
        'TPesoVivo
        '
        Me.TPesoVivo.AcceptsReturn = True
        Me.TPesoVivo.BackColor = System.Drawing.SystemColors.Window
        Me.TPesoVivo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPesoVivo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPesoVivo.Location = New System.Drawing.Point(448, 108)
        Me.TPesoVivo.MaxLength = 0
        Me.TPesoVivo.Name = "TPesoVivo"
        Me.TPesoVivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPesoVivo.Size = New System.Drawing.Size(72, 20)
        Me.TPesoVivo.TabIndex = 53
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(355, 111)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(69, 13)
        Me.Label49.TabIndex = 52
        Me.Label49.Text = "Peso en vivo"
        '
        'ChLiqVivo
        '
        Me.ChLiqVivo.AutoSize = True
        Me.ChLiqVivo.Location = New System.Drawing.Point(358, 84)
        Me.ChLiqVivo.Name = "ChLiqVivo"
        Me.ChLiqVivo.Size = New System.Drawing.Size(118, 17)
        Me.ChLiqVivo.TabIndex = 51
        Me.ChLiqVivo.Text = "Liquidación en vivo"
        Me.ChLiqVivo.UseVisualStyleBackColor = True
        '
        'TTipoAnimales
        '
        Me.TTipoAnimales.AcceptsReturn = True
        Me.TTipoAnimales.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoAnimales.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoAnimales.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoAnimales.Location = New System.Drawing.Point(127, 82)
        Me.TTipoAnimales.MaxLength = 0
        Me.TTipoAnimales.Name = "TTipoAnimales"
        Me.TTipoAnimales.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoAnimales.Size = New System.Drawing.Size(72, 20)
        Me.TTipoAnimales.TabIndex = 50
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(34, 85)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(87, 13)
        Me.Label62.TabIndex = 16
        Me.Label62.Text = "Tipo de animales"
        '
        'BImprimirLiqPrevista
        '
        Me.BImprimirLiqPrevista.Location = New System.Drawing.Point(143, 26)
        Me.BImprimirLiqPrevista.Name = "BImprimirLiqPrevista"
        Me.BImprimirLiqPrevista.Size = New System.Drawing.Size(176, 23)
        Me.BImprimirLiqPrevista.TabIndex = 1
        Me.BImprimirLiqPrevista.Text = "Imprimir liquidación prevista"
        Me.BImprimirLiqPrevista.UseVisualStyleBackColor = True
        '
        'BPrecios
        '
        Me.BPrecios.Location = New System.Drawing.Point(22, 26)
        Me.BPrecios.Name = "BPrecios"
        Me.BPrecios.Size = New System.Drawing.Size(75, 23)
        Me.BPrecios.TabIndex = 0
        Me.BPrecios.Text = "Precios"
        Me.BPrecios.UseVisualStyleBackColor = True
        '
        'TTtePrecintoRemolque
        '
        Me.TTtePrecintoRemolque.AcceptsReturn = True
        Me.TTtePrecintoRemolque.BackColor = System.Drawing.SystemColors.Window
        Me.TTtePrecintoRemolque.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTtePrecintoRemolque.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTtePrecintoRemolque.Location = New System.Drawing.Point(68, 61)
        Me.TTtePrecintoRemolque.MaxLength = 0
        Me.TTtePrecintoRemolque.Name = "TTtePrecintoRemolque"
        Me.TTtePrecintoRemolque.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTtePrecintoRemolque.Size = New System.Drawing.Size(99, 20)
        Me.TTtePrecintoRemolque.TabIndex = 41
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(5, 64)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 40
        Me.Label28.Text = "Precinto"
        '
        'TTteMatriculaRemolque
        '
        Me.TTteMatriculaRemolque.AcceptsReturn = True
        Me.TTteMatriculaRemolque.BackColor = System.Drawing.SystemColors.Window
        Me.TTteMatriculaRemolque.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTteMatriculaRemolque.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTteMatriculaRemolque.Location = New System.Drawing.Point(271, 61)
        Me.TTteMatriculaRemolque.MaxLength = 0
        Me.TTteMatriculaRemolque.Name = "TTteMatriculaRemolque"
        Me.TTteMatriculaRemolque.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTteMatriculaRemolque.Size = New System.Drawing.Size(99, 20)
        Me.TTteMatriculaRemolque.TabIndex = 39
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(173, 64)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(98, 13)
        Me.Label74.TabIndex = 38
        Me.Label74.Text = "Matrícula remolque"
        '
        'TCodigoAutorizacion
        '
        Me.TCodigoAutorizacion.AcceptsReturn = True
        Me.TCodigoAutorizacion.BackColor = System.Drawing.SystemColors.Window
        Me.TCodigoAutorizacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodigoAutorizacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodigoAutorizacion.Location = New System.Drawing.Point(53, 61)
        Me.TCodigoAutorizacion.MaxLength = 0
        Me.TCodigoAutorizacion.Name = "TCodigoAutorizacion"
        Me.TCodigoAutorizacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodigoAutorizacion.Size = New System.Drawing.Size(92, 20)
        Me.TCodigoAutorizacion.TabIndex = 62
        Me.TCodigoAutorizacion.TabStop = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.BackColor = System.Drawing.Color.Transparent
        Me.Label75.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label75.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label75.Location = New System.Drawing.Point(6, 64)
        Me.Label75.Name = "Label75"
        Me.Label75.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label75.Size = New System.Drawing.Size(42, 13)
        Me.Label75.TabIndex = 61
        Me.Label75.Text = "Autoriz."
        '
        'FMatVPartida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(637, 562)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FMatVPartida"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Partida de matanza"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabCabecera.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GrOtrosDatos.ResumeLayout(False)
        Me.GrOtrosDatos.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GrEntrador.ResumeLayout(False)
        Me.GrEntrador.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GrFechaEntrega.ResumeLayout(False)
        Me.GrFechaEntrega.PerformLayout()
        Me.GrProveedor.ResumeLayout(False)
        Me.GrProveedor.PerformLayout()
        Me.GrPrincipal.ResumeLayout(False)
        Me.GrPrincipal.PerformLayout()
        Me.TabTransporte.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabDetalle.ResumeLayout(False)
        Me.TabDetalle.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.TabObservacion.ResumeLayout(False)
        Me.TabObservacion.PerformLayout()
        Me.TabOtrosDatos.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrLiquidaciones.ResumeLayout(False)
        Me.GrMaquila.ResumeLayout(False)
        Me.GrMaquila.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabLiqPrevista.ResumeLayout(False)
        Me.TabLiqPrevista.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
