Namespace StrTrazabilidad
Partial Class FKJ
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FKJ))
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabAlmacen = New System.Windows.Forms.TabPage()
        Me.TabStock = New System.Windows.Forms.TabControl()
        Me.TabStockKJ = New System.Windows.Forms.TabPage()
        Me.LV = New System.Windows.Forms.ListView()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BFamilia = New System.Windows.Forms.Button()
        Me.TFamilia = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CoTipoLista = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RaAgrupado = New System.Windows.Forms.RadioButton()
        Me.RaDetallado = New System.Windows.Forms.RadioButton()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Lista = New System.Windows.Forms.ToolStripSplitButton()
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuscarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuscarSiguienteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_VerProduccion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbStockCerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabSolicitarMercancia = New System.Windows.Forms.TabPage()
        Me.DataGr = New StrControles.StrGrid()
        Me.StrPanelEti = New StrControles.StrPanel()
        Me.LKJ = New System.Windows.Forms.Label()
        Me.CoEtiquetadora = New System.Windows.Forms.ComboBox()
        Me.LImpr = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.CoEtiqueta = New System.Windows.Forms.ComboBox()
        Me.BVerEtiqueta = New System.Windows.Forms.Button()
        Me.LEtiqueta = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.PanelSolicitarMercancia = New System.Windows.Forms.Panel()
        Me.ChNoDividir = New System.Windows.Forms.CheckBox()
        Me.ChMantenerKjOrder = New System.Windows.Forms.CheckBox()
        Me.ChLoteAsignado = New System.Windows.Forms.CheckBox()
        Me.TCodArt = New System.Windows.Forms.TextBox()
        Me.BCodArt = New System.Windows.Forms.Button()
        Me.l_l_3 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GrFEntrega = New System.Windows.Forms.GroupBox()
        Me.BFEntregaFin = New System.Windows.Forms.Button()
        Me.BFEntregaIni = New System.Windows.Forms.Button()
        Me.TFEntregaFin = New System.Windows.Forms.TextBox()
        Me.TFEntregaIni = New System.Windows.Forms.TextBox()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.GrFiltrosPedido = New System.Windows.Forms.GroupBox()
        Me.BTerceroInterno = New System.Windows.Forms.Button()
        Me.TTerceroInterno = New System.Windows.Forms.TextBox()
        Me.L_L_16 = New System.Windows.Forms.Label()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.L_L_1 = New System.Windows.Forms.Label()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.TCodPedido = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BNinguna = New System.Windows.Forms.Button()
        Me.BTodas = New System.Windows.Forms.Button()
        Me.CoUbicacion = New System.Windows.Forms.ComboBox()
        Me.LUbicacion = New System.Windows.Forms.Label()
        Me.ChPesoInterno = New System.Windows.Forms.CheckBox()
        Me.ChInfo = New System.Windows.Forms.CheckBox()
        Me.CoTipoExpedicion = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CoLote = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.CoOrden = New System.Windows.Forms.ComboBox()
        Me.ChComprobarStock = New System.Windows.Forms.CheckBox()
        Me.ChIncluirSolicitadas = New System.Windows.Forms.CheckBox()
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Rehacer = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_PreasignarLotes = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.CoDestinoForzado = New System.Windows.Forms.ToolStripComboBox()
        Me.TSB_SolicitarMercancia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabMovimientos = New System.Windows.Forms.TabPage()
        Me.TabMov = New System.Windows.Forms.TabControl()
        Me.TabAcciones = New System.Windows.Forms.TabPage()
        Me.ListLog = New System.Windows.Forms.ListBox()
        Me.BImportar_PT = New System.Windows.Forms.Button()
        Me.BImportar_ET = New System.Windows.Forms.Button()
        Me.BImportarTodos = New System.Windows.Forms.Button()
        Me.TabLista = New System.Windows.Forms.TabPage()
        Me.LvMov = New System.Windows.Forms.ListView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.LNombreId = New System.Windows.Forms.Label()
        Me.CoTipoMovimiento = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TMovLote = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.BMovArticulo = New System.Windows.Forms.Button()
        Me.TMovArticulo = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BMovFamilia = New System.Windows.Forms.Button()
        Me.TMovFamilia = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.CoTipoListaMov = New System.Windows.Forms.ComboBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSS_MovLista = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSM_MovRehacerLista = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_MovCopiarLista = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_MovBuscar = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_MovBuscarSiguiente = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSM_MovCerrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_MovImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TabConfiguracion = New System.Windows.Forms.TabPage()
        Me.BEvdebexDestinosGrupos = New System.Windows.Forms.Button()
        Me.BEvdebexDestinos = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GrConexion = New System.Windows.Forms.GroupBox()
        Me.TCadenaConexion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrResources = New System.Windows.Forms.GroupBox()
        Me.TNombreResourceProducto = New System.Windows.Forms.TextBox()
        Me.TResourceProducto = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TNombreResourceEntradaTransformacion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TResourceEntradaTransformacion = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabC.SuspendLayout()
        Me.TabAlmacen.SuspendLayout()
        Me.TabStock.SuspendLayout()
        Me.TabStockKJ.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabSolicitarMercancia.SuspendLayout()
        Me.StrPanelEti.SuspendLayout()
        Me.PanelSolicitarMercancia.SuspendLayout()
        Me.GrFEntrega.SuspendLayout()
        Me.GrFiltrosPedido.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.TabMovimientos.SuspendLayout()
        Me.TabMov.SuspendLayout()
        Me.TabAcciones.SuspendLayout()
        Me.TabLista.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.TabConfiguracion.SuspendLayout()
        Me.GrConexion.SuspendLayout()
        Me.GrResources.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabAlmacen)
        Me.TabC.Controls.Add(Me.TabMovimientos)
        Me.TabC.Controls.Add(Me.TabConfiguracion)
        Me.TabC.Location = New System.Drawing.Point(12, 12)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(897, 462)
        Me.TabC.TabIndex = 0
        '
        'TabAlmacen
        '
        Me.TabAlmacen.Controls.Add(Me.TabStock)
        Me.TabAlmacen.Location = New System.Drawing.Point(4, 22)
        Me.TabAlmacen.Name = "TabAlmacen"
        Me.TabAlmacen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAlmacen.Size = New System.Drawing.Size(889, 436)
        Me.TabAlmacen.TabIndex = 0
        Me.TabAlmacen.Text = "Almacén"
        Me.TabAlmacen.UseVisualStyleBackColor = True
        '
        'TabStock
        '
        Me.TabStock.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabStock.Controls.Add(Me.TabStockKJ)
        Me.TabStock.Controls.Add(Me.TabSolicitarMercancia)
        Me.TabStock.Location = New System.Drawing.Point(6, 6)
        Me.TabStock.Name = "TabStock"
        Me.TabStock.SelectedIndex = 0
        Me.TabStock.Size = New System.Drawing.Size(877, 424)
        Me.TabStock.TabIndex = 0
        '
        'TabStockKJ
        '
        Me.TabStockKJ.Controls.Add(Me.LV)
        Me.TabStockKJ.Controls.Add(Me.PanelTop)
        Me.TabStockKJ.Controls.Add(Me.ToolStrip1)
        Me.TabStockKJ.Location = New System.Drawing.Point(4, 22)
        Me.TabStockKJ.Name = "TabStockKJ"
        Me.TabStockKJ.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStockKJ.Size = New System.Drawing.Size(869, 398)
        Me.TabStockKJ.TabIndex = 0
        Me.TabStockKJ.Text = "Stock KJ"
        Me.TabStockKJ.UseVisualStyleBackColor = True
        '
        'LV
        '
        Me.LV.AllowColumnReorder = True
        Me.LV.AllowDrop = True
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(3, 102)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(863, 293)
        Me.LV.TabIndex = 50
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.GroupBox4)
        Me.PanelTop.Controls.Add(Me.GroupBox3)
        Me.PanelTop.Controls.Add(Me.GroupBox2)
        Me.PanelTop.Controls.Add(Me.GroupBox1)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(3, 28)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(863, 74)
        Me.PanelTop.TabIndex = 49
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TLote)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Location = New System.Drawing.Point(629, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(199, 64)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Lote"
        '
        'TLote
        '
        Me.TLote.AcceptsReturn = True
        Me.TLote.BackColor = System.Drawing.SystemColors.Window
        Me.TLote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote.Location = New System.Drawing.Point(41, 16)
        Me.TLote.MaxLength = 0
        Me.TLote.Name = "TLote"
        Me.TLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote.Size = New System.Drawing.Size(152, 20)
        Me.TLote.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(7, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(28, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Lote"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.BArticulo)
        Me.GroupBox3.Controls.Add(Me.TArticulo)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.BFamilia)
        Me.GroupBox3.Controls.Add(Me.TFamilia)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(326, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(297, 64)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Filtro"
        '
        'BArticulo
        '
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(258, 36)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BArticulo.TabIndex = 14
        Me.BArticulo.TabStop = False
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        '
        'TArticulo
        '
        Me.TArticulo.AcceptsReturn = True
        Me.TArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulo.Location = New System.Drawing.Point(63, 37)
        Me.TArticulo.MaxLength = 0
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticulo.Size = New System.Drawing.Size(194, 20)
        Me.TArticulo.TabIndex = 13
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(7, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Artículo"
        '
        'BFamilia
        '
        Me.BFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.BFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFamilia.Location = New System.Drawing.Point(258, 15)
        Me.BFamilia.Name = "BFamilia"
        Me.BFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFamilia.Size = New System.Drawing.Size(33, 21)
        Me.BFamilia.TabIndex = 11
        Me.BFamilia.TabStop = False
        Me.BFamilia.Text = "..."
        Me.BFamilia.UseVisualStyleBackColor = False
        '
        'TFamilia
        '
        Me.TFamilia.AcceptsReturn = True
        Me.TFamilia.BackColor = System.Drawing.SystemColors.Window
        Me.TFamilia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFamilia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFamilia.Location = New System.Drawing.Point(63, 16)
        Me.TFamilia.MaxLength = 0
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFamilia.Size = New System.Drawing.Size(194, 20)
        Me.TFamilia.TabIndex = 10
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(7, 19)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Text = "Familia"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CoTipoLista)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(160, 64)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tipo de lista"
        '
        'CoTipoLista
        '
        Me.CoTipoLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoLista.FormattingEnabled = True
        Me.CoTipoLista.Location = New System.Drawing.Point(6, 19)
        Me.CoTipoLista.Name = "CoTipoLista"
        Me.CoTipoLista.Size = New System.Drawing.Size(148, 21)
        Me.CoTipoLista.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RaAgrupado)
        Me.GroupBox1.Controls.Add(Me.RaDetallado)
        Me.GroupBox1.Location = New System.Drawing.Point(169, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(151, 64)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Detalle"
        '
        'RaAgrupado
        '
        Me.RaAgrupado.AutoSize = True
        Me.RaAgrupado.BackColor = System.Drawing.Color.Transparent
        Me.RaAgrupado.Checked = True
        Me.RaAgrupado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaAgrupado.Location = New System.Drawing.Point(15, 19)
        Me.RaAgrupado.Name = "RaAgrupado"
        Me.RaAgrupado.Size = New System.Drawing.Size(132, 17)
        Me.RaAgrupado.TabIndex = 1
        Me.RaAgrupado.TabStop = True
        Me.RaAgrupado.Text = "Agrupado por artículos"
        Me.RaAgrupado.UseVisualStyleBackColor = False
        '
        'RaDetallado
        '
        Me.RaDetallado.AutoSize = True
        Me.RaDetallado.BackColor = System.Drawing.Color.Transparent
        Me.RaDetallado.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaDetallado.Location = New System.Drawing.Point(15, 39)
        Me.RaDetallado.Name = "RaDetallado"
        Me.RaDetallado.Size = New System.Drawing.Size(69, 17)
        Me.RaDetallado.TabIndex = 2
        Me.RaDetallado.Text = "Detallado"
        Me.RaDetallado.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Lista, Me.TSB_Imprimir, Me.ToolStripSeparator3, Me.TSB_VerProduccion, Me.ToolStripSeparator4, Me.TSB_Editar, Me.TSB_Borrar, Me.ToolStripSeparator10, Me.TsbStockCerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(863, 25)
        Me.ToolStrip1.TabIndex = 48
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Lista
        '
        Me.TSB_Lista.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.CopiarListaToolStripMenuItem, Me.ToolStripSeparator1, Me.BuscarToolStripMenuItem, Me.BuscarSiguienteToolStripMenuItem, Me.ToolStripSeparator2, Me.CerrarToolStripMenuItem})
        Me.TSB_Lista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Lista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Lista.Name = "TSB_Lista"
        Me.TSB_Lista.Size = New System.Drawing.Size(63, 22)
        Me.TSB_Lista.Text = "Lista"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'CopiarListaToolStripMenuItem
        '
        Me.CopiarListaToolStripMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaToolStripMenuItem.Name = "CopiarListaToolStripMenuItem"
        Me.CopiarListaToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CopiarListaToolStripMenuItem.Text = "Copiar lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(157, 6)
        '
        'BuscarToolStripMenuItem
        '
        Me.BuscarToolStripMenuItem.Image = My.Resources.Imagenes.FindHS
        Me.BuscarToolStripMenuItem.Name = "BuscarToolStripMenuItem"
        Me.BuscarToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.BuscarToolStripMenuItem.Text = "Buscar"
        '
        'BuscarSiguienteToolStripMenuItem
        '
        Me.BuscarSiguienteToolStripMenuItem.Image = My.Resources.Imagenes.FindNextHS
        Me.BuscarSiguienteToolStripMenuItem.Name = "BuscarSiguienteToolStripMenuItem"
        Me.BuscarSiguienteToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.BuscarSiguienteToolStripMenuItem.Text = "Buscar siguiente"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(157, 6)
        '
        'CerrarToolStripMenuItem
        '
        Me.CerrarToolStripMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarToolStripMenuItem.Name = "CerrarToolStripMenuItem"
        Me.CerrarToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.CerrarToolStripMenuItem.Text = "Cerrar"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_VerProduccion
        '
        Me.TSB_VerProduccion.Image = My.Resources.Imagenes.ActualSizeHS
        Me.TSB_VerProduccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VerProduccion.Name = "TSB_VerProduccion"
        Me.TSB_VerProduccion.Size = New System.Drawing.Size(108, 22)
        Me.TSB_VerProduccion.Text = "Ver producción"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "Editar"
        Me.TSB_Editar.Visible = False
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Borrar.Text = "Borrar"
        Me.TSB_Borrar.Visible = False
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'TsbStockCerrar
        '
        Me.TsbStockCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TsbStockCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbStockCerrar.Name = "TsbStockCerrar"
        Me.TsbStockCerrar.Size = New System.Drawing.Size(59, 22)
        Me.TsbStockCerrar.Text = "Cerrar"
        '
        'TabSolicitarMercancia
        '
        Me.TabSolicitarMercancia.Controls.Add(Me.DataGr)
        Me.TabSolicitarMercancia.Controls.Add(Me.StrPanelEti)
        Me.TabSolicitarMercancia.Controls.Add(Me.PanelSolicitarMercancia)
        Me.TabSolicitarMercancia.Controls.Add(Me.ToolStrip3)
        Me.TabSolicitarMercancia.Location = New System.Drawing.Point(4, 22)
        Me.TabSolicitarMercancia.Name = "TabSolicitarMercancia"
        Me.TabSolicitarMercancia.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSolicitarMercancia.Size = New System.Drawing.Size(869, 398)
        Me.TabSolicitarMercancia.TabIndex = 1
        Me.TabSolicitarMercancia.Text = "Solicitar mercancía"
        Me.TabSolicitarMercancia.UseVisualStyleBackColor = True
        '
        'DataGr
        '
        Me.DataGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.DataGr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGr.Location = New System.Drawing.Point(3, 175)
        Me.DataGr.MostrarPanelInferior = False
        Me.DataGr.MostrarPanelSuperior = False
        Me.DataGr.Name = "DataGr"
        Me.DataGr.PieActualizacionAutomatica = False
        Me.DataGr.Size = New System.Drawing.Size(863, 185)
        Me.DataGr.TabIndex = 22
        '
        'StrPanelEti
        '
        Me.StrPanelEti.BordeTexto = CType(5, StrControles.StrPanel.StrBorderStyle)
        Me.StrPanelEti.CentrarTitulo = False
        Me.StrPanelEti.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanelEti.Controls.Add(Me.LKJ)
        Me.StrPanelEti.Controls.Add(Me.CoEtiquetadora)
        Me.StrPanelEti.Controls.Add(Me.LImpr)
        Me.StrPanelEti.Controls.Add(Me.Label16)
        Me.StrPanelEti.Controls.Add(Me.CoEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.BVerEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.LEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.Label17)
        Me.StrPanelEti.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StrPanelEti.Grosor = 1.0!
        Me.StrPanelEti.Location = New System.Drawing.Point(3, 360)
        Me.StrPanelEti.MargenDerecha = 1.0!
        Me.StrPanelEti.MargenInferior = 1.0!
        Me.StrPanelEti.MargenIzquierda = 1.0!
        Me.StrPanelEti.MargenSuperior = 1.0!
        Me.StrPanelEti.Name = "StrPanelEti"
        Me.StrPanelEti.Radio = 10.0!
        Me.StrPanelEti.RellenarFondo = True
        Me.StrPanelEti.Size = New System.Drawing.Size(863, 35)
        Me.StrPanelEti.TabIndex = 11
        Me.StrPanelEti.Text = Nothing
        '
        'LKJ
        '
        Me.LKJ.AutoSize = True
        Me.LKJ.BackColor = System.Drawing.SystemColors.Control
        Me.LKJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LKJ.Location = New System.Drawing.Point(195, 10)
        Me.LKJ.Name = "LKJ"
        Me.LKJ.Size = New System.Drawing.Size(19, 13)
        Me.LKJ.TabIndex = 2
        Me.LKJ.Text = "KJ"
        Me.LKJ.Visible = False
        '
        'CoEtiquetadora
        '
        Me.CoEtiquetadora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiquetadora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiquetadora.Location = New System.Drawing.Point(481, 8)
        Me.CoEtiquetadora.Name = "CoEtiquetadora"
        Me.CoEtiquetadora.Size = New System.Drawing.Size(105, 21)
        Me.CoEtiquetadora.TabIndex = 5
        '
        'LImpr
        '
        Me.LImpr.AutoSize = True
        Me.LImpr.BackColor = System.Drawing.Color.Transparent
        Me.LImpr.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LImpr.Location = New System.Drawing.Point(771, 12)
        Me.LImpr.Name = "LImpr"
        Me.LImpr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpr.Size = New System.Drawing.Size(79, 13)
        Me.LImpr.TabIndex = 21
        Me.LImpr.Text = "F1-CANCELAR"
        Me.LImpr.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Location = New System.Drawing.Point(413, 11)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 13)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Etiquetadora"
        '
        'CoEtiqueta
        '
        Me.CoEtiqueta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiqueta.Location = New System.Drawing.Point(84, 7)
        Me.CoEtiqueta.Name = "CoEtiqueta"
        Me.CoEtiqueta.Size = New System.Drawing.Size(105, 24)
        Me.CoEtiqueta.TabIndex = 1
        '
        'BVerEtiqueta
        '
        Me.BVerEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.BVerEtiqueta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BVerEtiqueta.Image = CType(resources.GetObject("BVerEtiqueta.Image"), System.Drawing.Image)
        Me.BVerEtiqueta.Location = New System.Drawing.Point(630, 6)
        Me.BVerEtiqueta.Name = "BVerEtiqueta"
        Me.BVerEtiqueta.Size = New System.Drawing.Size(36, 24)
        Me.BVerEtiqueta.TabIndex = 3
        Me.BVerEtiqueta.UseVisualStyleBackColor = False
        '
        'LEtiqueta
        '
        Me.LEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.LEtiqueta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LEtiqueta.Location = New System.Drawing.Point(220, 8)
        Me.LEtiqueta.Name = "LEtiqueta"
        Me.LEtiqueta.Size = New System.Drawing.Size(187, 21)
        Me.LEtiqueta.TabIndex = 6
        Me.LEtiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Location = New System.Drawing.Point(11, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Etiqueta prep."
        '
        'PanelSolicitarMercancia
        '
        Me.PanelSolicitarMercancia.Controls.Add(Me.ChNoDividir)
        Me.PanelSolicitarMercancia.Controls.Add(Me.ChMantenerKjOrder)
        Me.PanelSolicitarMercancia.Controls.Add(Me.ChLoteAsignado)
        Me.PanelSolicitarMercancia.Controls.Add(Me.TCodArt)
        Me.PanelSolicitarMercancia.Controls.Add(Me.BCodArt)
        Me.PanelSolicitarMercancia.Controls.Add(Me.l_l_3)
        Me.PanelSolicitarMercancia.Controls.Add(Me.Label19)
        Me.PanelSolicitarMercancia.Controls.Add(Me.GrFEntrega)
        Me.PanelSolicitarMercancia.Controls.Add(Me.GrFiltrosPedido)
        Me.PanelSolicitarMercancia.Controls.Add(Me.BNinguna)
        Me.PanelSolicitarMercancia.Controls.Add(Me.BTodas)
        Me.PanelSolicitarMercancia.Controls.Add(Me.CoUbicacion)
        Me.PanelSolicitarMercancia.Controls.Add(Me.LUbicacion)
        Me.PanelSolicitarMercancia.Controls.Add(Me.ChPesoInterno)
        Me.PanelSolicitarMercancia.Controls.Add(Me.ChInfo)
        Me.PanelSolicitarMercancia.Controls.Add(Me.CoTipoExpedicion)
        Me.PanelSolicitarMercancia.Controls.Add(Me.Label13)
        Me.PanelSolicitarMercancia.Controls.Add(Me.CoLote)
        Me.PanelSolicitarMercancia.Controls.Add(Me.Label14)
        Me.PanelSolicitarMercancia.Controls.Add(Me.Label15)
        Me.PanelSolicitarMercancia.Controls.Add(Me.CoOrden)
        Me.PanelSolicitarMercancia.Controls.Add(Me.ChComprobarStock)
        Me.PanelSolicitarMercancia.Controls.Add(Me.ChIncluirSolicitadas)
        Me.PanelSolicitarMercancia.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSolicitarMercancia.Location = New System.Drawing.Point(3, 28)
        Me.PanelSolicitarMercancia.Name = "PanelSolicitarMercancia"
        Me.PanelSolicitarMercancia.Size = New System.Drawing.Size(863, 147)
        Me.PanelSolicitarMercancia.TabIndex = 0
        '
        'ChNoDividir
        '
        Me.ChNoDividir.AutoSize = True
        Me.ChNoDividir.Checked = True
        Me.ChNoDividir.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChNoDividir.Location = New System.Drawing.Point(719, 122)
        Me.ChNoDividir.Name = "ChNoDividir"
        Me.ChNoDividir.Size = New System.Drawing.Size(102, 17)
        Me.ChNoDividir.TabIndex = 36
        Me.ChNoDividir.Text = "No dividir líneas"
        Me.ChNoDividir.UseVisualStyleBackColor = True
        '
        'ChMantenerKjOrder
        '
        Me.ChMantenerKjOrder.AutoSize = True
        Me.ChMantenerKjOrder.Checked = True
        Me.ChMantenerKjOrder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChMantenerKjOrder.Location = New System.Drawing.Point(517, 122)
        Me.ChMantenerKjOrder.Name = "ChMantenerKjOrder"
        Me.ChMantenerKjOrder.Size = New System.Drawing.Size(196, 17)
        Me.ChMantenerKjOrder.TabIndex = 35
        Me.ChMantenerKjOrder.Text = "Mantener número de ORDER de KJ"
        Me.ChMantenerKjOrder.UseVisualStyleBackColor = True
        '
        'ChLoteAsignado
        '
        Me.ChLoteAsignado.AutoSize = True
        Me.ChLoteAsignado.Location = New System.Drawing.Point(770, 58)
        Me.ChLoteAsignado.Name = "ChLoteAsignado"
        Me.ChLoteAsignado.Size = New System.Drawing.Size(93, 17)
        Me.ChLoteAsignado.TabIndex = 34
        Me.ChLoteAsignado.Text = "Lote asignado"
        Me.ChLoteAsignado.UseVisualStyleBackColor = True
        '
        'TCodArt
        '
        Me.TCodArt.AcceptsReturn = True
        Me.TCodArt.BackColor = System.Drawing.SystemColors.Window
        Me.TCodArt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodArt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodArt.Location = New System.Drawing.Point(611, 90)
        Me.TCodArt.MaxLength = 0
        Me.TCodArt.Name = "TCodArt"
        Me.TCodArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodArt.Size = New System.Drawing.Size(144, 20)
        Me.TCodArt.TabIndex = 32
        '
        'BCodArt
        '
        Me.BCodArt.BackColor = System.Drawing.SystemColors.Control
        Me.BCodArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodArt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodArt.Location = New System.Drawing.Point(756, 90)
        Me.BCodArt.Name = "BCodArt"
        Me.BCodArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodArt.Size = New System.Drawing.Size(33, 21)
        Me.BCodArt.TabIndex = 33
        Me.BCodArt.Text = "..."
        Me.BCodArt.UseVisualStyleBackColor = False
        '
        'l_l_3
        '
        Me.l_l_3.AutoSize = True
        Me.l_l_3.BackColor = System.Drawing.Color.Transparent
        Me.l_l_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_3.Location = New System.Drawing.Point(526, 94)
        Me.l_l_3.Name = "l_l_3"
        Me.l_l_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_3.Size = New System.Drawing.Size(49, 13)
        Me.l_l_3.TabIndex = 31
        Me.l_l_3.Text = "Artículos"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 109)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 13)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Marcar:"
        '
        'GrFEntrega
        '
        Me.GrFEntrega.BackColor = System.Drawing.Color.Transparent
        Me.GrFEntrega.Controls.Add(Me.BFEntregaFin)
        Me.GrFEntrega.Controls.Add(Me.BFEntregaIni)
        Me.GrFEntrega.Controls.Add(Me.TFEntregaFin)
        Me.GrFEntrega.Controls.Add(Me.TFEntregaIni)
        Me.GrFEntrega.Controls.Add(Me.LFecha_1)
        Me.GrFEntrega.Controls.Add(Me.LFecha_0)
        Me.GrFEntrega.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFEntrega.Location = New System.Drawing.Point(332, 61)
        Me.GrFEntrega.Name = "GrFEntrega"
        Me.GrFEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrFEntrega.Size = New System.Drawing.Size(149, 81)
        Me.GrFEntrega.TabIndex = 29
        Me.GrFEntrega.TabStop = False
        Me.GrFEntrega.Text = "&Fechas ENTREGA"
        '
        'BFEntregaFin
        '
        Me.BFEntregaFin.BackColor = System.Drawing.SystemColors.Control
        Me.BFEntregaFin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFEntregaFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFEntregaFin.Location = New System.Drawing.Point(111, 48)
        Me.BFEntregaFin.Name = "BFEntregaFin"
        Me.BFEntregaFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFEntregaFin.Size = New System.Drawing.Size(33, 21)
        Me.BFEntregaFin.TabIndex = 5
        Me.BFEntregaFin.TabStop = False
        Me.BFEntregaFin.Text = "..."
        Me.BFEntregaFin.UseVisualStyleBackColor = False
        '
        'BFEntregaIni
        '
        Me.BFEntregaIni.BackColor = System.Drawing.SystemColors.Control
        Me.BFEntregaIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFEntregaIni.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFEntregaIni.Location = New System.Drawing.Point(111, 27)
        Me.BFEntregaIni.Name = "BFEntregaIni"
        Me.BFEntregaIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFEntregaIni.Size = New System.Drawing.Size(33, 21)
        Me.BFEntregaIni.TabIndex = 2
        Me.BFEntregaIni.TabStop = False
        Me.BFEntregaIni.Text = "..."
        Me.BFEntregaIni.UseVisualStyleBackColor = False
        '
        'TFEntregaFin
        '
        Me.TFEntregaFin.AcceptsReturn = True
        Me.TFEntregaFin.BackColor = System.Drawing.SystemColors.Window
        Me.TFEntregaFin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFEntregaFin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFEntregaFin.Location = New System.Drawing.Point(41, 48)
        Me.TFEntregaFin.MaxLength = 0
        Me.TFEntregaFin.Name = "TFEntregaFin"
        Me.TFEntregaFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFEntregaFin.Size = New System.Drawing.Size(69, 20)
        Me.TFEntregaFin.TabIndex = 4
        '
        'TFEntregaIni
        '
        Me.TFEntregaIni.AcceptsReturn = True
        Me.TFEntregaIni.BackColor = System.Drawing.SystemColors.Window
        Me.TFEntregaIni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFEntregaIni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFEntregaIni.Location = New System.Drawing.Point(41, 27)
        Me.TFEntregaIni.MaxLength = 0
        Me.TFEntregaIni.Name = "TFEntregaIni"
        Me.TFEntregaIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFEntregaIni.Size = New System.Drawing.Size(69, 20)
        Me.TFEntregaIni.TabIndex = 1
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(4, 51)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_1.TabIndex = 3
        Me.LFecha_1.Text = "Hasta"
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(4, 30)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_0.TabIndex = 0
        Me.LFecha_0.Text = "Desde"
        '
        'GrFiltrosPedido
        '
        Me.GrFiltrosPedido.Controls.Add(Me.BTerceroInterno)
        Me.GrFiltrosPedido.Controls.Add(Me.TTerceroInterno)
        Me.GrFiltrosPedido.Controls.Add(Me.L_L_16)
        Me.GrFiltrosPedido.Controls.Add(Me.TCliente)
        Me.GrFiltrosPedido.Controls.Add(Me.L_L_1)
        Me.GrFiltrosPedido.Controls.Add(Me.BCliente)
        Me.GrFiltrosPedido.Controls.Add(Me.TCodPedido)
        Me.GrFiltrosPedido.Controls.Add(Me.Label18)
        Me.GrFiltrosPedido.Location = New System.Drawing.Point(111, 61)
        Me.GrFiltrosPedido.Name = "GrFiltrosPedido"
        Me.GrFiltrosPedido.Size = New System.Drawing.Size(215, 81)
        Me.GrFiltrosPedido.TabIndex = 28
        Me.GrFiltrosPedido.TabStop = False
        Me.GrFiltrosPedido.Text = "Filtro pedidos"
        '
        'BTerceroInterno
        '
        Me.BTerceroInterno.BackColor = System.Drawing.SystemColors.Control
        Me.BTerceroInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTerceroInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTerceroInterno.Location = New System.Drawing.Point(174, 56)
        Me.BTerceroInterno.Name = "BTerceroInterno"
        Me.BTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTerceroInterno.Size = New System.Drawing.Size(33, 21)
        Me.BTerceroInterno.TabIndex = 120
        Me.BTerceroInterno.Text = "..."
        Me.BTerceroInterno.UseVisualStyleBackColor = False
        '
        'TTerceroInterno
        '
        Me.TTerceroInterno.AcceptsReturn = True
        Me.TTerceroInterno.BackColor = System.Drawing.SystemColors.Window
        Me.TTerceroInterno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTerceroInterno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTerceroInterno.Location = New System.Drawing.Point(74, 57)
        Me.TTerceroInterno.MaxLength = 0
        Me.TTerceroInterno.Name = "TTerceroInterno"
        Me.TTerceroInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTerceroInterno.Size = New System.Drawing.Size(98, 20)
        Me.TTerceroInterno.TabIndex = 119
        '
        'L_L_16
        '
        Me.L_L_16.AutoSize = True
        Me.L_L_16.BackColor = System.Drawing.Color.Transparent
        Me.L_L_16.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_16.Location = New System.Drawing.Point(6, 60)
        Me.L_L_16.Name = "L_L_16"
        Me.L_L_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_16.Size = New System.Drawing.Size(67, 13)
        Me.L_L_16.TabIndex = 118
        Me.L_L_16.Text = "Terc. interno"
        '
        'TCliente
        '
        Me.TCliente.AcceptsReturn = True
        Me.TCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCliente.Location = New System.Drawing.Point(74, 35)
        Me.TCliente.MaxLength = 0
        Me.TCliente.Name = "TCliente"
        Me.TCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCliente.Size = New System.Drawing.Size(98, 20)
        Me.TCliente.TabIndex = 21
        '
        'L_L_1
        '
        Me.L_L_1.AutoSize = True
        Me.L_L_1.BackColor = System.Drawing.Color.Transparent
        Me.L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_1.Location = New System.Drawing.Point(6, 38)
        Me.L_L_1.Name = "L_L_1"
        Me.L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_1.Size = New System.Drawing.Size(44, 13)
        Me.L_L_1.TabIndex = 20
        Me.L_L_1.Text = "Clientes"
        '
        'BCliente
        '
        Me.BCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(174, 34)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCliente.Size = New System.Drawing.Size(33, 21)
        Me.BCliente.TabIndex = 22
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = False
        '
        'TCodPedido
        '
        Me.TCodPedido.Location = New System.Drawing.Point(74, 13)
        Me.TCodPedido.Name = "TCodPedido"
        Me.TCodPedido.Size = New System.Drawing.Size(133, 20)
        Me.TCodPedido.TabIndex = 19
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 13)
        Me.Label18.TabIndex = 18
        Me.Label18.Text = "Cod.Pedido"
        '
        'BNinguna
        '
        Me.BNinguna.Location = New System.Drawing.Point(49, 122)
        Me.BNinguna.Name = "BNinguna"
        Me.BNinguna.Size = New System.Drawing.Size(59, 23)
        Me.BNinguna.TabIndex = 27
        Me.BNinguna.Text = "Ninguna"
        Me.BNinguna.UseVisualStyleBackColor = True
        '
        'BTodas
        '
        Me.BTodas.Location = New System.Drawing.Point(3, 122)
        Me.BTodas.Name = "BTodas"
        Me.BTodas.Size = New System.Drawing.Size(46, 23)
        Me.BTodas.TabIndex = 26
        Me.BTodas.Text = "Todas"
        Me.BTodas.UseVisualStyleBackColor = True
        '
        'CoUbicacion
        '
        Me.CoUbicacion.FormattingEnabled = True
        Me.CoUbicacion.Location = New System.Drawing.Point(611, 34)
        Me.CoUbicacion.Name = "CoUbicacion"
        Me.CoUbicacion.Size = New System.Drawing.Size(144, 21)
        Me.CoUbicacion.TabIndex = 25
        Me.CoUbicacion.Visible = False
        '
        'LUbicacion
        '
        Me.LUbicacion.AutoSize = True
        Me.LUbicacion.Location = New System.Drawing.Point(514, 37)
        Me.LUbicacion.Name = "LUbicacion"
        Me.LUbicacion.Size = New System.Drawing.Size(94, 13)
        Me.LUbicacion.TabIndex = 24
        Me.LUbicacion.Text = "Ubicación defecto"
        Me.LUbicacion.Visible = False
        '
        'ChPesoInterno
        '
        Me.ChPesoInterno.AutoSize = True
        Me.ChPesoInterno.Location = New System.Drawing.Point(247, 33)
        Me.ChPesoInterno.Name = "ChPesoInterno"
        Me.ChPesoInterno.Size = New System.Drawing.Size(163, 17)
        Me.ChPesoInterno.TabIndex = 23
        Me.ChPesoInterno.Text = "Peso final en bandeja interna"
        Me.ChPesoInterno.UseVisualStyleBackColor = True
        Me.ChPesoInterno.Visible = False
        '
        'ChInfo
        '
        Me.ChInfo.AutoSize = True
        Me.ChInfo.Location = New System.Drawing.Point(770, 11)
        Me.ChInfo.Name = "ChInfo"
        Me.ChInfo.Size = New System.Drawing.Size(44, 17)
        Me.ChInfo.TabIndex = 22
        Me.ChInfo.Text = "Info"
        Me.ChInfo.UseVisualStyleBackColor = True
        '
        'CoTipoExpedicion
        '
        Me.CoTipoExpedicion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoExpedicion.FormattingEnabled = True
        Me.CoTipoExpedicion.Location = New System.Drawing.Point(611, 12)
        Me.CoTipoExpedicion.Name = "CoTipoExpedicion"
        Me.CoTipoExpedicion.Size = New System.Drawing.Size(144, 21)
        Me.CoTipoExpedicion.TabIndex = 21
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(514, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(82, 13)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Tipo expedición"
        '
        'CoLote
        '
        Me.CoLote.FormattingEnabled = True
        Me.CoLote.Location = New System.Drawing.Point(611, 56)
        Me.CoLote.Name = "CoLote"
        Me.CoLote.Size = New System.Drawing.Size(144, 21)
        Me.CoLote.TabIndex = 19
        Me.CoLote.Text = "{Según tercero interno}"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(514, 59)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Lote (Batch)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 37)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(36, 13)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Orden"
        '
        'CoOrden
        '
        Me.CoOrden.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoOrden.FormattingEnabled = True
        Me.CoOrden.Location = New System.Drawing.Point(66, 34)
        Me.CoOrden.Name = "CoOrden"
        Me.CoOrden.Size = New System.Drawing.Size(144, 21)
        Me.CoOrden.TabIndex = 16
        '
        'ChComprobarStock
        '
        Me.ChComprobarStock.AutoSize = True
        Me.ChComprobarStock.Checked = True
        Me.ChComprobarStock.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChComprobarStock.Location = New System.Drawing.Point(247, 14)
        Me.ChComprobarStock.Name = "ChComprobarStock"
        Me.ChComprobarStock.Size = New System.Drawing.Size(242, 17)
        Me.ChComprobarStock.TabIndex = 15
        Me.ChComprobarStock.Text = "Comprobar stock antes de solicitar al almacén"
        Me.ChComprobarStock.UseVisualStyleBackColor = True
        '
        'ChIncluirSolicitadas
        '
        Me.ChIncluirSolicitadas.AutoSize = True
        Me.ChIncluirSolicitadas.Location = New System.Drawing.Point(13, 12)
        Me.ChIncluirSolicitadas.Name = "ChIncluirSolicitadas"
        Me.ChIncluirSolicitadas.Size = New System.Drawing.Size(198, 17)
        Me.ChIncluirSolicitadas.TabIndex = 14
        Me.ChIncluirSolicitadas.Text = "Incluir las que ya estaban solicitadas"
        Me.ChIncluirSolicitadas.UseVisualStyleBackColor = True
        '
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Rehacer, Me.ToolStripSeparator8, Me.TSB_PreasignarLotes, Me.ToolStripSeparator11, Me.ToolStripLabel1, Me.CoDestinoForzado, Me.TSB_SolicitarMercancia, Me.ToolStripSeparator9, Me.TSB_Cerrar})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(863, 25)
        Me.ToolStrip3.TabIndex = 2
        Me.ToolStrip3.Text = "ToolStrip3"
        '
        'TSB_Rehacer
        '
        Me.TSB_Rehacer.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Rehacer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Rehacer.Name = "TSB_Rehacer"
        Me.TSB_Rehacer.Size = New System.Drawing.Size(116, 22)
        Me.TSB_Rehacer.Text = "(F5) Rehacer lista"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_PreasignarLotes
        '
        Me.TSB_PreasignarLotes.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_PreasignarLotes.Image = CType(resources.GetObject("TSB_PreasignarLotes.Image"), System.Drawing.Image)
        Me.TSB_PreasignarLotes.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PreasignarLotes.Name = "TSB_PreasignarLotes"
        Me.TSB_PreasignarLotes.Size = New System.Drawing.Size(181, 22)
        Me.TSB_PreasignarLotes.Text = "Preasignar lotes a filas marcadas"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(93, 22)
        Me.ToolStripLabel1.Text = "Destino forzado:"
        '
        'CoDestinoForzado
        '
        Me.CoDestinoForzado.Name = "CoDestinoForzado"
        Me.CoDestinoForzado.Size = New System.Drawing.Size(121, 25)
        '
        'TSB_SolicitarMercancia
        '
        Me.TSB_SolicitarMercancia.Image = My.Resources.Imagenes.Etiquetas
        Me.TSB_SolicitarMercancia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SolicitarMercancia.Name = "TSB_SolicitarMercancia"
        Me.TSB_SolicitarMercancia.Size = New System.Drawing.Size(127, 22)
        Me.TSB_SolicitarMercancia.Text = "Solicitar mercancía"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'TabMovimientos
        '
        Me.TabMovimientos.Controls.Add(Me.TabMov)
        Me.TabMovimientos.Location = New System.Drawing.Point(4, 22)
        Me.TabMovimientos.Name = "TabMovimientos"
        Me.TabMovimientos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMovimientos.Size = New System.Drawing.Size(889, 436)
        Me.TabMovimientos.TabIndex = 1
        Me.TabMovimientos.Text = "Movimientos"
        Me.TabMovimientos.UseVisualStyleBackColor = True
        '
        'TabMov
        '
        Me.TabMov.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabMov.Controls.Add(Me.TabAcciones)
        Me.TabMov.Controls.Add(Me.TabLista)
        Me.TabMov.Location = New System.Drawing.Point(6, 6)
        Me.TabMov.Name = "TabMov"
        Me.TabMov.SelectedIndex = 0
        Me.TabMov.Size = New System.Drawing.Size(877, 424)
        Me.TabMov.TabIndex = 0
        '
        'TabAcciones
        '
        Me.TabAcciones.Controls.Add(Me.ListLog)
        Me.TabAcciones.Controls.Add(Me.BImportar_PT)
        Me.TabAcciones.Controls.Add(Me.BImportar_ET)
        Me.TabAcciones.Controls.Add(Me.BImportarTodos)
        Me.TabAcciones.Location = New System.Drawing.Point(4, 22)
        Me.TabAcciones.Name = "TabAcciones"
        Me.TabAcciones.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAcciones.Size = New System.Drawing.Size(869, 398)
        Me.TabAcciones.TabIndex = 0
        Me.TabAcciones.Text = "Acciones"
        Me.TabAcciones.UseVisualStyleBackColor = True
        '
        'ListLog
        '
        Me.ListLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ListLog.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListLog.FormattingEnabled = True
        Me.ListLog.ItemHeight = 14
        Me.ListLog.Location = New System.Drawing.Point(16, 61)
        Me.ListLog.Name = "ListLog"
        Me.ListLog.ScrollAlwaysVisible = True
        Me.ListLog.Size = New System.Drawing.Size(833, 326)
        Me.ListLog.TabIndex = 3
        '
        'BImportar_PT
        '
        Me.BImportar_PT.Location = New System.Drawing.Point(440, 16)
        Me.BImportar_PT.Name = "BImportar_PT"
        Me.BImportar_PT.Size = New System.Drawing.Size(197, 31)
        Me.BImportar_PT.TabIndex = 2
        Me.BImportar_PT.Text = "Importar pesaje de producto"
        Me.BImportar_PT.UseVisualStyleBackColor = True
        '
        'BImportar_ET
        '
        Me.BImportar_ET.Location = New System.Drawing.Point(228, 16)
        Me.BImportar_ET.Name = "BImportar_ET"
        Me.BImportar_ET.Size = New System.Drawing.Size(197, 31)
        Me.BImportar_ET.TabIndex = 1
        Me.BImportar_ET.Text = "Importar entrada a transformación"
        Me.BImportar_ET.UseVisualStyleBackColor = True
        '
        'BImportarTodos
        '
        Me.BImportarTodos.Location = New System.Drawing.Point(16, 16)
        Me.BImportarTodos.Name = "BImportarTodos"
        Me.BImportarTodos.Size = New System.Drawing.Size(113, 31)
        Me.BImportarTodos.TabIndex = 0
        Me.BImportarTodos.Text = "Importar todos"
        Me.BImportarTodos.UseVisualStyleBackColor = True
        '
        'TabLista
        '
        Me.TabLista.Controls.Add(Me.LvMov)
        Me.TabLista.Controls.Add(Me.Panel1)
        Me.TabLista.Controls.Add(Me.ToolStrip2)
        Me.TabLista.Location = New System.Drawing.Point(4, 22)
        Me.TabLista.Name = "TabLista"
        Me.TabLista.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLista.Size = New System.Drawing.Size(869, 398)
        Me.TabLista.TabIndex = 1
        Me.TabLista.Text = "Listado de movimientos"
        Me.TabLista.UseVisualStyleBackColor = True
        '
        'LvMov
        '
        Me.LvMov.AllowColumnReorder = True
        Me.LvMov.AllowDrop = True
        Me.LvMov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvMov.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LvMov.FullRowSelect = True
        Me.LvMov.GridLines = True
        Me.LvMov.HideSelection = False
        Me.LvMov.Location = New System.Drawing.Point(3, 102)
        Me.LvMov.Name = "LvMov"
        Me.LvMov.Size = New System.Drawing.Size(863, 293)
        Me.LvMov.TabIndex = 51
        Me.LvMov.UseCompatibleStateImageBehavior = False
        Me.LvMov.View = System.Windows.Forms.View.Details
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.GroupBox7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 28)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(863, 74)
        Me.Panel1.TabIndex = 50
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.LNombreId)
        Me.GroupBox8.Controls.Add(Me.CoTipoMovimiento)
        Me.GroupBox8.Location = New System.Drawing.Point(169, 4)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(151, 64)
        Me.GroupBox8.TabIndex = 7
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Tipo de movimiento"
        '
        'LNombreId
        '
        Me.LNombreId.AutoSize = True
        Me.LNombreId.BackColor = System.Drawing.Color.Transparent
        Me.LNombreId.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombreId.Location = New System.Drawing.Point(6, 44)
        Me.LNombreId.Name = "LNombreId"
        Me.LNombreId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreId.Size = New System.Drawing.Size(16, 13)
        Me.LNombreId.TabIndex = 10
        Me.LNombreId.Text = "..."
        '
        'CoTipoMovimiento
        '
        Me.CoTipoMovimiento.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoMovimiento.FormattingEnabled = True
        Me.CoTipoMovimiento.Location = New System.Drawing.Point(6, 19)
        Me.CoTipoMovimiento.Name = "CoTipoMovimiento"
        Me.CoTipoMovimiento.Size = New System.Drawing.Size(141, 21)
        Me.CoTipoMovimiento.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TMovLote)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Location = New System.Drawing.Point(629, 4)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(219, 64)
        Me.GroupBox5.TabIndex = 6
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Lote"
        '
        'TMovLote
        '
        Me.TMovLote.AcceptsReturn = True
        Me.TMovLote.BackColor = System.Drawing.SystemColors.Window
        Me.TMovLote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMovLote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMovLote.Location = New System.Drawing.Point(41, 16)
        Me.TMovLote.MaxLength = 0
        Me.TMovLote.Name = "TMovLote"
        Me.TMovLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMovLote.Size = New System.Drawing.Size(172, 20)
        Me.TMovLote.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(7, 19)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(28, 13)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Lote"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.BMovArticulo)
        Me.GroupBox6.Controls.Add(Me.TMovArticulo)
        Me.GroupBox6.Controls.Add(Me.Label8)
        Me.GroupBox6.Controls.Add(Me.BMovFamilia)
        Me.GroupBox6.Controls.Add(Me.TMovFamilia)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Location = New System.Drawing.Point(326, 4)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(297, 64)
        Me.GroupBox6.TabIndex = 5
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Filtro"
        '
        'BMovArticulo
        '
        Me.BMovArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BMovArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMovArticulo.Enabled = False
        Me.BMovArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMovArticulo.Location = New System.Drawing.Point(258, 36)
        Me.BMovArticulo.Name = "BMovArticulo"
        Me.BMovArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMovArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BMovArticulo.TabIndex = 14
        Me.BMovArticulo.TabStop = False
        Me.BMovArticulo.Text = "..."
        Me.BMovArticulo.UseVisualStyleBackColor = False
        '
        'TMovArticulo
        '
        Me.TMovArticulo.AcceptsReturn = True
        Me.TMovArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TMovArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMovArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMovArticulo.Location = New System.Drawing.Point(63, 37)
        Me.TMovArticulo.MaxLength = 0
        Me.TMovArticulo.Name = "TMovArticulo"
        Me.TMovArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMovArticulo.Size = New System.Drawing.Size(194, 20)
        Me.TMovArticulo.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(7, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "ProductID"
        '
        'BMovFamilia
        '
        Me.BMovFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.BMovFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMovFamilia.Enabled = False
        Me.BMovFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMovFamilia.Location = New System.Drawing.Point(258, 15)
        Me.BMovFamilia.Name = "BMovFamilia"
        Me.BMovFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMovFamilia.Size = New System.Drawing.Size(33, 21)
        Me.BMovFamilia.TabIndex = 11
        Me.BMovFamilia.TabStop = False
        Me.BMovFamilia.Text = "..."
        Me.BMovFamilia.UseVisualStyleBackColor = False
        '
        'TMovFamilia
        '
        Me.TMovFamilia.AcceptsReturn = True
        Me.TMovFamilia.BackColor = System.Drawing.SystemColors.Window
        Me.TMovFamilia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMovFamilia.Enabled = False
        Me.TMovFamilia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMovFamilia.Location = New System.Drawing.Point(63, 16)
        Me.TMovFamilia.MaxLength = 0
        Me.TMovFamilia.Name = "TMovFamilia"
        Me.TMovFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMovFamilia.Size = New System.Drawing.Size(194, 20)
        Me.TMovFamilia.TabIndex = 10
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Enabled = False
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(7, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(39, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Familia"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.CoTipoListaMov)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(160, 64)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Tipo de lista"
        '
        'CoTipoListaMov
        '
        Me.CoTipoListaMov.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoListaMov.FormattingEnabled = True
        Me.CoTipoListaMov.Location = New System.Drawing.Point(6, 19)
        Me.CoTipoListaMov.Name = "CoTipoListaMov"
        Me.CoTipoListaMov.Size = New System.Drawing.Size(148, 21)
        Me.CoTipoListaMov.TabIndex = 0
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSS_MovLista, Me.TSB_MovImprimir, Me.ToolStripSeparator7})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(863, 25)
        Me.ToolStrip2.TabIndex = 49
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TSS_MovLista
        '
        Me.TSS_MovLista.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSM_MovRehacerLista, Me.TSM_MovCopiarLista, Me.ToolStripSeparator5, Me.TSM_MovBuscar, Me.TSM_MovBuscarSiguiente, Me.ToolStripSeparator6, Me.TSM_MovCerrar})
        Me.TSS_MovLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSS_MovLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSS_MovLista.Name = "TSS_MovLista"
        Me.TSS_MovLista.Size = New System.Drawing.Size(63, 22)
        Me.TSS_MovLista.Text = "Lista"
        '
        'TSM_MovRehacerLista
        '
        Me.TSM_MovRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSM_MovRehacerLista.Name = "TSM_MovRehacerLista"
        Me.TSM_MovRehacerLista.Size = New System.Drawing.Size(160, 22)
        Me.TSM_MovRehacerLista.Text = "Rehacer lista"
        '
        'TSM_MovCopiarLista
        '
        Me.TSM_MovCopiarLista.Image = My.Resources.Imagenes.CopyHS
        Me.TSM_MovCopiarLista.Name = "TSM_MovCopiarLista"
        Me.TSM_MovCopiarLista.Size = New System.Drawing.Size(160, 22)
        Me.TSM_MovCopiarLista.Text = "Copiar lista"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(157, 6)
        '
        'TSM_MovBuscar
        '
        Me.TSM_MovBuscar.Image = My.Resources.Imagenes.FindHS
        Me.TSM_MovBuscar.Name = "TSM_MovBuscar"
        Me.TSM_MovBuscar.Size = New System.Drawing.Size(160, 22)
        Me.TSM_MovBuscar.Text = "Buscar"
        '
        'TSM_MovBuscarSiguiente
        '
        Me.TSM_MovBuscarSiguiente.Image = My.Resources.Imagenes.FindNextHS
        Me.TSM_MovBuscarSiguiente.Name = "TSM_MovBuscarSiguiente"
        Me.TSM_MovBuscarSiguiente.Size = New System.Drawing.Size(160, 22)
        Me.TSM_MovBuscarSiguiente.Text = "Buscar siguiente"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(157, 6)
        '
        'TSM_MovCerrar
        '
        Me.TSM_MovCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSM_MovCerrar.Name = "TSM_MovCerrar"
        Me.TSM_MovCerrar.Size = New System.Drawing.Size(160, 22)
        Me.TSM_MovCerrar.Text = "Cerrar"
        '
        'TSB_MovImprimir
        '
        Me.TSB_MovImprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_MovImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MovImprimir.Name = "TSB_MovImprimir"
        Me.TSB_MovImprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_MovImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TabConfiguracion
        '
        Me.TabConfiguracion.Controls.Add(Me.BEvdebexDestinosGrupos)
        Me.TabConfiguracion.Controls.Add(Me.BEvdebexDestinos)
        Me.TabConfiguracion.Controls.Add(Me.Label6)
        Me.TabConfiguracion.Controls.Add(Me.GrConexion)
        Me.TabConfiguracion.Controls.Add(Me.GrResources)
        Me.TabConfiguracion.Location = New System.Drawing.Point(4, 22)
        Me.TabConfiguracion.Name = "TabConfiguracion"
        Me.TabConfiguracion.Size = New System.Drawing.Size(889, 436)
        Me.TabConfiguracion.TabIndex = 2
        Me.TabConfiguracion.Text = "Configuración"
        Me.TabConfiguracion.UseVisualStyleBackColor = True
        '
        'BEvdebexDestinosGrupos
        '
        Me.BEvdebexDestinosGrupos.Location = New System.Drawing.Point(12, 273)
        Me.BEvdebexDestinosGrupos.Name = "BEvdebexDestinosGrupos"
        Me.BEvdebexDestinosGrupos.Size = New System.Drawing.Size(221, 23)
        Me.BEvdebexDestinosGrupos.TabIndex = 4
        Me.BEvdebexDestinosGrupos.Text = "Definición de grupos de destinos"
        Me.BEvdebexDestinosGrupos.UseVisualStyleBackColor = True
        '
        'BEvdebexDestinos
        '
        Me.BEvdebexDestinos.Location = New System.Drawing.Point(12, 234)
        Me.BEvdebexDestinos.Name = "BEvdebexDestinos"
        Me.BEvdebexDestinos.Size = New System.Drawing.Size(221, 23)
        Me.BEvdebexDestinos.TabIndex = 3
        Me.BEvdebexDestinos.Text = "Definición de destinos de mercancía"
        Me.BEvdebexDestinos.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 410)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(255, 13)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Para cambiar la configuración use la parametrización"
        '
        'GrConexion
        '
        Me.GrConexion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrConexion.Controls.Add(Me.TCadenaConexion)
        Me.GrConexion.Controls.Add(Me.Label9)
        Me.GrConexion.Location = New System.Drawing.Point(11, 111)
        Me.GrConexion.Name = "GrConexion"
        Me.GrConexion.Size = New System.Drawing.Size(770, 100)
        Me.GrConexion.TabIndex = 1
        Me.GrConexion.TabStop = False
        Me.GrConexion.Text = "Conexión"
        '
        'TCadenaConexion
        '
        Me.TCadenaConexion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCadenaConexion.Enabled = False
        Me.TCadenaConexion.Location = New System.Drawing.Point(155, 35)
        Me.TCadenaConexion.Name = "TCadenaConexion"
        Me.TCadenaConexion.Size = New System.Drawing.Size(592, 20)
        Me.TCadenaConexion.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(24, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(105, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Cadena de conexión"
        '
        'GrResources
        '
        Me.GrResources.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrResources.Controls.Add(Me.TNombreResourceProducto)
        Me.GrResources.Controls.Add(Me.TResourceProducto)
        Me.GrResources.Controls.Add(Me.Label4)
        Me.GrResources.Controls.Add(Me.Label3)
        Me.GrResources.Controls.Add(Me.TNombreResourceEntradaTransformacion)
        Me.GrResources.Controls.Add(Me.Label2)
        Me.GrResources.Controls.Add(Me.TResourceEntradaTransformacion)
        Me.GrResources.Controls.Add(Me.Label1)
        Me.GrResources.Location = New System.Drawing.Point(11, 5)
        Me.GrResources.Name = "GrResources"
        Me.GrResources.Size = New System.Drawing.Size(770, 100)
        Me.GrResources.TabIndex = 0
        Me.GrResources.TabStop = False
        Me.GrResources.Text = "Resources"
        '
        'TNombreResourceProducto
        '
        Me.TNombreResourceProducto.Enabled = False
        Me.TNombreResourceProducto.Location = New System.Drawing.Point(284, 61)
        Me.TNombreResourceProducto.Name = "TNombreResourceProducto"
        Me.TNombreResourceProducto.Size = New System.Drawing.Size(123, 20)
        Me.TNombreResourceProducto.TabIndex = 7
        '
        'TResourceProducto
        '
        Me.TResourceProducto.Enabled = False
        Me.TResourceProducto.Location = New System.Drawing.Point(155, 61)
        Me.TResourceProducto.Name = "TResourceProducto"
        Me.TResourceProducto.Size = New System.Drawing.Size(123, 20)
        Me.TResourceProducto.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(99, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Pesaje de producto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(318, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Nombre"
        '
        'TNombreResourceEntradaTransformacion
        '
        Me.TNombreResourceEntradaTransformacion.Enabled = False
        Me.TNombreResourceEntradaTransformacion.Location = New System.Drawing.Point(284, 35)
        Me.TNombreResourceEntradaTransformacion.Name = "TNombreResourceEntradaTransformacion"
        Me.TNombreResourceEntradaTransformacion.Size = New System.Drawing.Size(123, 20)
        Me.TNombreResourceEntradaTransformacion.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(189, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Resource"
        '
        'TResourceEntradaTransformacion
        '
        Me.TResourceEntradaTransformacion.Enabled = False
        Me.TResourceEntradaTransformacion.Location = New System.Drawing.Point(155, 35)
        Me.TResourceEntradaTransformacion.Name = "TResourceEntradaTransformacion"
        Me.TResourceEntradaTransformacion.Size = New System.Drawing.Size(123, 20)
        Me.TResourceEntradaTransformacion.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Entrada a transformación"
        '
        'FKJ
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(921, 486)
        Me.Controls.Add(Me.TabC)
        Me.Name = "FKJ"
        Me.Text = "KJ"
        Me.TabC.ResumeLayout(False)
        Me.TabAlmacen.ResumeLayout(False)
        Me.TabStock.ResumeLayout(False)
        Me.TabStockKJ.ResumeLayout(False)
        Me.TabStockKJ.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabSolicitarMercancia.ResumeLayout(False)
        Me.TabSolicitarMercancia.PerformLayout()
        Me.StrPanelEti.ResumeLayout(False)
        Me.StrPanelEti.PerformLayout()
        Me.PanelSolicitarMercancia.ResumeLayout(False)
        Me.PanelSolicitarMercancia.PerformLayout()
        Me.GrFEntrega.ResumeLayout(False)
        Me.GrFEntrega.PerformLayout()
        Me.GrFiltrosPedido.ResumeLayout(False)
        Me.GrFiltrosPedido.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabMovimientos.ResumeLayout(False)
        Me.TabMov.ResumeLayout(False)
        Me.TabAcciones.ResumeLayout(False)
        Me.TabLista.ResumeLayout(False)
        Me.TabLista.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabConfiguracion.ResumeLayout(False)
        Me.TabConfiguracion.PerformLayout()
        Me.GrConexion.ResumeLayout(False)
        Me.GrConexion.PerformLayout()
        Me.GrResources.ResumeLayout(False)
        Me.GrResources.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
