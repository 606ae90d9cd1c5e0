Namespace StrTrazabilidad
Partial Class FMatanzaPorcinoRegistrarPartida
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TST_FormatoImpresion = New System.Windows.Forms.ToolStripTextBox()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaPreviaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ModificarFormatoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GrDatosPrincipales = New System.Windows.Forms.GroupBox()
        Me.LNRegistrosTercero = New System.Windows.Forms.Label()
        Me.LTipoTercero = New System.Windows.Forms.Label()
        Me.LTerceroNombre = New System.Windows.Forms.Label()
        Me.LTercero = New System.Windows.Forms.Label()
        Me.BFecha = New System.Windows.Forms.Button()
        Me.BProveedor = New System.Windows.Forms.Button()
        Me.TLinea = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LFecha = New System.Windows.Forms.Label()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrTipo = New DevExpress.XtraEditors.GroupControl()
        Me.LCodPedidoCompra = New System.Windows.Forms.Label()
        Me.LCodPedidoMaquila = New System.Windows.Forms.Label()
        Me.ChCompra = New DevExpress.XtraEditors.CheckEdit()
        Me.ChMaquila = New DevExpress.XtraEditors.CheckEdit()
        Me.GrPlanificacion = New System.Windows.Forms.GroupBox()
        Me.BTipoMat = New System.Windows.Forms.Button()
        Me.THora = New System.Windows.Forms.TextBox()
        Me.TTipoMat = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CoTipoMatanza = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TOrigen = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TClasificacion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TUds = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrValoracion = New System.Windows.Forms.GroupBox()
        Me.TPesoGranja = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TPesoEntrada = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TPorcDescuento = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CoTipoCompra = New System.Windows.Forms.ComboBox()
        Me.TPrecioCanal = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPrecioVivo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.LTteTipo = New System.Windows.Forms.Label()
        Me.LTteCentroNombre = New System.Windows.Forms.Label()
        Me.LTteCodigoNombre = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TImporteTte = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TTteCentro = New System.Windows.Forms.TextBox()
        Me.ChTransporte = New System.Windows.Forms.CheckBox()
        Me.BTteCentro = New System.Windows.Forms.Button()
        Me.TTteCodigo = New System.Windows.Forms.TextBox()
        Me.BTteCodigo = New System.Windows.Forms.Button()
        Me.BTteTipo = New System.Windows.Forms.Button()
        Me.LTteTipoNombre = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TAutorizacion = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GrRegistro = New System.Windows.Forms.GroupBox()
        Me.TClasificacionSanitaria = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TPrecintoRemolque = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TNumUrgencias = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TNumAnimalesDefecto = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.TEstadoGeneral = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.CoLimpieza = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TAutorizacionVehiculo = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TDniConductor = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TRemolque = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.LGanadero = New System.Windows.Forms.Label()
        Me.TCuadra = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GrClasificacion = New System.Windows.Forms.GroupBox()
        Me.TFechaFin = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TFechaIni = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TIca = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TRega = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TRemo = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TUdsRecuento = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TRetirados = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TBajasCuadras = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TFechaLlegada = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TDesinfeccion = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TAnimalesMuertosTte = New System.Windows.Forms.TextBox()
        Me.TConductor = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TExplotacion = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TGuia = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.BPartida = New System.Windows.Forms.Button()
        Me.TPartida = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TUdsEvdebex = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TMatricula = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabMultiguia = New System.Windows.Forms.TabPage()
        Me.GrMultiguia = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabLineas = New System.Windows.Forms.TabPage()
        Me.StrGrLineas = New StrControles.StrGrid()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_DetalleRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_DetalleCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_DetalleNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_DetalleEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_DetalleBorrrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_MediosImprimir = New System.Windows.Forms.ToolStripButton()
        Me.TabPageObsAnteMorten = New System.Windows.Forms.TabPage()
        Me.TObsAnteMortem = New DevExpress.XtraEditors.MemoEdit()
        Me.TabPageDecomisos = New System.Windows.Forms.TabPage()
        Me.TDecomisosPartida = New DevExpress.XtraEditors.MemoEdit()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.TNumPulmonesDec = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TNumHigadosDec = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.LDecomisos = New DevExpress.XtraEditors.LabelControl()
        Me.TabPageObsAutorizacion = New System.Windows.Forms.TabPage()
        Me.TObsAutorizacion = New DevExpress.XtraEditors.MemoEdit()
        Me.TabObs = New System.Windows.Forms.TabPage()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GrDatosPrincipales.SuspendLayout()
        CType(Me.GrTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTipo.SuspendLayout()
        CType(Me.ChCompra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMaquila.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrPlanificacion.SuspendLayout()
        Me.GrValoracion.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GrRegistro.SuspendLayout()
        Me.GrClasificacion.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabMultiguia.SuspendLayout()
        CType(Me.GrMultiguia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLineas.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.TabPageObsAnteMorten.SuspendLayout()
        CType(Me.TObsAnteMortem.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDecomisos.SuspendLayout()
        CType(Me.TDecomisosPartida.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.TabPageObsAutorizacion.SuspendLayout()
        CType(Me.TObsAutorizacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObs.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TST_FormatoImpresion, Me.TSB_Imprimir, Me.ToolStripSeparator6, Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(884, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(52, 22)
        Me.ToolStripLabel1.Text = "Formato"
        '
        'TST_FormatoImpresion
        '
        Me.TST_FormatoImpresion.Name = "TST_FormatoImpresion"
        Me.TST_FormatoImpresion.Size = New System.Drawing.Size(80, 25)
        Me.TST_FormatoImpresion.Text = "MatPlanif"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirMenuItem, Me.VistaPreviaMenuItem, Me.ToolStripSeparator3, Me.ImpresoraToolStripMenuItem, Me.ToolStripSeparator5, Me.ModificarFormatoToolStripMenuItem})
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(85, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'VistaPreviaMenuItem
        '
        Me.VistaPreviaMenuItem.Image = My.Resources.Imagenes.PrintPreviewHS
        Me.VistaPreviaMenuItem.Name = "VistaPreviaMenuItem"
        Me.VistaPreviaMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.VistaPreviaMenuItem.Text = "Vista previa"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(168, 6)
        '
        'ImpresoraToolStripMenuItem
        '
        Me.ImpresoraToolStripMenuItem.Image = My.Resources.Imagenes.PrintSetupHS
        Me.ImpresoraToolStripMenuItem.Name = "ImpresoraToolStripMenuItem"
        Me.ImpresoraToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ImpresoraToolStripMenuItem.Text = "Impresora"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(168, 6)
        '
        'ModificarFormatoToolStripMenuItem
        '
        Me.ModificarFormatoToolStripMenuItem.Name = "ModificarFormatoToolStripMenuItem"
        Me.ModificarFormatoToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ModificarFormatoToolStripMenuItem.Text = "Modificar formato"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'GrDatosPrincipales
        '
        Me.GrDatosPrincipales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatosPrincipales.Controls.Add(Me.LNRegistrosTercero)
        Me.GrDatosPrincipales.Controls.Add(Me.LTipoTercero)
        Me.GrDatosPrincipales.Controls.Add(Me.LTerceroNombre)
        Me.GrDatosPrincipales.Controls.Add(Me.LTercero)
        Me.GrDatosPrincipales.Controls.Add(Me.BFecha)
        Me.GrDatosPrincipales.Controls.Add(Me.BProveedor)
        Me.GrDatosPrincipales.Controls.Add(Me.TLinea)
        Me.GrDatosPrincipales.Controls.Add(Me.Label5)
        Me.GrDatosPrincipales.Controls.Add(Me.LFecha)
        Me.GrDatosPrincipales.Controls.Add(Me.TFecha)
        Me.GrDatosPrincipales.Controls.Add(Me.Label3)
        Me.GrDatosPrincipales.Controls.Add(Me.TTercero)
        Me.GrDatosPrincipales.Controls.Add(Me.Label1)
        Me.GrDatosPrincipales.Location = New System.Drawing.Point(6, 6)
        Me.GrDatosPrincipales.Name = "GrDatosPrincipales"
        Me.GrDatosPrincipales.Size = New System.Drawing.Size(600, 100)
        Me.GrDatosPrincipales.TabIndex = 0
        Me.GrDatosPrincipales.TabStop = False
        Me.GrDatosPrincipales.Text = "Datos principales"
        '
        'LNRegistrosTercero
        '
        Me.LNRegistrosTercero.BackColor = System.Drawing.Color.Red
        Me.LNRegistrosTercero.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNRegistrosTercero.ForeColor = System.Drawing.Color.White
        Me.LNRegistrosTercero.Location = New System.Drawing.Point(93, 29)
        Me.LNRegistrosTercero.Name = "LNRegistrosTercero"
        Me.LNRegistrosTercero.Size = New System.Drawing.Size(43, 19)
        Me.LNRegistrosTercero.TabIndex = 1
        Me.LNRegistrosTercero.Text = "22"
        Me.LNRegistrosTercero.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LNRegistrosTercero.Visible = False
        '
        'LTipoTercero
        '
        Me.LTipoTercero.AutoSize = True
        Me.LTipoTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LTipoTercero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTipoTercero.Location = New System.Drawing.Point(287, 31)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.Size = New System.Drawing.Size(15, 13)
        Me.LTipoTercero.TabIndex = 4
        Me.LTipoTercero.Text = ".."
        '
        'LTerceroNombre
        '
        Me.LTerceroNombre.AutoSize = True
        Me.LTerceroNombre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LTerceroNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTerceroNombre.Location = New System.Drawing.Point(397, 31)
        Me.LTerceroNombre.Name = "LTerceroNombre"
        Me.LTerceroNombre.Size = New System.Drawing.Size(15, 13)
        Me.LTerceroNombre.TabIndex = 6
        Me.LTerceroNombre.Text = ".."
        '
        'LTercero
        '
        Me.LTercero.AutoSize = True
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LTercero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTercero.Location = New System.Drawing.Point(316, 31)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.Size = New System.Drawing.Size(15, 13)
        Me.LTercero.TabIndex = 5
        Me.LTercero.Text = ".."
        '
        'BFecha
        '
        Me.BFecha.Location = New System.Drawing.Point(242, 49)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.Size = New System.Drawing.Size(33, 20)
        Me.BFecha.TabIndex = 9
        Me.BFecha.Text = "..."
        Me.BFecha.UseVisualStyleBackColor = True
        '
        'BProveedor
        '
        Me.BProveedor.Location = New System.Drawing.Point(242, 28)
        Me.BProveedor.Name = "BProveedor"
        Me.BProveedor.Size = New System.Drawing.Size(33, 20)
        Me.BProveedor.TabIndex = 3
        Me.BProveedor.Text = "..."
        Me.BProveedor.UseVisualStyleBackColor = True
        '
        'TLinea
        '
        Me.TLinea.Enabled = False
        Me.TLinea.Location = New System.Drawing.Point(142, 70)
        Me.TLinea.Name = "TLinea"
        Me.TLinea.Size = New System.Drawing.Size(100, 20)
        Me.TLinea.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Línea"
        '
        'LFecha
        '
        Me.LFecha.AutoSize = True
        Me.LFecha.Location = New System.Drawing.Point(287, 52)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(13, 13)
        Me.LFecha.TabIndex = 10
        Me.LFecha.Text = ".."
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(142, 49)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Size = New System.Drawing.Size(100, 20)
        Me.TFecha.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Fecha"
        '
        'TTercero
        '
        Me.TTercero.Location = New System.Drawing.Point(142, 28)
        Me.TTercero.Name = "TTercero"
        Me.TTercero.Size = New System.Drawing.Size(100, 20)
        Me.TTercero.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Proveedor"
        '
        'GrTipo
        '
        Me.GrTipo.Controls.Add(Me.LCodPedidoCompra)
        Me.GrTipo.Controls.Add(Me.LCodPedidoMaquila)
        Me.GrTipo.Controls.Add(Me.ChCompra)
        Me.GrTipo.Controls.Add(Me.ChMaquila)
        Me.GrTipo.Location = New System.Drawing.Point(612, 13)
        Me.GrTipo.Name = "GrTipo"
        Me.GrTipo.Size = New System.Drawing.Size(240, 93)
        Me.GrTipo.TabIndex = 13
        Me.GrTipo.Text = "TIPO DE PARTIDA"
        '
        'LCodPedidoCompra
        '
        Me.LCodPedidoCompra.AutoSize = True
        Me.LCodPedidoCompra.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LCodPedidoCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodPedidoCompra.Location = New System.Drawing.Point(100, 63)
        Me.LCodPedidoCompra.Name = "LCodPedidoCompra"
        Me.LCodPedidoCompra.Size = New System.Drawing.Size(15, 13)
        Me.LCodPedidoCompra.TabIndex = 8
        Me.LCodPedidoCompra.Text = ".."
        '
        'LCodPedidoMaquila
        '
        Me.LCodPedidoMaquila.AutoSize = True
        Me.LCodPedidoMaquila.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LCodPedidoMaquila.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodPedidoMaquila.Location = New System.Drawing.Point(100, 33)
        Me.LCodPedidoMaquila.Name = "LCodPedidoMaquila"
        Me.LCodPedidoMaquila.Size = New System.Drawing.Size(15, 13)
        Me.LCodPedidoMaquila.TabIndex = 7
        Me.LCodPedidoMaquila.Text = ".."
        '
        'ChCompra
        '
        Me.ChCompra.Location = New System.Drawing.Point(19, 60)
        Me.ChCompra.Name = "ChCompra"
        Me.ChCompra.Properties.Caption = "Compra"
        Me.ChCompra.Size = New System.Drawing.Size(75, 19)
        Me.ChCompra.TabIndex = 1
        '
        'ChMaquila
        '
        Me.ChMaquila.Location = New System.Drawing.Point(19, 30)
        Me.ChMaquila.Name = "ChMaquila"
        Me.ChMaquila.Properties.Caption = "Maquila"
        Me.ChMaquila.Size = New System.Drawing.Size(75, 19)
        Me.ChMaquila.TabIndex = 0
        '
        'GrPlanificacion
        '
        Me.GrPlanificacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrPlanificacion.Controls.Add(Me.BTipoMat)
        Me.GrPlanificacion.Controls.Add(Me.THora)
        Me.GrPlanificacion.Controls.Add(Me.TTipoMat)
        Me.GrPlanificacion.Controls.Add(Me.Label33)
        Me.GrPlanificacion.Controls.Add(Me.Label32)
        Me.GrPlanificacion.Controls.Add(Me.CoTipoMatanza)
        Me.GrPlanificacion.Controls.Add(Me.Label12)
        Me.GrPlanificacion.Controls.Add(Me.TOrigen)
        Me.GrPlanificacion.Controls.Add(Me.Label16)
        Me.GrPlanificacion.Controls.Add(Me.TClasificacion)
        Me.GrPlanificacion.Controls.Add(Me.Label15)
        Me.GrPlanificacion.Controls.Add(Me.TUds)
        Me.GrPlanificacion.Controls.Add(Me.Label9)
        Me.GrPlanificacion.Location = New System.Drawing.Point(6, 112)
        Me.GrPlanificacion.Name = "GrPlanificacion"
        Me.GrPlanificacion.Size = New System.Drawing.Size(846, 90)
        Me.GrPlanificacion.TabIndex = 0
        Me.GrPlanificacion.TabStop = False
        Me.GrPlanificacion.Text = "Datos de planificación"
        '
        'BTipoMat
        '
        Me.BTipoMat.Location = New System.Drawing.Point(242, 27)
        Me.BTipoMat.Name = "BTipoMat"
        Me.BTipoMat.Size = New System.Drawing.Size(33, 20)
        Me.BTipoMat.TabIndex = 15
        Me.BTipoMat.Text = "..."
        Me.BTipoMat.UseVisualStyleBackColor = True
        '
        'THora
        '
        Me.THora.Location = New System.Drawing.Point(606, 54)
        Me.THora.MaxLength = 8
        Me.THora.Name = "THora"
        Me.THora.Size = New System.Drawing.Size(58, 20)
        Me.THora.TabIndex = 7
        '
        'TTipoMat
        '
        Me.TTipoMat.Location = New System.Drawing.Point(142, 28)
        Me.TTipoMat.Name = "TTipoMat"
        Me.TTipoMat.Size = New System.Drawing.Size(100, 20)
        Me.TTipoMat.TabIndex = 14
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(22, 31)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(86, 13)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "Tipo de matanza"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(505, 57)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(95, 13)
        Me.Label32.TabIndex = 6
        Me.Label32.Text = "Hora prev. HH:mm"
        '
        'CoTipoMatanza
        '
        Me.CoTipoMatanza.DropDownWidth = 300
        Me.CoTipoMatanza.FormattingEnabled = True
        Me.CoTipoMatanza.Location = New System.Drawing.Point(142, 53)
        Me.CoTipoMatanza.Name = "CoTipoMatanza"
        Me.CoTipoMatanza.Size = New System.Drawing.Size(100, 21)
        Me.CoTipoMatanza.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 57)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 13)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Art. clasif. previsto"
        '
        'TOrigen
        '
        Me.TOrigen.Location = New System.Drawing.Point(606, 28)
        Me.TOrigen.MaxLength = 12
        Me.TOrigen.Name = "TOrigen"
        Me.TOrigen.Size = New System.Drawing.Size(58, 20)
        Me.TOrigen.TabIndex = 9
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(505, 31)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(38, 13)
        Me.Label16.TabIndex = 8
        Me.Label16.Text = "Origen"
        '
        'TClasificacion
        '
        Me.TClasificacion.Location = New System.Drawing.Point(395, 54)
        Me.TClasificacion.MaxLength = 7
        Me.TClasificacion.Name = "TClasificacion"
        Me.TClasificacion.Size = New System.Drawing.Size(100, 20)
        Me.TClasificacion.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(286, 57)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(106, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "Clasificación prevista"
        '
        'TUds
        '
        Me.TUds.Location = New System.Drawing.Point(395, 28)
        Me.TUds.Name = "TUds"
        Me.TUds.Size = New System.Drawing.Size(100, 20)
        Me.TUds.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(284, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Nº animales previstos"
        '
        'GrValoracion
        '
        Me.GrValoracion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrValoracion.Controls.Add(Me.TPesoGranja)
        Me.GrValoracion.Controls.Add(Me.Label34)
        Me.GrValoracion.Controls.Add(Me.TPesoEntrada)
        Me.GrValoracion.Controls.Add(Me.Label38)
        Me.GrValoracion.Controls.Add(Me.TPorcDescuento)
        Me.GrValoracion.Controls.Add(Me.Label13)
        Me.GrValoracion.Controls.Add(Me.CoTipoCompra)
        Me.GrValoracion.Controls.Add(Me.TPrecioCanal)
        Me.GrValoracion.Controls.Add(Me.Label4)
        Me.GrValoracion.Controls.Add(Me.TPrecioVivo)
        Me.GrValoracion.Controls.Add(Me.Label7)
        Me.GrValoracion.Controls.Add(Me.Label10)
        Me.GrValoracion.Location = New System.Drawing.Point(6, 208)
        Me.GrValoracion.Name = "GrValoracion"
        Me.GrValoracion.Size = New System.Drawing.Size(416, 119)
        Me.GrValoracion.TabIndex = 2
        Me.GrValoracion.TabStop = False
        Me.GrValoracion.Text = "Datos de valoración"
        '
        'TPesoGranja
        '
        Me.TPesoGranja.Location = New System.Drawing.Point(331, 49)
        Me.TPesoGranja.Name = "TPesoGranja"
        Me.TPesoGranja.Size = New System.Drawing.Size(74, 20)
        Me.TPesoGranja.TabIndex = 20
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(261, 52)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(63, 13)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "Peso granja"
        '
        'TPesoEntrada
        '
        Me.TPesoEntrada.Location = New System.Drawing.Point(331, 70)
        Me.TPesoEntrada.Name = "TPesoEntrada"
        Me.TPesoEntrada.Size = New System.Drawing.Size(74, 20)
        Me.TPesoEntrada.TabIndex = 22
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(251, 73)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(70, 13)
        Me.Label38.TabIndex = 21
        Me.Label38.Text = "Peso entrada"
        '
        'TPorcDescuento
        '
        Me.TPorcDescuento.Location = New System.Drawing.Point(142, 91)
        Me.TPorcDescuento.Name = "TPorcDescuento"
        Me.TPorcDescuento.Size = New System.Drawing.Size(100, 20)
        Me.TPorcDescuento.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(22, 94)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(68, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "% descuento"
        '
        'CoTipoCompra
        '
        Me.CoTipoCompra.FormattingEnabled = True
        Me.CoTipoCompra.Location = New System.Drawing.Point(142, 27)
        Me.CoTipoCompra.Name = "CoTipoCompra"
        Me.CoTipoCompra.Size = New System.Drawing.Size(100, 21)
        Me.CoTipoCompra.TabIndex = 1
        '
        'TPrecioCanal
        '
        Me.TPrecioCanal.Location = New System.Drawing.Point(142, 70)
        Me.TPrecioCanal.Name = "TPrecioCanal"
        Me.TPrecioCanal.Size = New System.Drawing.Size(100, 20)
        Me.TPrecioCanal.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 73)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Precio canal"
        '
        'TPrecioVivo
        '
        Me.TPrecioVivo.Location = New System.Drawing.Point(142, 49)
        Me.TPrecioVivo.Name = "TPrecioVivo"
        Me.TPrecioVivo.Size = New System.Drawing.Size(100, 20)
        Me.TPrecioVivo.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(22, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Precio vivo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(22, 30)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Tipo de compra"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.LTteTipo)
        Me.GroupBox7.Controls.Add(Me.LTteCentroNombre)
        Me.GroupBox7.Controls.Add(Me.LTteCodigoNombre)
        Me.GroupBox7.Controls.Add(Me.GroupBox4)
        Me.GroupBox7.Controls.Add(Me.TTteCentro)
        Me.GroupBox7.Controls.Add(Me.ChTransporte)
        Me.GroupBox7.Controls.Add(Me.BTteCentro)
        Me.GroupBox7.Controls.Add(Me.TTteCodigo)
        Me.GroupBox7.Controls.Add(Me.BTteCodigo)
        Me.GroupBox7.Controls.Add(Me.BTteTipo)
        Me.GroupBox7.Controls.Add(Me.LTteTipoNombre)
        Me.GroupBox7.Controls.Add(Me.Label35)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Controls.Add(Me.Label37)
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox7.Location = New System.Drawing.Point(449, 208)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(425, 119)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Transportista"
        '
        'LTteTipo
        '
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
        Me.LTteCentroNombre.Size = New System.Drawing.Size(248, 21)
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
        Me.LTteCodigoNombre.Size = New System.Drawing.Size(248, 21)
        Me.LTteCodigoNombre.TabIndex = 22
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TImporteTte)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Location = New System.Drawing.Point(169, 79)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(241, 33)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        '
        'TImporteTte
        '
        Me.TImporteTte.Location = New System.Drawing.Point(86, 10)
        Me.TImporteTte.Name = "TImporteTte"
        Me.TImporteTte.Size = New System.Drawing.Size(100, 20)
        Me.TImporteTte.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 13)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Importe €"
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
        'ChTransporte
        '
        Me.ChTransporte.AutoSize = True
        Me.ChTransporte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTransporte.Location = New System.Drawing.Point(17, 91)
        Me.ChTransporte.Name = "ChTransporte"
        Me.ChTransporte.Size = New System.Drawing.Size(146, 17)
        Me.ChTransporte.TabIndex = 8
        Me.ChTransporte.Text = "Hay que pagar transporte"
        Me.ChTransporte.UseVisualStyleBackColor = True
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
        Me.LTteTipoNombre.Size = New System.Drawing.Size(248, 21)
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
        'TAutorizacion
        '
        Me.TAutorizacion.Location = New System.Drawing.Point(395, 90)
        Me.TAutorizacion.Name = "TAutorizacion"
        Me.TAutorizacion.Size = New System.Drawing.Size(100, 20)
        Me.TAutorizacion.TabIndex = 24
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(295, 93)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(94, 13)
        Me.Label24.TabIndex = 23
        Me.Label24.Text = "Nº de autorización"
        '
        'GrRegistro
        '
        Me.GrRegistro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrRegistro.Controls.Add(Me.TClasificacionSanitaria)
        Me.GrRegistro.Controls.Add(Me.Label47)
        Me.GrRegistro.Controls.Add(Me.TPrecintoRemolque)
        Me.GrRegistro.Controls.Add(Me.Label46)
        Me.GrRegistro.Controls.Add(Me.TNumUrgencias)
        Me.GrRegistro.Controls.Add(Me.Label45)
        Me.GrRegistro.Controls.Add(Me.TNumAnimalesDefecto)
        Me.GrRegistro.Controls.Add(Me.Label44)
        Me.GrRegistro.Controls.Add(Me.TEstadoGeneral)
        Me.GrRegistro.Controls.Add(Me.Label43)
        Me.GrRegistro.Controls.Add(Me.CoLimpieza)
        Me.GrRegistro.Controls.Add(Me.Label42)
        Me.GrRegistro.Controls.Add(Me.TAutorizacionVehiculo)
        Me.GrRegistro.Controls.Add(Me.Label41)
        Me.GrRegistro.Controls.Add(Me.TDniConductor)
        Me.GrRegistro.Controls.Add(Me.Label40)
        Me.GrRegistro.Controls.Add(Me.TRemolque)
        Me.GrRegistro.Controls.Add(Me.Label39)
        Me.GrRegistro.Controls.Add(Me.LGanadero)
        Me.GrRegistro.Controls.Add(Me.TCuadra)
        Me.GrRegistro.Controls.Add(Me.Label31)
        Me.GrRegistro.Controls.Add(Me.GrClasificacion)
        Me.GrRegistro.Controls.Add(Me.TIca)
        Me.GrRegistro.Controls.Add(Me.Label30)
        Me.GrRegistro.Controls.Add(Me.TRega)
        Me.GrRegistro.Controls.Add(Me.Label29)
        Me.GrRegistro.Controls.Add(Me.TRemo)
        Me.GrRegistro.Controls.Add(Me.Label28)
        Me.GrRegistro.Controls.Add(Me.TUdsRecuento)
        Me.GrRegistro.Controls.Add(Me.Label27)
        Me.GrRegistro.Controls.Add(Me.TRetirados)
        Me.GrRegistro.Controls.Add(Me.Label26)
        Me.GrRegistro.Controls.Add(Me.TBajasCuadras)
        Me.GrRegistro.Controls.Add(Me.Label25)
        Me.GrRegistro.Controls.Add(Me.TAutorizacion)
        Me.GrRegistro.Controls.Add(Me.Label24)
        Me.GrRegistro.Controls.Add(Me.TFechaLlegada)
        Me.GrRegistro.Controls.Add(Me.Label23)
        Me.GrRegistro.Controls.Add(Me.TDesinfeccion)
        Me.GrRegistro.Controls.Add(Me.Label22)
        Me.GrRegistro.Controls.Add(Me.TAnimalesMuertosTte)
        Me.GrRegistro.Controls.Add(Me.TConductor)
        Me.GrRegistro.Controls.Add(Me.Label21)
        Me.GrRegistro.Controls.Add(Me.TExplotacion)
        Me.GrRegistro.Controls.Add(Me.Label19)
        Me.GrRegistro.Controls.Add(Me.TGuia)
        Me.GrRegistro.Controls.Add(Me.Label20)
        Me.GrRegistro.Controls.Add(Me.Label17)
        Me.GrRegistro.Controls.Add(Me.BPartida)
        Me.GrRegistro.Controls.Add(Me.TPartida)
        Me.GrRegistro.Controls.Add(Me.Label8)
        Me.GrRegistro.Controls.Add(Me.TUdsEvdebex)
        Me.GrRegistro.Controls.Add(Me.Label6)
        Me.GrRegistro.Controls.Add(Me.TMatricula)
        Me.GrRegistro.Controls.Add(Me.Label18)
        Me.GrRegistro.Location = New System.Drawing.Point(6, 333)
        Me.GrRegistro.Name = "GrRegistro"
        Me.GrRegistro.Size = New System.Drawing.Size(846, 289)
        Me.GrRegistro.TabIndex = 5
        Me.GrRegistro.TabStop = False
        Me.GrRegistro.Text = "Datos de registro de la partida"
        '
        'TClasificacionSanitaria
        '
        Me.TClasificacionSanitaria.Location = New System.Drawing.Point(675, 121)
        Me.TClasificacionSanitaria.MaxLength = 8
        Me.TClasificacionSanitaria.Name = "TClasificacionSanitaria"
        Me.TClasificacionSanitaria.Size = New System.Drawing.Size(100, 20)
        Me.TClasificacionSanitaria.TabIndex = 53
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(556, 124)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(108, 13)
        Me.Label47.TabIndex = 52
        Me.Label47.Text = "Clasificación sanitaria"
        '
        'TPrecintoRemolque
        '
        Me.TPrecintoRemolque.Location = New System.Drawing.Point(395, 226)
        Me.TPrecintoRemolque.Name = "TPrecintoRemolque"
        Me.TPrecintoRemolque.Size = New System.Drawing.Size(100, 20)
        Me.TPrecintoRemolque.TabIndex = 51
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(293, 229)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(92, 13)
        Me.Label46.TabIndex = 50
        Me.Label46.Text = "Precinto remolque"
        '
        'TNumUrgencias
        '
        Me.TNumUrgencias.Location = New System.Drawing.Point(142, 258)
        Me.TNumUrgencias.Name = "TNumUrgencias"
        Me.TNumUrgencias.Size = New System.Drawing.Size(100, 20)
        Me.TNumUrgencias.TabIndex = 49
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(22, 261)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(94, 13)
        Me.Label45.TabIndex = 48
        Me.Label45.Text = "Nº sacrif. urgencia"
        '
        'TNumAnimalesDefecto
        '
        Me.TNumAnimalesDefecto.Location = New System.Drawing.Point(142, 237)
        Me.TNumAnimalesDefecto.Name = "TNumAnimalesDefecto"
        Me.TNumAnimalesDefecto.Size = New System.Drawing.Size(100, 20)
        Me.TNumAnimalesDefecto.TabIndex = 47
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(22, 240)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(126, 13)
        Me.Label44.TabIndex = 46
        Me.Label44.Text = "Nº animales defectos vis."
        '
        'TEstadoGeneral
        '
        Me.TEstadoGeneral.Location = New System.Drawing.Point(142, 216)
        Me.TEstadoGeneral.Name = "TEstadoGeneral"
        Me.TEstadoGeneral.Size = New System.Drawing.Size(100, 20)
        Me.TEstadoGeneral.TabIndex = 45
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(22, 219)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(78, 13)
        Me.Label43.TabIndex = 44
        Me.Label43.Text = "Estado general"
        '
        'CoLimpieza
        '
        Me.CoLimpieza.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLimpieza.DropDownWidth = 500
        Me.CoLimpieza.FormattingEnabled = True
        Me.CoLimpieza.Location = New System.Drawing.Point(395, 251)
        Me.CoLimpieza.Name = "CoLimpieza"
        Me.CoLimpieza.Size = New System.Drawing.Size(100, 21)
        Me.CoLimpieza.TabIndex = 43
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(331, 254)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(48, 13)
        Me.Label42.TabIndex = 42
        Me.Label42.Text = "Limpieza"
        '
        'TAutorizacionVehiculo
        '
        Me.TAutorizacionVehiculo.Location = New System.Drawing.Point(395, 205)
        Me.TAutorizacionVehiculo.Name = "TAutorizacionVehiculo"
        Me.TAutorizacionVehiculo.Size = New System.Drawing.Size(100, 20)
        Me.TAutorizacionVehiculo.TabIndex = 41
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(258, 208)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(134, 13)
        Me.Label41.TabIndex = 40
        Me.Label41.Text = "Cod. autorización vehículo"
        '
        'TDniConductor
        '
        Me.TDniConductor.Location = New System.Drawing.Point(395, 184)
        Me.TDniConductor.Name = "TDniConductor"
        Me.TDniConductor.Size = New System.Drawing.Size(100, 20)
        Me.TDniConductor.TabIndex = 39
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(353, 187)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(26, 13)
        Me.Label40.TabIndex = 38
        Me.Label40.Text = "DNI"
        '
        'TRemolque
        '
        Me.TRemolque.Location = New System.Drawing.Point(395, 142)
        Me.TRemolque.Name = "TRemolque"
        Me.TRemolque.Size = New System.Drawing.Size(100, 20)
        Me.TRemolque.TabIndex = 37
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(308, 145)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(77, 13)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "Matr. remolque"
        '
        'LGanadero
        '
        Me.LGanadero.AutoSize = True
        Me.LGanadero.Location = New System.Drawing.Point(498, 51)
        Me.LGanadero.Name = "LGanadero"
        Me.LGanadero.Size = New System.Drawing.Size(84, 13)
        Me.LGanadero.TabIndex = 35
        Me.LGanadero.Text = "(No encontrado)"
        '
        'TCuadra
        '
        Me.TCuadra.Location = New System.Drawing.Point(142, 195)
        Me.TCuadra.Name = "TCuadra"
        Me.TCuadra.Size = New System.Drawing.Size(100, 20)
        Me.TCuadra.TabIndex = 16
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(22, 198)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(41, 13)
        Me.Label31.TabIndex = 15
        Me.Label31.Text = "Cuadra"
        '
        'GrClasificacion
        '
        Me.GrClasificacion.Controls.Add(Me.TFechaFin)
        Me.GrClasificacion.Controls.Add(Me.Label2)
        Me.GrClasificacion.Controls.Add(Me.TFechaIni)
        Me.GrClasificacion.Controls.Add(Me.Label14)
        Me.GrClasificacion.Location = New System.Drawing.Point(612, 188)
        Me.GrClasificacion.Name = "GrClasificacion"
        Me.GrClasificacion.Size = New System.Drawing.Size(177, 79)
        Me.GrClasificacion.TabIndex = 4
        Me.GrClasificacion.TabStop = False
        Me.GrClasificacion.Text = "Fechas de clasificación"
        '
        'TFechaFin
        '
        Me.TFechaFin.Location = New System.Drawing.Point(60, 49)
        Me.TFechaFin.Name = "TFechaFin"
        Me.TFechaFin.Size = New System.Drawing.Size(100, 20)
        Me.TFechaFin.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fin"
        '
        'TFechaIni
        '
        Me.TFechaIni.Location = New System.Drawing.Point(60, 28)
        Me.TFechaIni.Name = "TFechaIni"
        Me.TFechaIni.Size = New System.Drawing.Size(100, 20)
        Me.TFechaIni.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 31)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Inicio"
        '
        'TIca
        '
        Me.TIca.Location = New System.Drawing.Point(675, 69)
        Me.TIca.Name = "TIca"
        Me.TIca.Size = New System.Drawing.Size(100, 20)
        Me.TIca.TabIndex = 34
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(610, 72)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(22, 13)
        Me.Label30.TabIndex = 33
        Me.Label30.Text = "Ica"
        '
        'TRega
        '
        Me.TRega.Location = New System.Drawing.Point(675, 48)
        Me.TRega.Name = "TRega"
        Me.TRega.Size = New System.Drawing.Size(100, 20)
        Me.TRega.TabIndex = 32
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(610, 51)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(33, 13)
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "Rega"
        '
        'TRemo
        '
        Me.TRemo.Location = New System.Drawing.Point(675, 27)
        Me.TRemo.Name = "TRemo"
        Me.TRemo.Size = New System.Drawing.Size(100, 20)
        Me.TRemo.TabIndex = 30
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(610, 30)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(35, 13)
        Me.Label28.TabIndex = 29
        Me.Label28.Text = "Remo"
        '
        'TUdsRecuento
        '
        Me.TUdsRecuento.Location = New System.Drawing.Point(142, 49)
        Me.TUdsRecuento.Name = "TUdsRecuento"
        Me.TUdsRecuento.Size = New System.Drawing.Size(100, 20)
        Me.TUdsRecuento.TabIndex = 3
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(22, 52)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(108, 13)
        Me.Label27.TabIndex = 2
        Me.Label27.Text = "Nº animales recuento"
        '
        'TRetirados
        '
        Me.TRetirados.Location = New System.Drawing.Point(142, 174)
        Me.TRetirados.Name = "TRetirados"
        Me.TRetirados.Size = New System.Drawing.Size(100, 20)
        Me.TRetirados.TabIndex = 14
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(22, 177)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 13)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Retirados"
        '
        'TBajasCuadras
        '
        Me.TBajasCuadras.Location = New System.Drawing.Point(142, 153)
        Me.TBajasCuadras.Name = "TBajasCuadras"
        Me.TBajasCuadras.Size = New System.Drawing.Size(100, 20)
        Me.TBajasCuadras.TabIndex = 12
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(22, 156)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(89, 13)
        Me.Label25.TabIndex = 11
        Me.Label25.Text = "Bajas en cuadras"
        '
        'TFechaLlegada
        '
        Me.TFechaLlegada.Location = New System.Drawing.Point(142, 111)
        Me.TFechaLlegada.Name = "TFechaLlegada"
        Me.TFechaLlegada.Size = New System.Drawing.Size(100, 20)
        Me.TFechaLlegada.TabIndex = 8
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(22, 114)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(102, 13)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "Fecha/Hora llegada"
        '
        'TDesinfeccion
        '
        Me.TDesinfeccion.Location = New System.Drawing.Point(395, 69)
        Me.TDesinfeccion.Name = "TDesinfeccion"
        Me.TDesinfeccion.Size = New System.Drawing.Size(100, 20)
        Me.TDesinfeccion.TabIndex = 22
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(292, 72)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(97, 13)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "Talón desinfección"
        '
        'TAnimalesMuertosTte
        '
        Me.TAnimalesMuertosTte.Location = New System.Drawing.Point(142, 132)
        Me.TAnimalesMuertosTte.Name = "TAnimalesMuertosTte"
        Me.TAnimalesMuertosTte.Size = New System.Drawing.Size(100, 20)
        Me.TAnimalesMuertosTte.TabIndex = 10
        '
        'TConductor
        '
        Me.TConductor.Location = New System.Drawing.Point(395, 163)
        Me.TConductor.Name = "TConductor"
        Me.TConductor.Size = New System.Drawing.Size(100, 20)
        Me.TConductor.TabIndex = 28
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(22, 135)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(107, 13)
        Me.Label21.TabIndex = 9
        Me.Label21.Text = "Animales muertos tte."
        '
        'TExplotacion
        '
        Me.TExplotacion.Location = New System.Drawing.Point(395, 48)
        Me.TExplotacion.Name = "TExplotacion"
        Me.TExplotacion.Size = New System.Drawing.Size(100, 20)
        Me.TExplotacion.TabIndex = 20
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(328, 51)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(62, 13)
        Me.Label19.TabIndex = 19
        Me.Label19.Text = "Explotación"
        '
        'TGuia
        '
        Me.TGuia.Location = New System.Drawing.Point(395, 27)
        Me.TGuia.Name = "TGuia"
        Me.TGuia.Size = New System.Drawing.Size(100, 20)
        Me.TGuia.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(330, 166)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(56, 13)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "Conductor"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(331, 30)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 17
        Me.Label17.Text = "Nº de guía"
        '
        'BPartida
        '
        Me.BPartida.Location = New System.Drawing.Point(242, 69)
        Me.BPartida.Name = "BPartida"
        Me.BPartida.Size = New System.Drawing.Size(33, 20)
        Me.BPartida.TabIndex = 6
        Me.BPartida.Text = "..."
        Me.BPartida.UseVisualStyleBackColor = True
        '
        'TPartida
        '
        Me.TPartida.Location = New System.Drawing.Point(142, 70)
        Me.TPartida.Name = "TPartida"
        Me.TPartida.Size = New System.Drawing.Size(100, 20)
        Me.TPartida.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(22, 73)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Nº de partida"
        '
        'TUdsEvdebex
        '
        Me.TUdsEvdebex.Location = New System.Drawing.Point(142, 28)
        Me.TUdsEvdebex.Name = "TUdsEvdebex"
        Me.TUdsEvdebex.Size = New System.Drawing.Size(100, 20)
        Me.TUdsEvdebex.TabIndex = 1
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(22, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(101, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Nº animales albarán"
        '
        'TMatricula
        '
        Me.TMatricula.Location = New System.Drawing.Point(395, 121)
        Me.TMatricula.Name = "TMatricula"
        Me.TMatricula.Size = New System.Drawing.Size(100, 20)
        Me.TMatricula.TabIndex = 26
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(333, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 13)
        Me.Label18.TabIndex = 25
        Me.Label18.Text = "Matrícula"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabMultiguia)
        Me.TabControl1.Controls.Add(Me.TabLineas)
        Me.TabControl1.Controls.Add(Me.TabPageObsAnteMorten)
        Me.TabControl1.Controls.Add(Me.TabPageDecomisos)
        Me.TabControl1.Controls.Add(Me.TabPageObsAutorizacion)
        Me.TabControl1.Controls.Add(Me.TabObs)
        Me.TabControl1.Location = New System.Drawing.Point(6, 31)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(866, 654)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GrTipo)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Controls.Add(Me.GrDatosPrincipales)
        Me.TabPage1.Controls.Add(Me.GrPlanificacion)
        Me.TabPage1.Controls.Add(Me.GrRegistro)
        Me.TabPage1.Controls.Add(Me.GrValoracion)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(858, 628)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Datos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabMultiguia
        '
        Me.TabMultiguia.Controls.Add(Me.GrMultiguia)
        Me.TabMultiguia.Location = New System.Drawing.Point(4, 22)
        Me.TabMultiguia.Name = "TabMultiguia"
        Me.TabMultiguia.Size = New System.Drawing.Size(858, 628)
        Me.TabMultiguia.TabIndex = 3
        Me.TabMultiguia.Text = "Multi-guía"
        Me.TabMultiguia.UseVisualStyleBackColor = True
        '
        'GrMultiguia
        '
        Me.GrMultiguia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrMultiguia.Location = New System.Drawing.Point(21, 46)
        Me.GrMultiguia.MainView = Me.GridView1
        Me.GrMultiguia.Name = "GrMultiguia"
        Me.GrMultiguia.Size = New System.Drawing.Size(811, 518)
        Me.GrMultiguia.TabIndex = 58
        Me.GrMultiguia.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GrMultiguia
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[True]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'TabLineas
        '
        Me.TabLineas.Controls.Add(Me.StrGrLineas)
        Me.TabLineas.Controls.Add(Me.TS1)
        Me.TabLineas.Location = New System.Drawing.Point(4, 22)
        Me.TabLineas.Name = "TabLineas"
        Me.TabLineas.Size = New System.Drawing.Size(858, 628)
        Me.TabLineas.TabIndex = 2
        Me.TabLineas.Text = "Líneas"
        Me.TabLineas.UseVisualStyleBackColor = True
        '
        'StrGrLineas
        '
        Me.StrGrLineas.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrLineas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrGrLineas.Location = New System.Drawing.Point(3, 28)
        Me.StrGrLineas.MostrarPanelInferior = False
        Me.StrGrLineas.MostrarPanelSuperior = False
        Me.StrGrLineas.Name = "StrGrLineas"
        Me.StrGrLineas.PieActualizacionAutomatica = False
        Me.StrGrLineas.Size = New System.Drawing.Size(852, 560)
        Me.StrGrLineas.TabIndex = 19
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2, Me.TSB_DetalleRehacerLista, Me.TSB_DetalleCopiar, Me.ToolStripSeparator1, Me.TSB_DetalleNuevo, Me.TSB_DetalleEditar, Me.TSB_DetalleBorrrar, Me.ToolStripSeparator4, Me.TSB_MediosImprimir})
        Me.TS1.Location = New System.Drawing.Point(0, 0)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(858, 25)
        Me.TS1.TabIndex = 18
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(62, 22)
        Me.ToolStripLabel2.Text = "DETALLE"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_DetalleRehacerLista
        '
        Me.TSB_DetalleRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_DetalleRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DetalleRehacerLista.Name = "TSB_DetalleRehacerLista"
        Me.TSB_DetalleRehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_DetalleRehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_DetalleCopiar
        '
        Me.TSB_DetalleCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_DetalleCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_DetalleCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DetalleCopiar.Name = "TSB_DetalleCopiar"
        Me.TSB_DetalleCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_DetalleCopiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_DetalleNuevo
        '
        Me.TSB_DetalleNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_DetalleNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DetalleNuevo.Name = "TSB_DetalleNuevo"
        Me.TSB_DetalleNuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_DetalleNuevo.Text = "Nuevo"
        '
        'TSB_DetalleEditar
        '
        Me.TSB_DetalleEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_DetalleEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DetalleEditar.Name = "TSB_DetalleEditar"
        Me.TSB_DetalleEditar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_DetalleEditar.Text = "Editar"
        '
        'TSB_DetalleBorrrar
        '
        Me.TSB_DetalleBorrrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_DetalleBorrrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_DetalleBorrrar.Name = "TSB_DetalleBorrrar"
        Me.TSB_DetalleBorrrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_DetalleBorrrar.Text = "Borrar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator4.Visible = False
        '
        'TSB_MediosImprimir
        '
        Me.TSB_MediosImprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_MediosImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MediosImprimir.Name = "TSB_MediosImprimir"
        Me.TSB_MediosImprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_MediosImprimir.Text = "Imprimir"
        Me.TSB_MediosImprimir.Visible = False
        '
        'TabPageObsAnteMorten
        '
        Me.TabPageObsAnteMorten.Controls.Add(Me.TObsAnteMortem)
        Me.TabPageObsAnteMorten.Location = New System.Drawing.Point(4, 22)
        Me.TabPageObsAnteMorten.Name = "TabPageObsAnteMorten"
        Me.TabPageObsAnteMorten.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageObsAnteMorten.Size = New System.Drawing.Size(858, 628)
        Me.TabPageObsAnteMorten.TabIndex = 5
        Me.TabPageObsAnteMorten.Text = "Observaciones ante-mortem"
        Me.TabPageObsAnteMorten.UseVisualStyleBackColor = True
        '
        'TObsAnteMortem
        '
        Me.TObsAnteMortem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsAnteMortem.Location = New System.Drawing.Point(4, 4)
        Me.TObsAnteMortem.Name = "TObsAnteMortem"
        Me.TObsAnteMortem.Size = New System.Drawing.Size(850, 620)
        Me.TObsAnteMortem.TabIndex = 0
        '
        'TabPageDecomisos
        '
        Me.TabPageDecomisos.Controls.Add(Me.TDecomisosPartida)
        Me.TabPageDecomisos.Controls.Add(Me.PanelControl1)
        Me.TabPageDecomisos.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDecomisos.Name = "TabPageDecomisos"
        Me.TabPageDecomisos.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageDecomisos.Size = New System.Drawing.Size(858, 628)
        Me.TabPageDecomisos.TabIndex = 4
        Me.TabPageDecomisos.Text = "Decomisos de la partida"
        Me.TabPageDecomisos.UseVisualStyleBackColor = True
        '
        'TDecomisosPartida
        '
        Me.TDecomisosPartida.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TDecomisosPartida.Location = New System.Drawing.Point(4, 91)
        Me.TDecomisosPartida.Name = "TDecomisosPartida"
        Me.TDecomisosPartida.Size = New System.Drawing.Size(850, 533)
        Me.TDecomisosPartida.TabIndex = 1
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.TNumPulmonesDec)
        Me.PanelControl1.Controls.Add(Me.Label49)
        Me.PanelControl1.Controls.Add(Me.TNumHigadosDec)
        Me.PanelControl1.Controls.Add(Me.Label48)
        Me.PanelControl1.Controls.Add(Me.LDecomisos)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(4, 4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(850, 87)
        Me.PanelControl1.TabIndex = 0
        '
        'TNumPulmonesDec
        '
        Me.TNumPulmonesDec.Location = New System.Drawing.Point(409, 44)
        Me.TNumPulmonesDec.Name = "TNumPulmonesDec"
        Me.TNumPulmonesDec.Size = New System.Drawing.Size(100, 21)
        Me.TNumPulmonesDec.TabIndex = 12
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(289, 47)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(107, 13)
        Me.Label49.TabIndex = 11
        Me.Label49.Text = "Número de pulmones"
        '
        'TNumHigadosDec
        '
        Me.TNumHigadosDec.Location = New System.Drawing.Point(409, 17)
        Me.TNumHigadosDec.Name = "TNumHigadosDec"
        Me.TNumHigadosDec.Size = New System.Drawing.Size(100, 21)
        Me.TNumHigadosDec.TabIndex = 10
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(289, 20)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(99, 13)
        Me.Label48.TabIndex = 9
        Me.Label48.Text = "Número de hígados"
        '
        'LDecomisos
        '
        Me.LDecomisos.Location = New System.Drawing.Point(15, 20)
        Me.LDecomisos.Name = "LDecomisos"
        Me.LDecomisos.Size = New System.Drawing.Size(189, 13)
        Me.LDecomisos.TabIndex = 0
        Me.LDecomisos.Text = "Decomisos definidos a nivel de partida: "
        '
        'TabPageObsAutorizacion
        '
        Me.TabPageObsAutorizacion.Controls.Add(Me.TObsAutorizacion)
        Me.TabPageObsAutorizacion.Location = New System.Drawing.Point(4, 22)
        Me.TabPageObsAutorizacion.Name = "TabPageObsAutorizacion"
        Me.TabPageObsAutorizacion.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPageObsAutorizacion.Size = New System.Drawing.Size(858, 628)
        Me.TabPageObsAutorizacion.TabIndex = 6
        Me.TabPageObsAutorizacion.Text = "Observaciones autorización"
        Me.TabPageObsAutorizacion.UseVisualStyleBackColor = True
        '
        'TObsAutorizacion
        '
        Me.TObsAutorizacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsAutorizacion.Location = New System.Drawing.Point(4, 4)
        Me.TObsAutorizacion.Name = "TObsAutorizacion"
        Me.TObsAutorizacion.Size = New System.Drawing.Size(850, 620)
        Me.TObsAutorizacion.TabIndex = 1
        '
        'TabObs
        '
        Me.TabObs.Controls.Add(Me.TObservacion)
        Me.TabObs.Location = New System.Drawing.Point(4, 22)
        Me.TabObs.Name = "TabObs"
        Me.TabObs.Padding = New System.Windows.Forms.Padding(3)
        Me.TabObs.Size = New System.Drawing.Size(858, 628)
        Me.TabObs.TabIndex = 1
        Me.TabObs.Text = "Observaciones"
        Me.TabObs.UseVisualStyleBackColor = True
        '
        'TObservacion
        '
        Me.TObservacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservacion.Location = New System.Drawing.Point(3, 3)
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.Size = New System.Drawing.Size(852, 622)
        Me.TObservacion.TabIndex = 1
        '
        'FMatanzaPorcinoRegistrarPartida
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 692)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FMatanzaPorcinoRegistrarPartida"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registro de partida de matanza"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrDatosPrincipales.ResumeLayout(False)
        Me.GrDatosPrincipales.PerformLayout()
        CType(Me.GrTipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTipo.ResumeLayout(False)
        Me.GrTipo.PerformLayout()
        CType(Me.ChCompra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMaquila.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrPlanificacion.ResumeLayout(False)
        Me.GrPlanificacion.PerformLayout()
        Me.GrValoracion.ResumeLayout(False)
        Me.GrValoracion.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GrRegistro.ResumeLayout(False)
        Me.GrRegistro.PerformLayout()
        Me.GrClasificacion.ResumeLayout(False)
        Me.GrClasificacion.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabMultiguia.ResumeLayout(False)
        CType(Me.GrMultiguia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLineas.ResumeLayout(False)
        Me.TabLineas.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.TabPageObsAnteMorten.ResumeLayout(False)
        CType(Me.TObsAnteMortem.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageDecomisos.ResumeLayout(False)
        CType(Me.TDecomisosPartida.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.TabPageObsAutorizacion.ResumeLayout(False)
        CType(Me.TObsAutorizacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObs.ResumeLayout(False)
        Me.TabObs.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
