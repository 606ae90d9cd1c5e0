Partial Class FrmOpLector
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOpLector))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.FrTipo = New System.Windows.Forms.GroupBox()
        Me.CoTipo = New System.Windows.Forms.ComboBox()
        Me.CoEstructura = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BInventario = New DevExpress.XtraEditors.SimpleButton()
        Me.BInfo = New DevExpress.XtraEditors.SimpleButton()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelTopInfo = New DevExpress.XtraEditors.PanelControl()
        Me.LEjecutando = New System.Windows.Forms.Label()
        Me.LOperacion = New System.Windows.Forms.Label()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPagePrincipal = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GrPedido = New System.Windows.Forms.GroupBox()
        Me.LLineaPedido = New System.Windows.Forms.Label()
        Me.LLCentro = New System.Windows.Forms.Label()
        Me.LPaletFila = New System.Windows.Forms.Label()
        Me.LPaletColumna = New System.Windows.Forms.Label()
        Me.LPalet = New System.Windows.Forms.Label()
        Me.LTipoTercero = New System.Windows.Forms.Label()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.LUds = New System.Windows.Forms.Label()
        Me.LVP = New System.Windows.Forms.ListView()
        Me.ColCodigo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColArticulo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColUdPedido = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColUdAlbaran = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColKgPedido = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColKgAlbaran = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LLPalet = New System.Windows.Forms.Label()
        Me.LKgs = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LNombreCentro = New System.Windows.Forms.Label()
        Me.LNombreCliente = New System.Windows.Forms.Label()
        Me.LCliente = New System.Windows.Forms.Label()
        Me.LLCliente = New System.Windows.Forms.Label()
        Me.LPedido = New System.Windows.Forms.Label()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.GrLog = New System.Windows.Forms.GroupBox()
        Me.LBuffer = New System.Windows.Forms.ListBox()
        Me.LArtFacturacion = New System.Windows.Forms.Label()
        Me.LId = New System.Windows.Forms.ListBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.LContPalet = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LContPiezas = New System.Windows.Forms.Label()
        Me.LCont = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LIdCorto = New System.Windows.Forms.Label()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.LFila = New System.Windows.Forms.Label()
        Me.LPosicion = New System.Windows.Forms.Label()
        Me.TMarca = New System.Windows.Forms.TextBox()
        Me.LMarca = New System.Windows.Forms.Label()
        Me.LLNCajasPalet = New System.Windows.Forms.Label()
        Me.LNCajasPalet = New System.Windows.Forms.Label()
        Me.BComprobarArticulos = New System.Windows.Forms.Button()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.Image1 = New System.Windows.Forms.PictureBox()
        Me.XtraTabPageOpciones = New DevExpress.XtraTab.XtraTabPage()
        Me.ChComprobarEan13 = New System.Windows.Forms.CheckBox()
        Me.ChComprobarDatamatrix = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BComprobarLoteBloqueadoSTR = New System.Windows.Forms.Button()
        Me.ChComprobarLotesBloqueadosSTR = New System.Windows.Forms.CheckBox()
        Me.GrBloqueoLotesSGI = New System.Windows.Forms.GroupBox()
        Me.BComprobarLoteBloqueadoSGI = New System.Windows.Forms.Button()
        Me.ChComprobarLotesBloqueadosSGI = New System.Windows.Forms.CheckBox()
        Me.ChComprobarPedidoPreasignado = New System.Windows.Forms.CheckBox()
        Me.GrComprobarFechaProd = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TDias = New System.Windows.Forms.TextBox()
        Me.ChComprobarFecha = New System.Windows.Forms.CheckBox()
        Me.GrPalets = New System.Windows.Forms.GroupBox()
        Me.ChPedirPesoBrutoPalet = New System.Windows.Forms.CheckBox()
        Me.ChEtiDatosProcesados = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StrEtiquetado1 = New CalriRia.StrEtiquetado()
        Me.L_Palet_PedirPesoBruto = New System.Windows.Forms.Label()
        Me.GrOpcionesExpediciones = New System.Windows.Forms.GroupBox()
        Me.L_ExpLectorComprPeso = New System.Windows.Forms.Label()
        Me.GrComprobarPeso = New System.Windows.Forms.GroupBox()
        Me.L_ExpComprobarPesoMax = New System.Windows.Forms.Label()
        Me.ChComprobarPesoMaximoArticulo = New System.Windows.Forms.CheckBox()
        Me.L_ExpLectorTolerancia = New System.Windows.Forms.Label()
        Me.ChPesoMedioArticulo = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.L_ExpLectorPesoMedio = New System.Windows.Forms.Label()
        Me.TTolerancia = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TPesoMedio = New System.Windows.Forms.TextBox()
        Me.ChComprobarPeso = New System.Windows.Forms.CheckBox()
        Me.GrComprobarCaducidad = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TVidaMinima = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TDiasCaducidad = New System.Windows.Forms.TextBox()
        Me.ChComprobarCaducidad = New System.Windows.Forms.CheckBox()
        Me.GrOpcExpe1 = New System.Windows.Forms.GroupBox()
        Me.RaExpeSelLinea = New System.Windows.Forms.RadioButton()
        Me.TExpeNuevaLineaArticulo = New System.Windows.Forms.TextBox()
        Me.RaExpeNuevaIgnorar = New System.Windows.Forms.RadioButton()
        Me.RaExpeNuevaLineaArticulo = New System.Windows.Forms.RadioButton()
        Me.RaExpeNuevaBloquear = New System.Windows.Forms.RadioButton()
        Me.RaExpeNuevaLinea = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        Me.FrTipo.SuspendLayout()
        CType(Me.PanelTopInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopInfo.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPagePrincipal.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        Me.GrPedido.SuspendLayout()
        Me.GrLog.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageOpciones.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GrBloqueoLotesSGI.SuspendLayout()
        Me.GrComprobarFechaProd.SuspendLayout()
        Me.GrPalets.SuspendLayout()
        Me.GrOpcionesExpediciones.SuspendLayout()
        Me.GrComprobarPeso.SuspendLayout()
        Me.GrComprobarCaducidad.SuspendLayout()
        Me.GrOpcExpe1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.FrTipo)
        Me.PanelTop.Controls.Add(Me.BInventario)
        Me.PanelTop.Controls.Add(Me.BInfo)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1006, 55)
        Me.PanelTop.TabIndex = 0
        '
        'FrTipo
        '
        Me.FrTipo.BackColor = System.Drawing.SystemColors.Control
        Me.FrTipo.Controls.Add(Me.CoTipo)
        Me.FrTipo.Controls.Add(Me.CoEstructura)
        Me.FrTipo.Controls.Add(Me.Label12)
        Me.FrTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrTipo.Location = New System.Drawing.Point(12, 7)
        Me.FrTipo.Name = "FrTipo"
        Me.FrTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipo.Size = New System.Drawing.Size(445, 39)
        Me.FrTipo.TabIndex = 36
        Me.FrTipo.TabStop = False
        Me.FrTipo.Visible = False
        '
        'CoTipo
        '
        Me.CoTipo.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipo.Location = New System.Drawing.Point(120, 12)
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipo.Size = New System.Drawing.Size(141, 21)
        Me.CoTipo.TabIndex = 32
        Me.CoTipo.TabStop = False
        '
        'CoEstructura
        '
        Me.CoEstructura.BackColor = System.Drawing.SystemColors.Window
        Me.CoEstructura.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEstructura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstructura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEstructura.Location = New System.Drawing.Point(264, 12)
        Me.CoEstructura.Name = "CoEstructura"
        Me.CoEstructura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEstructura.Size = New System.Drawing.Size(177, 21)
        Me.CoEstructura.TabIndex = 31
        Me.CoEstructura.TabStop = False
        Me.CoEstructura.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.Color.Maroon
        Me.Label12.Location = New System.Drawing.Point(4, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(100, 13)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "VOY A ESCANEAR"
        '
        'BInventario
        '
        Me.BInventario.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInventario.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BInventario.Appearance.Options.UseFont = True
        Me.BInventario.ImageOptions.SvgImage = My.Resources.Resources.itemtypechecked1
        Me.BInventario.Location = New System.Drawing.Point(673, 7)
        Me.BInventario.Name = "BInventario"
        Me.BInventario.Size = New System.Drawing.Size(110, 41)
        Me.BInventario.TabIndex = 2
        Me.BInventario.Text = "Inventario"
        '
        'BInfo
        '
        Me.BInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BInfo.Appearance.Options.UseFont = True
        Me.BInfo.ImageOptions.SvgImage = My.Resources.Resources.about
        Me.BInfo.Location = New System.Drawing.Point(789, 7)
        Me.BInfo.Name = "BInfo"
        Me.BInfo.Size = New System.Drawing.Size(77, 41)
        Me.BInfo.TabIndex = 1
        Me.BInfo.Text = "Info"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter9
        Me.BCerrar.Location = New System.Drawing.Point(872, 7)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(129, 41)
        Me.BCerrar.TabIndex = 0
        Me.BCerrar.Text = "(F11) Cerrar"
        '
        'PanelTopInfo
        '
        Me.PanelTopInfo.Controls.Add(Me.LEjecutando)
        Me.PanelTopInfo.Controls.Add(Me.LOperacion)
        Me.PanelTopInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopInfo.Location = New System.Drawing.Point(0, 55)
        Me.PanelTopInfo.Name = "PanelTopInfo"
        Me.PanelTopInfo.Size = New System.Drawing.Size(1006, 42)
        Me.PanelTopInfo.TabIndex = 1
        '
        'LEjecutando
        '
        Me.LEjecutando.AutoSize = True
        Me.LEjecutando.BackColor = System.Drawing.Color.Red
        Me.LEjecutando.Dock = System.Windows.Forms.DockStyle.Right
        Me.LEjecutando.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEjecutando.ForeColor = System.Drawing.Color.White
        Me.LEjecutando.Location = New System.Drawing.Point(486, 2)
        Me.LEjecutando.Name = "LEjecutando"
        Me.LEjecutando.Size = New System.Drawing.Size(518, 39)
        Me.LEjecutando.TabIndex = 34
        Me.LEjecutando.Text = "Aplicando cambios.... ESPERE!!"
        Me.LEjecutando.Visible = False
        '
        'LOperacion
        '
        Me.LOperacion.AutoSize = True
        Me.LOperacion.BackColor = System.Drawing.SystemColors.Control
        Me.LOperacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LOperacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOperacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LOperacion.Location = New System.Drawing.Point(12, 5)
        Me.LOperacion.Name = "LOperacion"
        Me.LOperacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LOperacion.Size = New System.Drawing.Size(187, 31)
        Me.LOperacion.TabIndex = 33
        Me.LOperacion.Text = "OPERACION"
        '
        'XtraTabC
        '
        Me.XtraTabC.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.XtraTabC.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(0, 97)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPagePrincipal
        Me.XtraTabC.Size = New System.Drawing.Size(1006, 533)
        Me.XtraTabC.TabIndex = 2
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPagePrincipal, Me.XtraTabPageOpciones})
        '
        'XtraTabPagePrincipal
        '
        Me.XtraTabPagePrincipal.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPagePrincipal.Controls.Add(Me.GrDatos)
        Me.XtraTabPagePrincipal.Name = "XtraTabPagePrincipal"
        Me.XtraTabPagePrincipal.Size = New System.Drawing.Size(1004, 502)
        Me.XtraTabPagePrincipal.Text = "Registro de datos"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 80)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GrPedido)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GrLog)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1004, 422)
        Me.SplitContainerControl1.SplitterPosition = 204
        Me.SplitContainerControl1.TabIndex = 2
        '
        'GrPedido
        '
        Me.GrPedido.Controls.Add(Me.LLineaPedido)
        Me.GrPedido.Controls.Add(Me.LLCentro)
        Me.GrPedido.Controls.Add(Me.LPaletFila)
        Me.GrPedido.Controls.Add(Me.LPaletColumna)
        Me.GrPedido.Controls.Add(Me.LPalet)
        Me.GrPedido.Controls.Add(Me.LTipoTercero)
        Me.GrPedido.Controls.Add(Me.LCentro)
        Me.GrPedido.Controls.Add(Me.LUds)
        Me.GrPedido.Controls.Add(Me.LVP)
        Me.GrPedido.Controls.Add(Me.LLPalet)
        Me.GrPedido.Controls.Add(Me.LKgs)
        Me.GrPedido.Controls.Add(Me.Label6)
        Me.GrPedido.Controls.Add(Me.Label5)
        Me.GrPedido.Controls.Add(Me.LNombreCentro)
        Me.GrPedido.Controls.Add(Me.LNombreCliente)
        Me.GrPedido.Controls.Add(Me.LCliente)
        Me.GrPedido.Controls.Add(Me.LLCliente)
        Me.GrPedido.Controls.Add(Me.LPedido)
        Me.GrPedido.Controls.Add(Me.LTipo)
        Me.GrPedido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrPedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrPedido.Location = New System.Drawing.Point(0, 0)
        Me.GrPedido.Name = "GrPedido"
        Me.GrPedido.Size = New System.Drawing.Size(1004, 208)
        Me.GrPedido.TabIndex = 3
        Me.GrPedido.TabStop = False
        Me.GrPedido.Text = "DATOS DEL PEDIDO"
        '
        'LLineaPedido
        '
        Me.LLineaPedido.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LLineaPedido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLineaPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLineaPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLineaPedido.Location = New System.Drawing.Point(233, 17)
        Me.LLineaPedido.Name = "LLineaPedido"
        Me.LLineaPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLineaPedido.Size = New System.Drawing.Size(49, 22)
        Me.LLineaPedido.TabIndex = 48
        Me.LLineaPedido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LLCentro
        '
        Me.LLCentro.AutoSize = True
        Me.LLCentro.BackColor = System.Drawing.Color.Transparent
        Me.LLCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLCentro.ForeColor = System.Drawing.Color.Maroon
        Me.LLCentro.Location = New System.Drawing.Point(290, 44)
        Me.LLCentro.Name = "LLCentro"
        Me.LLCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLCentro.Size = New System.Drawing.Size(58, 13)
        Me.LLCentro.TabIndex = 47
        Me.LLCentro.Text = "CENTRO"
        Me.LLCentro.Visible = False
        '
        'LPaletFila
        '
        Me.LPaletFila.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LPaletFila.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaletFila.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaletFila.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaletFila.Location = New System.Drawing.Point(257, 39)
        Me.LPaletFila.Name = "LPaletFila"
        Me.LPaletFila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaletFila.Size = New System.Drawing.Size(25, 22)
        Me.LPaletFila.TabIndex = 45
        '
        'LPaletColumna
        '
        Me.LPaletColumna.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LPaletColumna.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaletColumna.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaletColumna.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaletColumna.Location = New System.Drawing.Point(233, 39)
        Me.LPaletColumna.Name = "LPaletColumna"
        Me.LPaletColumna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaletColumna.Size = New System.Drawing.Size(25, 22)
        Me.LPaletColumna.TabIndex = 44
        '
        'LPalet
        '
        Me.LPalet.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LPalet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPalet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPalet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPalet.Location = New System.Drawing.Point(68, 39)
        Me.LPalet.Name = "LPalet"
        Me.LPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPalet.Size = New System.Drawing.Size(166, 22)
        Me.LPalet.TabIndex = 42
        '
        'LTipoTercero
        '
        Me.LTipoTercero.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LTipoTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoTercero.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoTercero.Location = New System.Drawing.Point(392, 39)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoTercero.Size = New System.Drawing.Size(33, 22)
        Me.LTipoTercero.TabIndex = 13
        Me.LTipoTercero.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LTipoTercero.Visible = False
        '
        'LCentro
        '
        Me.LCentro.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCentro.Location = New System.Drawing.Point(351, 39)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(42, 22)
        Me.LCentro.TabIndex = 10
        Me.LCentro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCentro.Visible = False
        '
        'LUds
        '
        Me.LUds.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUds.BackColor = System.Drawing.Color.Yellow
        Me.LUds.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUds.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUds.Location = New System.Drawing.Point(904, 15)
        Me.LUds.Name = "LUds"
        Me.LUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUds.Size = New System.Drawing.Size(94, 22)
        Me.LUds.TabIndex = 44
        Me.LUds.Text = "0"
        Me.LUds.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LVP
        '
        Me.LVP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVP.BackColor = System.Drawing.SystemColors.Window
        Me.LVP.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColCodigo, Me.ColArticulo, Me.ColUdPedido, Me.ColUdAlbaran, Me.ColKgPedido, Me.ColKgAlbaran})
        Me.LVP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVP.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVP.FullRowSelect = True
        Me.LVP.GridLines = True
        Me.LVP.HideSelection = False
        Me.LVP.Location = New System.Drawing.Point(6, 64)
        Me.LVP.Name = "LVP"
        Me.LVP.Size = New System.Drawing.Size(992, 141)
        Me.LVP.TabIndex = 31
        Me.LVP.TabStop = False
        Me.LVP.UseCompatibleStateImageBehavior = False
        Me.LVP.View = System.Windows.Forms.View.Details
        '
        'ColCodigo
        '
        Me.ColCodigo.Text = "Código"
        Me.ColCodigo.Width = 83
        '
        'ColArticulo
        '
        Me.ColArticulo.Text = "Artículo"
        Me.ColArticulo.Width = 201
        '
        'ColUdPedido
        '
        Me.ColUdPedido.Text = "Ud pedido"
        Me.ColUdPedido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColUdPedido.Width = 101
        '
        'ColUdAlbaran
        '
        Me.ColUdAlbaran.Text = "Ud albarán"
        Me.ColUdAlbaran.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColUdAlbaran.Width = 110
        '
        'ColKgPedido
        '
        Me.ColKgPedido.Text = "KG pedido"
        Me.ColKgPedido.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColKgPedido.Width = 103
        '
        'ColKgAlbaran
        '
        Me.ColKgAlbaran.Text = "KG albarán"
        Me.ColKgAlbaran.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColKgAlbaran.Width = 114
        '
        'LLPalet
        '
        Me.LLPalet.AutoSize = True
        Me.LLPalet.BackColor = System.Drawing.Color.Transparent
        Me.LLPalet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLPalet.ForeColor = System.Drawing.Color.Maroon
        Me.LLPalet.Location = New System.Drawing.Point(8, 44)
        Me.LLPalet.Name = "LLPalet"
        Me.LLPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLPalet.Size = New System.Drawing.Size(38, 13)
        Me.LLPalet.TabIndex = 43
        Me.LLPalet.Text = "PALÉ"
        '
        'LKgs
        '
        Me.LKgs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LKgs.BackColor = System.Drawing.Color.Yellow
        Me.LKgs.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LKgs.Cursor = System.Windows.Forms.Cursors.Default
        Me.LKgs.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LKgs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LKgs.Location = New System.Drawing.Point(904, 37)
        Me.LKgs.Name = "LKgs"
        Me.LKgs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LKgs.Size = New System.Drawing.Size(94, 22)
        Me.LKgs.TabIndex = 43
        Me.LKgs.Text = "0"
        Me.LKgs.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(873, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "KG"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(865, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "UDS"
        '
        'LNombreCentro
        '
        Me.LNombreCentro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreCentro.BackColor = System.Drawing.Color.Transparent
        Me.LNombreCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreCentro.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNombreCentro.ForeColor = System.Drawing.Color.Blue
        Me.LNombreCentro.Location = New System.Drawing.Point(429, 30)
        Me.LNombreCentro.Name = "LNombreCentro"
        Me.LNombreCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreCentro.Size = New System.Drawing.Size(439, 27)
        Me.LNombreCentro.TabIndex = 12
        Me.LNombreCentro.Text = ".."
        Me.LNombreCentro.Visible = False
        '
        'LNombreCliente
        '
        Me.LNombreCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreCliente.BackColor = System.Drawing.Color.Transparent
        Me.LNombreCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreCliente.ForeColor = System.Drawing.Color.Blue
        Me.LNombreCliente.Location = New System.Drawing.Point(431, 18)
        Me.LNombreCliente.Name = "LNombreCliente"
        Me.LNombreCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreCliente.Size = New System.Drawing.Size(428, 13)
        Me.LNombreCliente.TabIndex = 11
        Me.LNombreCliente.Text = ".."
        Me.LNombreCliente.Visible = False
        '
        'LCliente
        '
        Me.LCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCliente.Location = New System.Drawing.Point(351, 17)
        Me.LCliente.Name = "LCliente"
        Me.LCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCliente.Size = New System.Drawing.Size(74, 22)
        Me.LCliente.TabIndex = 8
        Me.LCliente.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCliente.Visible = False
        '
        'LLCliente
        '
        Me.LLCliente.AutoSize = True
        Me.LLCliente.BackColor = System.Drawing.Color.Transparent
        Me.LLCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLCliente.ForeColor = System.Drawing.Color.Maroon
        Me.LLCliente.Location = New System.Drawing.Point(290, 22)
        Me.LLCliente.Name = "LLCliente"
        Me.LLCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLCliente.Size = New System.Drawing.Size(59, 13)
        Me.LLCliente.TabIndex = 9
        Me.LLCliente.Text = "CLIENTE"
        Me.LLCliente.Visible = False
        '
        'LPedido
        '
        Me.LPedido.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LPedido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPedido.Location = New System.Drawing.Point(68, 17)
        Me.LPedido.Name = "LPedido"
        Me.LPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPedido.Size = New System.Drawing.Size(166, 22)
        Me.LPedido.TabIndex = 6
        Me.LPedido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LTipo
        '
        Me.LTipo.AutoSize = True
        Me.LTipo.BackColor = System.Drawing.Color.Transparent
        Me.LTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipo.ForeColor = System.Drawing.Color.Maroon
        Me.LTipo.Location = New System.Drawing.Point(8, 22)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipo.Size = New System.Drawing.Size(54, 13)
        Me.LTipo.TabIndex = 7
        Me.LTipo.Text = "PEDIDO"
        '
        'GrLog
        '
        Me.GrLog.Controls.Add(Me.LBuffer)
        Me.GrLog.Controls.Add(Me.LArtFacturacion)
        Me.GrLog.Controls.Add(Me.LId)
        Me.GrLog.Controls.Add(Me.LInfo)
        Me.GrLog.Controls.Add(Me.LContPalet)
        Me.GrLog.Controls.Add(Me.Label3)
        Me.GrLog.Controls.Add(Me.LContPiezas)
        Me.GrLog.Controls.Add(Me.LCont)
        Me.GrLog.Controls.Add(Me.Label1)
        Me.GrLog.Controls.Add(Me.Label4)
        Me.GrLog.Controls.Add(Me.LIdCorto)
        Me.GrLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrLog.Location = New System.Drawing.Point(0, 0)
        Me.GrLog.Name = "GrLog"
        Me.GrLog.Size = New System.Drawing.Size(1004, 204)
        Me.GrLog.TabIndex = 3
        Me.GrLog.TabStop = False
        Me.GrLog.Text = "LOG"
        '
        'LBuffer
        '
        Me.LBuffer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBuffer.BackColor = System.Drawing.SystemColors.Window
        Me.LBuffer.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBuffer.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBuffer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LBuffer.ItemHeight = 16
        Me.LBuffer.Location = New System.Drawing.Point(665, 49)
        Me.LBuffer.Name = "LBuffer"
        Me.LBuffer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBuffer.Size = New System.Drawing.Size(121, 148)
        Me.LBuffer.TabIndex = 43
        Me.LBuffer.TabStop = False
        '
        'LArtFacturacion
        '
        Me.LArtFacturacion.BackColor = System.Drawing.Color.Yellow
        Me.LArtFacturacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArtFacturacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArtFacturacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LArtFacturacion.Location = New System.Drawing.Point(429, 11)
        Me.LArtFacturacion.Name = "LArtFacturacion"
        Me.LArtFacturacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArtFacturacion.Size = New System.Drawing.Size(121, 33)
        Me.LArtFacturacion.TabIndex = 42
        Me.LArtFacturacion.Visible = False
        '
        'LId
        '
        Me.LId.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LId.BackColor = System.Drawing.SystemColors.Window
        Me.LId.Cursor = System.Windows.Forms.Cursors.Default
        Me.LId.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.LId.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LId.HorizontalScrollbar = True
        Me.LId.ItemHeight = 16
        Me.LId.Location = New System.Drawing.Point(6, 49)
        Me.LId.Name = "LId"
        Me.LId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LId.Size = New System.Drawing.Size(658, 148)
        Me.LId.TabIndex = 41
        Me.LId.TabStop = False
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.Color.Transparent
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(91, 16)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(573, 23)
        Me.LInfo.TabIndex = 40
        Me.LInfo.Text = ".."
        '
        'LContPalet
        '
        Me.LContPalet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LContPalet.BackColor = System.Drawing.Color.Yellow
        Me.LContPalet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContPalet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LContPalet.Font = New System.Drawing.Font("Times New Roman", 45.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LContPalet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LContPalet.Location = New System.Drawing.Point(846, 135)
        Me.LContPalet.Name = "LContPalet"
        Me.LContPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LContPalet.Size = New System.Drawing.Size(152, 62)
        Me.LContPalet.TabIndex = 32
        Me.LContPalet.Text = "0"
        Me.LContPalet.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(792, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(51, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "PIEZAS"
        '
        'LContPiezas
        '
        Me.LContPiezas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LContPiezas.BackColor = System.Drawing.Color.Yellow
        Me.LContPiezas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LContPiezas.Cursor = System.Windows.Forms.Cursors.Default
        Me.LContPiezas.Font = New System.Drawing.Font("Times New Roman", 45.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LContPiezas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LContPiezas.Location = New System.Drawing.Point(846, 73)
        Me.LContPiezas.Name = "LContPiezas"
        Me.LContPiezas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LContPiezas.Size = New System.Drawing.Size(152, 62)
        Me.LContPiezas.TabIndex = 30
        Me.LContPiezas.Text = "0"
        Me.LContPiezas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LCont
        '
        Me.LCont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCont.BackColor = System.Drawing.Color.Yellow
        Me.LCont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCont.Font = New System.Drawing.Font("Times New Roman", 45.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCont.Location = New System.Drawing.Point(846, 11)
        Me.LCont.Name = "LCont"
        Me.LCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCont.Size = New System.Drawing.Size(152, 62)
        Me.LCont.TabIndex = 28
        Me.LCont.Text = "0"
        Me.LCont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(792, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "UDS"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(792, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(61, 60)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "UDS ULTIMO PALET"
        '
        'LIdCorto
        '
        Me.LIdCorto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIdCorto.BackColor = System.Drawing.Color.Transparent
        Me.LIdCorto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIdCorto.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LIdCorto.ForeColor = System.Drawing.Color.DarkGreen
        Me.LIdCorto.Location = New System.Drawing.Point(11, 16)
        Me.LIdCorto.Name = "LIdCorto"
        Me.LIdCorto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIdCorto.Size = New System.Drawing.Size(327, 30)
        Me.LIdCorto.TabIndex = 44
        Me.LIdCorto.Text = "AAAA"
        '
        'GrDatos
        '
        Me.GrDatos.Controls.Add(Me.LFila)
        Me.GrDatos.Controls.Add(Me.LPosicion)
        Me.GrDatos.Controls.Add(Me.TMarca)
        Me.GrDatos.Controls.Add(Me.LMarca)
        Me.GrDatos.Controls.Add(Me.LLNCajasPalet)
        Me.GrDatos.Controls.Add(Me.LNCajasPalet)
        Me.GrDatos.Controls.Add(Me.BComprobarArticulos)
        Me.GrDatos.Controls.Add(Me.TId)
        Me.GrDatos.Controls.Add(Me.Image1)
        Me.GrDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrDatos.Location = New System.Drawing.Point(0, 0)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(1004, 80)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.TabStop = False
        '
        'LFila
        '
        Me.LFila.AutoSize = True
        Me.LFila.BackColor = System.Drawing.Color.Transparent
        Me.LFila.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFila.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFila.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LFila.Location = New System.Drawing.Point(652, 8)
        Me.LFila.Name = "LFila"
        Me.LFila.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFila.Size = New System.Drawing.Size(64, 63)
        Me.LFila.TabIndex = 48
        Me.LFila.Text = "A"
        Me.LFila.Visible = False
        '
        'LPosicion
        '
        Me.LPosicion.AutoSize = True
        Me.LPosicion.BackColor = System.Drawing.Color.Transparent
        Me.LPosicion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPosicion.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPosicion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LPosicion.Location = New System.Drawing.Point(713, 7)
        Me.LPosicion.Name = "LPosicion"
        Me.LPosicion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPosicion.Size = New System.Drawing.Size(89, 63)
        Me.LPosicion.TabIndex = 37
        Me.LPosicion.Text = "00"
        Me.LPosicion.Visible = False
        '
        'TMarca
        '
        Me.TMarca.AcceptsReturn = True
        Me.TMarca.BackColor = System.Drawing.Color.GreenYellow
        Me.TMarca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMarca.Enabled = False
        Me.TMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMarca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMarca.Location = New System.Drawing.Point(804, 33)
        Me.TMarca.MaxLength = 0
        Me.TMarca.Name = "TMarca"
        Me.TMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMarca.Size = New System.Drawing.Size(92, 32)
        Me.TMarca.TabIndex = 47
        Me.TMarca.TabStop = False
        Me.TMarca.Visible = False
        '
        'LMarca
        '
        Me.LMarca.AutoSize = True
        Me.LMarca.BackColor = System.Drawing.Color.Transparent
        Me.LMarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMarca.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LMarca.Location = New System.Drawing.Point(804, 17)
        Me.LMarca.Name = "LMarca"
        Me.LMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMarca.Size = New System.Drawing.Size(50, 13)
        Me.LMarca.TabIndex = 46
        Me.LMarca.Text = "MARCA"
        Me.LMarca.Visible = False
        '
        'LLNCajasPalet
        '
        Me.LLNCajasPalet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LLNCajasPalet.AutoSize = True
        Me.LLNCajasPalet.BackColor = System.Drawing.Color.Transparent
        Me.LLNCajasPalet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLNCajasPalet.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LLNCajasPalet.Location = New System.Drawing.Point(908, 10)
        Me.LLNCajasPalet.Name = "LLNCajasPalet"
        Me.LLNCajasPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLNCajasPalet.Size = New System.Drawing.Size(85, 13)
        Me.LLNCajasPalet.TabIndex = 45
        Me.LLNCajasPalet.Text = "Nº cajas/palé"
        Me.LLNCajasPalet.Visible = False
        '
        'LNCajasPalet
        '
        Me.LNCajasPalet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNCajasPalet.BackColor = System.Drawing.Color.Khaki
        Me.LNCajasPalet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNCajasPalet.Font = New System.Drawing.Font("Times New Roman", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNCajasPalet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNCajasPalet.Location = New System.Drawing.Point(910, 29)
        Me.LNCajasPalet.Name = "LNCajasPalet"
        Me.LNCajasPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNCajasPalet.Size = New System.Drawing.Size(83, 42)
        Me.LNCajasPalet.TabIndex = 44
        Me.LNCajasPalet.Text = "0"
        Me.LNCajasPalet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LNCajasPalet.Visible = False
        '
        'BComprobarArticulos
        '
        Me.BComprobarArticulos.BackColor = System.Drawing.SystemColors.Control
        Me.BComprobarArticulos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BComprobarArticulos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BComprobarArticulos.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BComprobarArticulos.Location = New System.Drawing.Point(501, 19)
        Me.BComprobarArticulos.Name = "BComprobarArticulos"
        Me.BComprobarArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BComprobarArticulos.Size = New System.Drawing.Size(145, 45)
        Me.BComprobarArticulos.TabIndex = 36
        Me.BComprobarArticulos.TabStop = False
        Me.BComprobarArticulos.Text = "Comprobar articulos"
        Me.BComprobarArticulos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BComprobarArticulos.UseVisualStyleBackColor = False
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.Color.Yellow
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.Font = New System.Drawing.Font("Microsoft Sans Serif", 25.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(82, 19)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(402, 45)
        Me.TId.TabIndex = 0
        '
        'Image1
        '
        Me.Image1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Image1.Image = CType(resources.GetObject("Image1.Image"), System.Drawing.Image)
        Me.Image1.Location = New System.Drawing.Point(35, 25)
        Me.Image1.Name = "Image1"
        Me.Image1.Size = New System.Drawing.Size(32, 32)
        Me.Image1.TabIndex = 39
        Me.Image1.TabStop = False
        '
        'XtraTabPageOpciones
        '
        Me.XtraTabPageOpciones.Controls.Add(Me.ChComprobarEan13)
        Me.XtraTabPageOpciones.Controls.Add(Me.ChComprobarDatamatrix)
        Me.XtraTabPageOpciones.Controls.Add(Me.GroupBox2)
        Me.XtraTabPageOpciones.Controls.Add(Me.GrBloqueoLotesSGI)
        Me.XtraTabPageOpciones.Controls.Add(Me.ChComprobarPedidoPreasignado)
        Me.XtraTabPageOpciones.Controls.Add(Me.GrComprobarFechaProd)
        Me.XtraTabPageOpciones.Controls.Add(Me.ChComprobarFecha)
        Me.XtraTabPageOpciones.Controls.Add(Me.GrPalets)
        Me.XtraTabPageOpciones.Controls.Add(Me.Label2)
        Me.XtraTabPageOpciones.Controls.Add(Me.StrEtiquetado1)
        Me.XtraTabPageOpciones.Controls.Add(Me.L_Palet_PedirPesoBruto)
        Me.XtraTabPageOpciones.Controls.Add(Me.GrOpcionesExpediciones)
        Me.XtraTabPageOpciones.Name = "XtraTabPageOpciones"
        Me.XtraTabPageOpciones.Size = New System.Drawing.Size(1004, 502)
        Me.XtraTabPageOpciones.Text = "Opciones"
        '
        'ChComprobarEan13
        '
        Me.ChComprobarEan13.AutoSize = True
        Me.ChComprobarEan13.Location = New System.Drawing.Point(736, 267)
        Me.ChComprobarEan13.Name = "ChComprobarEan13"
        Me.ChComprobarEan13.Size = New System.Drawing.Size(114, 17)
        Me.ChComprobarEan13.TabIndex = 112
        Me.ChComprobarEan13.Text = "Comprobar EAN13"
        Me.ChComprobarEan13.UseVisualStyleBackColor = True
        '
        'ChComprobarDatamatrix
        '
        Me.ChComprobarDatamatrix.AutoSize = True
        Me.ChComprobarDatamatrix.Location = New System.Drawing.Point(736, 244)
        Me.ChComprobarDatamatrix.Name = "ChComprobarDatamatrix"
        Me.ChComprobarDatamatrix.Size = New System.Drawing.Size(147, 17)
        Me.ChComprobarDatamatrix.TabIndex = 111
        Me.ChComprobarDatamatrix.Text = "Comprobar DATAMATRIX"
        Me.ChComprobarDatamatrix.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BComprobarLoteBloqueadoSTR)
        Me.GroupBox2.Controls.Add(Me.ChComprobarLotesBloqueadosSTR)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(345, 385)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(234, 90)
        Me.GroupBox2.TabIndex = 110
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bloqueo de lotes STR"
        '
        'BComprobarLoteBloqueadoSTR
        '
        Me.BComprobarLoteBloqueadoSTR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BComprobarLoteBloqueadoSTR.Location = New System.Drawing.Point(14, 51)
        Me.BComprobarLoteBloqueadoSTR.Name = "BComprobarLoteBloqueadoSTR"
        Me.BComprobarLoteBloqueadoSTR.Size = New System.Drawing.Size(202, 23)
        Me.BComprobarLoteBloqueadoSTR.TabIndex = 47
        Me.BComprobarLoteBloqueadoSTR.Text = "Verificar lote bloqueado en STR"
        Me.BComprobarLoteBloqueadoSTR.UseVisualStyleBackColor = True
        '
        'ChComprobarLotesBloqueadosSTR
        '
        Me.ChComprobarLotesBloqueadosSTR.AutoSize = True
        Me.ChComprobarLotesBloqueadosSTR.ForeColor = System.Drawing.Color.Black
        Me.ChComprobarLotesBloqueadosSTR.Location = New System.Drawing.Point(14, 25)
        Me.ChComprobarLotesBloqueadosSTR.Name = "ChComprobarLotesBloqueadosSTR"
        Me.ChComprobarLotesBloqueadosSTR.Size = New System.Drawing.Size(200, 17)
        Me.ChComprobarLotesBloqueadosSTR.TabIndex = 46
        Me.ChComprobarLotesBloqueadosSTR.Text = "Comprobar lotes bloqueados en STR"
        Me.ChComprobarLotesBloqueadosSTR.UseVisualStyleBackColor = True
        '
        'GrBloqueoLotesSGI
        '
        Me.GrBloqueoLotesSGI.Controls.Add(Me.BComprobarLoteBloqueadoSGI)
        Me.GrBloqueoLotesSGI.Controls.Add(Me.ChComprobarLotesBloqueadosSGI)
        Me.GrBloqueoLotesSGI.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrBloqueoLotesSGI.Location = New System.Drawing.Point(585, 385)
        Me.GrBloqueoLotesSGI.Name = "GrBloqueoLotesSGI"
        Me.GrBloqueoLotesSGI.Size = New System.Drawing.Size(234, 90)
        Me.GrBloqueoLotesSGI.TabIndex = 109
        Me.GrBloqueoLotesSGI.TabStop = False
        Me.GrBloqueoLotesSGI.Text = "Bloqueo de lotes SGI"
        Me.GrBloqueoLotesSGI.Visible = False
        '
        'BComprobarLoteBloqueadoSGI
        '
        Me.BComprobarLoteBloqueadoSGI.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BComprobarLoteBloqueadoSGI.Location = New System.Drawing.Point(14, 51)
        Me.BComprobarLoteBloqueadoSGI.Name = "BComprobarLoteBloqueadoSGI"
        Me.BComprobarLoteBloqueadoSGI.Size = New System.Drawing.Size(202, 23)
        Me.BComprobarLoteBloqueadoSGI.TabIndex = 47
        Me.BComprobarLoteBloqueadoSGI.Text = "Verificar lote bloqueado en SGI"
        Me.BComprobarLoteBloqueadoSGI.UseVisualStyleBackColor = True
        '
        'ChComprobarLotesBloqueadosSGI
        '
        Me.ChComprobarLotesBloqueadosSGI.AutoSize = True
        Me.ChComprobarLotesBloqueadosSGI.ForeColor = System.Drawing.Color.Black
        Me.ChComprobarLotesBloqueadosSGI.Location = New System.Drawing.Point(14, 25)
        Me.ChComprobarLotesBloqueadosSGI.Name = "ChComprobarLotesBloqueadosSGI"
        Me.ChComprobarLotesBloqueadosSGI.Size = New System.Drawing.Size(198, 17)
        Me.ChComprobarLotesBloqueadosSGI.TabIndex = 46
        Me.ChComprobarLotesBloqueadosSGI.Text = "Comprobar lotes bloqueados en SGI"
        Me.ChComprobarLotesBloqueadosSGI.UseVisualStyleBackColor = True
        '
        'ChComprobarPedidoPreasignado
        '
        Me.ChComprobarPedidoPreasignado.AutoSize = True
        Me.ChComprobarPedidoPreasignado.Location = New System.Drawing.Point(345, 346)
        Me.ChComprobarPedidoPreasignado.Name = "ChComprobarPedidoPreasignado"
        Me.ChComprobarPedidoPreasignado.Size = New System.Drawing.Size(176, 17)
        Me.ChComprobarPedidoPreasignado.TabIndex = 108
        Me.ChComprobarPedidoPreasignado.Text = "Comprobar pedido preasignado"
        Me.ChComprobarPedidoPreasignado.UseVisualStyleBackColor = True
        '
        'GrComprobarFechaProd
        '
        Me.GrComprobarFechaProd.Controls.Add(Me.Label13)
        Me.GrComprobarFechaProd.Controls.Add(Me.TDias)
        Me.GrComprobarFechaProd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrComprobarFechaProd.Location = New System.Drawing.Point(345, 267)
        Me.GrComprobarFechaProd.Name = "GrComprobarFechaProd"
        Me.GrComprobarFechaProd.Size = New System.Drawing.Size(320, 55)
        Me.GrComprobarFechaProd.TabIndex = 107
        Me.GrComprobarFechaProd.TabStop = False
        Me.GrComprobarFechaProd.Text = "Comprobar Fecha Producción"
        Me.GrComprobarFechaProd.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(250, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Diferencia días (Fecha entrega - fecha producción)"
        '
        'TDias
        '
        Me.TDias.Location = New System.Drawing.Point(261, 19)
        Me.TDias.Name = "TDias"
        Me.TDias.Size = New System.Drawing.Size(43, 21)
        Me.TDias.TabIndex = 0
        Me.TDias.Text = "0"
        '
        'ChComprobarFecha
        '
        Me.ChComprobarFecha.AutoSize = True
        Me.ChComprobarFecha.Location = New System.Drawing.Point(345, 244)
        Me.ChComprobarFecha.Name = "ChComprobarFecha"
        Me.ChComprobarFecha.Size = New System.Drawing.Size(179, 17)
        Me.ChComprobarFecha.TabIndex = 106
        Me.ChComprobarFecha.Text = "Comprobar fecha de producción"
        Me.ChComprobarFecha.UseVisualStyleBackColor = True
        '
        'GrPalets
        '
        Me.GrPalets.Controls.Add(Me.ChPedirPesoBrutoPalet)
        Me.GrPalets.Controls.Add(Me.ChEtiDatosProcesados)
        Me.GrPalets.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrPalets.Location = New System.Drawing.Point(345, 169)
        Me.GrPalets.Name = "GrPalets"
        Me.GrPalets.Size = New System.Drawing.Size(320, 65)
        Me.GrPalets.TabIndex = 105
        Me.GrPalets.TabStop = False
        Me.GrPalets.Text = "Agrupaciones"
        '
        'ChPedirPesoBrutoPalet
        '
        Me.ChPedirPesoBrutoPalet.AutoSize = True
        Me.ChPedirPesoBrutoPalet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPedirPesoBrutoPalet.Location = New System.Drawing.Point(9, 19)
        Me.ChPedirPesoBrutoPalet.Name = "ChPedirPesoBrutoPalet"
        Me.ChPedirPesoBrutoPalet.Size = New System.Drawing.Size(266, 17)
        Me.ChPedirPesoBrutoPalet.TabIndex = 51
        Me.ChPedirPesoBrutoPalet.Text = "Mostrar pantalla para pedir el peso bruto del palet"
        Me.ChPedirPesoBrutoPalet.UseVisualStyleBackColor = True
        '
        'ChEtiDatosProcesados
        '
        Me.ChEtiDatosProcesados.AutoSize = True
        Me.ChEtiDatosProcesados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChEtiDatosProcesados.Location = New System.Drawing.Point(9, 42)
        Me.ChEtiDatosProcesados.Name = "ChEtiDatosProcesados"
        Me.ChEtiDatosProcesados.Size = New System.Drawing.Size(194, 17)
        Me.ChEtiDatosProcesados.TabIndex = 46
        Me.ChEtiDatosProcesados.Text = "Etiquetar con los datos procesados"
        Me.ChEtiDatosProcesados.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(372, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(187, 20)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "ETIQUETA DE PALET"
        '
        'StrEtiquetado1
        '
        Me.StrEtiquetado1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrEtiquetado1.Caption = "Etiqueta"
        Me.StrEtiquetado1.CodigoEtiqueta = "..."
        Me.StrEtiquetado1.Etiquetadora = 0
        Me.StrEtiquetado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrEtiquetado1.Location = New System.Drawing.Point(376, 84)
        Me.StrEtiquetado1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.StrEtiquetado1.MinimumSize = New System.Drawing.Size(245, 38)
        Me.StrEtiquetado1.Name = "StrEtiquetado1"
        Me.StrEtiquetado1.Size = New System.Drawing.Size(496, 60)
        Me.StrEtiquetado1.TabIndex = 103
        '
        'L_Palet_PedirPesoBruto
        '
        Me.L_Palet_PedirPesoBruto.AutoSize = True
        Me.L_Palet_PedirPesoBruto.BackColor = System.Drawing.Color.Black
        Me.L_Palet_PedirPesoBruto.ForeColor = System.Drawing.Color.White
        Me.L_Palet_PedirPesoBruto.Location = New System.Drawing.Point(736, 17)
        Me.L_Palet_PedirPesoBruto.Name = "L_Palet_PedirPesoBruto"
        Me.L_Palet_PedirPesoBruto.Size = New System.Drawing.Size(110, 13)
        Me.L_Palet_PedirPesoBruto.TabIndex = 52
        Me.L_Palet_PedirPesoBruto.Text = "Palet_PedirPesoBruto"
        Me.L_Palet_PedirPesoBruto.Visible = False
        '
        'GrOpcionesExpediciones
        '
        Me.GrOpcionesExpediciones.Controls.Add(Me.L_ExpLectorComprPeso)
        Me.GrOpcionesExpediciones.Controls.Add(Me.GrComprobarPeso)
        Me.GrOpcionesExpediciones.Controls.Add(Me.ChComprobarPeso)
        Me.GrOpcionesExpediciones.Controls.Add(Me.GrComprobarCaducidad)
        Me.GrOpcionesExpediciones.Controls.Add(Me.ChComprobarCaducidad)
        Me.GrOpcionesExpediciones.Controls.Add(Me.GrOpcExpe1)
        Me.GrOpcionesExpediciones.Location = New System.Drawing.Point(18, 17)
        Me.GrOpcionesExpediciones.Name = "GrOpcionesExpediciones"
        Me.GrOpcionesExpediciones.Size = New System.Drawing.Size(299, 431)
        Me.GrOpcionesExpediciones.TabIndex = 1
        Me.GrOpcionesExpediciones.TabStop = False
        Me.GrOpcionesExpediciones.Text = "EXPEDICIONES"
        '
        'L_ExpLectorComprPeso
        '
        Me.L_ExpLectorComprPeso.AutoSize = True
        Me.L_ExpLectorComprPeso.BackColor = System.Drawing.Color.Black
        Me.L_ExpLectorComprPeso.ForeColor = System.Drawing.Color.White
        Me.L_ExpLectorComprPeso.Location = New System.Drawing.Point(149, 289)
        Me.L_ExpLectorComprPeso.Name = "L_ExpLectorComprPeso"
        Me.L_ExpLectorComprPeso.Size = New System.Drawing.Size(109, 13)
        Me.L_ExpLectorComprPeso.TabIndex = 45
        Me.L_ExpLectorComprPeso.Text = "ExpLectorComprPeso"
        Me.L_ExpLectorComprPeso.Visible = False
        '
        'GrComprobarPeso
        '
        Me.GrComprobarPeso.Controls.Add(Me.L_ExpComprobarPesoMax)
        Me.GrComprobarPeso.Controls.Add(Me.ChComprobarPesoMaximoArticulo)
        Me.GrComprobarPeso.Controls.Add(Me.L_ExpLectorTolerancia)
        Me.GrComprobarPeso.Controls.Add(Me.ChPesoMedioArticulo)
        Me.GrComprobarPeso.Controls.Add(Me.Label11)
        Me.GrComprobarPeso.Controls.Add(Me.L_ExpLectorPesoMedio)
        Me.GrComprobarPeso.Controls.Add(Me.TTolerancia)
        Me.GrComprobarPeso.Controls.Add(Me.Label10)
        Me.GrComprobarPeso.Controls.Add(Me.Label9)
        Me.GrComprobarPeso.Controls.Add(Me.TPesoMedio)
        Me.GrComprobarPeso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrComprobarPeso.Location = New System.Drawing.Point(10, 309)
        Me.GrComprobarPeso.Name = "GrComprobarPeso"
        Me.GrComprobarPeso.Size = New System.Drawing.Size(271, 106)
        Me.GrComprobarPeso.TabIndex = 48
        Me.GrComprobarPeso.TabStop = False
        Me.GrComprobarPeso.Text = "Comprobar peso"
        Me.GrComprobarPeso.Visible = False
        '
        'L_ExpComprobarPesoMax
        '
        Me.L_ExpComprobarPesoMax.AutoSize = True
        Me.L_ExpComprobarPesoMax.BackColor = System.Drawing.Color.Black
        Me.L_ExpComprobarPesoMax.ForeColor = System.Drawing.Color.White
        Me.L_ExpComprobarPesoMax.Location = New System.Drawing.Point(26, 90)
        Me.L_ExpComprobarPesoMax.Name = "L_ExpComprobarPesoMax"
        Me.L_ExpComprobarPesoMax.Size = New System.Drawing.Size(121, 13)
        Me.L_ExpComprobarPesoMax.TabIndex = 51
        Me.L_ExpComprobarPesoMax.Text = "ExpComprobarPesoMax"
        Me.L_ExpComprobarPesoMax.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.L_ExpComprobarPesoMax.Visible = False
        '
        'ChComprobarPesoMaximoArticulo
        '
        Me.ChComprobarPesoMaximoArticulo.AutoSize = True
        Me.ChComprobarPesoMaximoArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChComprobarPesoMaximoArticulo.Location = New System.Drawing.Point(13, 71)
        Me.ChComprobarPesoMaximoArticulo.Name = "ChComprobarPesoMaximoArticulo"
        Me.ChComprobarPesoMaximoArticulo.Size = New System.Drawing.Size(251, 17)
        Me.ChComprobarPesoMaximoArticulo.TabIndex = 49
        Me.ChComprobarPesoMaximoArticulo.Text = "Comprobar peso máximo de la ficha del artículo"
        Me.ChComprobarPesoMaximoArticulo.UseVisualStyleBackColor = True
        '
        'L_ExpLectorTolerancia
        '
        Me.L_ExpLectorTolerancia.AutoSize = True
        Me.L_ExpLectorTolerancia.BackColor = System.Drawing.Color.Black
        Me.L_ExpLectorTolerancia.ForeColor = System.Drawing.Color.White
        Me.L_ExpLectorTolerancia.Location = New System.Drawing.Point(146, 41)
        Me.L_ExpLectorTolerancia.Name = "L_ExpLectorTolerancia"
        Me.L_ExpLectorTolerancia.Size = New System.Drawing.Size(104, 13)
        Me.L_ExpLectorTolerancia.TabIndex = 50
        Me.L_ExpLectorTolerancia.Text = "ExpLectorTolerancia"
        Me.L_ExpLectorTolerancia.Visible = False
        '
        'ChPesoMedioArticulo
        '
        Me.ChPesoMedioArticulo.AutoSize = True
        Me.ChPesoMedioArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPesoMedioArticulo.Location = New System.Drawing.Point(13, 55)
        Me.ChPesoMedioArticulo.Name = "ChPesoMedioArticulo"
        Me.ChPesoMedioArticulo.Size = New System.Drawing.Size(231, 17)
        Me.ChPesoMedioArticulo.TabIndex = 48
        Me.ChPesoMedioArticulo.Text = "Tomar el peso medio de la ficha del artículo"
        Me.ChPesoMedioArticulo.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(208, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(18, 13)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "kg"
        '
        'L_ExpLectorPesoMedio
        '
        Me.L_ExpLectorPesoMedio.AutoSize = True
        Me.L_ExpLectorPesoMedio.BackColor = System.Drawing.Color.Black
        Me.L_ExpLectorPesoMedio.ForeColor = System.Drawing.Color.White
        Me.L_ExpLectorPesoMedio.Location = New System.Drawing.Point(26, 42)
        Me.L_ExpLectorPesoMedio.Name = "L_ExpLectorPesoMedio"
        Me.L_ExpLectorPesoMedio.Size = New System.Drawing.Size(106, 13)
        Me.L_ExpLectorPesoMedio.TabIndex = 49
        Me.L_ExpLectorPesoMedio.Text = "ExpLectorPesoMedio"
        Me.L_ExpLectorPesoMedio.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.L_ExpLectorPesoMedio.Visible = False
        '
        'TTolerancia
        '
        Me.TTolerancia.Location = New System.Drawing.Point(156, 19)
        Me.TTolerancia.Name = "TTolerancia"
        Me.TTolerancia.Size = New System.Drawing.Size(46, 21)
        Me.TTolerancia.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(140, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "±"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(61, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Peso medio"
        '
        'TPesoMedio
        '
        Me.TPesoMedio.Location = New System.Drawing.Point(74, 19)
        Me.TPesoMedio.Name = "TPesoMedio"
        Me.TPesoMedio.Size = New System.Drawing.Size(60, 21)
        Me.TPesoMedio.TabIndex = 0
        '
        'ChComprobarPeso
        '
        Me.ChComprobarPeso.AutoSize = True
        Me.ChComprobarPeso.Location = New System.Drawing.Point(19, 286)
        Me.ChComprobarPeso.Name = "ChComprobarPeso"
        Me.ChComprobarPeso.Size = New System.Drawing.Size(105, 17)
        Me.ChComprobarPeso.TabIndex = 47
        Me.ChComprobarPeso.Text = "Comprobar peso"
        Me.ChComprobarPeso.UseVisualStyleBackColor = True
        '
        'GrComprobarCaducidad
        '
        Me.GrComprobarCaducidad.Controls.Add(Me.Label15)
        Me.GrComprobarCaducidad.Controls.Add(Me.Label14)
        Me.GrComprobarCaducidad.Controls.Add(Me.TVidaMinima)
        Me.GrComprobarCaducidad.Controls.Add(Me.Label7)
        Me.GrComprobarCaducidad.Controls.Add(Me.TDiasCaducidad)
        Me.GrComprobarCaducidad.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrComprobarCaducidad.Location = New System.Drawing.Point(10, 200)
        Me.GrComprobarCaducidad.Name = "GrComprobarCaducidad"
        Me.GrComprobarCaducidad.Size = New System.Drawing.Size(271, 80)
        Me.GrComprobarCaducidad.TabIndex = 46
        Me.GrComprobarCaducidad.TabStop = False
        Me.GrComprobarCaducidad.Text = "Comprobar caducidad"
        Me.GrComprobarCaducidad.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(251, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(18, 13)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "%"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(136, 13)
        Me.Label14.TabIndex = 3
        Me.Label14.Text = "% vida mínima (congelado)"
        '
        'TVidaMinima
        '
        Me.TVidaMinima.Location = New System.Drawing.Point(190, 45)
        Me.TVidaMinima.Name = "TVidaMinima"
        Me.TVidaMinima.Size = New System.Drawing.Size(55, 21)
        Me.TVidaMinima.TabIndex = 2
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(174, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Días mínimos de caducidad (fresco)"
        '
        'TDiasCaducidad
        '
        Me.TDiasCaducidad.Location = New System.Drawing.Point(190, 19)
        Me.TDiasCaducidad.Name = "TDiasCaducidad"
        Me.TDiasCaducidad.Size = New System.Drawing.Size(55, 21)
        Me.TDiasCaducidad.TabIndex = 0
        '
        'ChComprobarCaducidad
        '
        Me.ChComprobarCaducidad.AutoSize = True
        Me.ChComprobarCaducidad.Location = New System.Drawing.Point(19, 181)
        Me.ChComprobarCaducidad.Name = "ChComprobarCaducidad"
        Me.ChComprobarCaducidad.Size = New System.Drawing.Size(130, 17)
        Me.ChComprobarCaducidad.TabIndex = 45
        Me.ChComprobarCaducidad.Text = "Comprobar caducidad"
        Me.ChComprobarCaducidad.UseVisualStyleBackColor = True
        '
        'GrOpcExpe1
        '
        Me.GrOpcExpe1.Controls.Add(Me.RaExpeSelLinea)
        Me.GrOpcExpe1.Controls.Add(Me.TExpeNuevaLineaArticulo)
        Me.GrOpcExpe1.Controls.Add(Me.RaExpeNuevaIgnorar)
        Me.GrOpcExpe1.Controls.Add(Me.RaExpeNuevaLineaArticulo)
        Me.GrOpcExpe1.Controls.Add(Me.RaExpeNuevaBloquear)
        Me.GrOpcExpe1.Controls.Add(Me.RaExpeNuevaLinea)
        Me.GrOpcExpe1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrOpcExpe1.Location = New System.Drawing.Point(10, 23)
        Me.GrOpcExpe1.Name = "GrOpcExpe1"
        Me.GrOpcExpe1.Size = New System.Drawing.Size(271, 148)
        Me.GrOpcExpe1.TabIndex = 0
        Me.GrOpcExpe1.TabStop = False
        Me.GrOpcExpe1.Text = "Al escanear un producto que no está en el pedido:"
        '
        'RaExpeSelLinea
        '
        Me.RaExpeSelLinea.AutoSize = True
        Me.RaExpeSelLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaExpeSelLinea.Location = New System.Drawing.Point(6, 24)
        Me.RaExpeSelLinea.Name = "RaExpeSelLinea"
        Me.RaExpeSelLinea.Size = New System.Drawing.Size(177, 17)
        Me.RaExpeSelLinea.TabIndex = 5
        Me.RaExpeSelLinea.Text = "Seleccionar una línea del pedido"
        Me.RaExpeSelLinea.UseVisualStyleBackColor = True
        '
        'TExpeNuevaLineaArticulo
        '
        Me.TExpeNuevaLineaArticulo.Location = New System.Drawing.Point(125, 92)
        Me.TExpeNuevaLineaArticulo.Name = "TExpeNuevaLineaArticulo"
        Me.TExpeNuevaLineaArticulo.Size = New System.Drawing.Size(100, 21)
        Me.TExpeNuevaLineaArticulo.TabIndex = 4
        Me.TExpeNuevaLineaArticulo.TabStop = False
        Me.TExpeNuevaLineaArticulo.Visible = False
        '
        'RaExpeNuevaIgnorar
        '
        Me.RaExpeNuevaIgnorar.AutoSize = True
        Me.RaExpeNuevaIgnorar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaExpeNuevaIgnorar.Location = New System.Drawing.Point(6, 118)
        Me.RaExpeNuevaIgnorar.Name = "RaExpeNuevaIgnorar"
        Me.RaExpeNuevaIgnorar.Size = New System.Drawing.Size(193, 17)
        Me.RaExpeNuevaIgnorar.TabIndex = 0
        Me.RaExpeNuevaIgnorar.Text = "Ignorar y seguir (no recomendado)"
        Me.RaExpeNuevaIgnorar.UseVisualStyleBackColor = True
        '
        'RaExpeNuevaLineaArticulo
        '
        Me.RaExpeNuevaLineaArticulo.AutoSize = True
        Me.RaExpeNuevaLineaArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaExpeNuevaLineaArticulo.Location = New System.Drawing.Point(6, 93)
        Me.RaExpeNuevaLineaArticulo.Name = "RaExpeNuevaLineaArticulo"
        Me.RaExpeNuevaLineaArticulo.Size = New System.Drawing.Size(114, 17)
        Me.RaExpeNuevaLineaArticulo.TabIndex = 3
        Me.RaExpeNuevaLineaArticulo.Text = "Asignar al artículo:"
        Me.RaExpeNuevaLineaArticulo.UseVisualStyleBackColor = True
        '
        'RaExpeNuevaBloquear
        '
        Me.RaExpeNuevaBloquear.AutoSize = True
        Me.RaExpeNuevaBloquear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaExpeNuevaBloquear.Location = New System.Drawing.Point(6, 70)
        Me.RaExpeNuevaBloquear.Name = "RaExpeNuevaBloquear"
        Me.RaExpeNuevaBloquear.Size = New System.Drawing.Size(121, 17)
        Me.RaExpeNuevaBloquear.TabIndex = 2
        Me.RaExpeNuevaBloquear.Text = "Bloquear expedición"
        Me.RaExpeNuevaBloquear.UseVisualStyleBackColor = True
        '
        'RaExpeNuevaLinea
        '
        Me.RaExpeNuevaLinea.AutoSize = True
        Me.RaExpeNuevaLinea.Checked = True
        Me.RaExpeNuevaLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaExpeNuevaLinea.Location = New System.Drawing.Point(6, 47)
        Me.RaExpeNuevaLinea.Name = "RaExpeNuevaLinea"
        Me.RaExpeNuevaLinea.Size = New System.Drawing.Size(131, 17)
        Me.RaExpeNuevaLinea.TabIndex = 1
        Me.RaExpeNuevaLinea.TabStop = True
        Me.RaExpeNuevaLinea.Text = "Crear una nueva línea"
        Me.RaExpeNuevaLinea.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 1
        '
        'FrmOpLector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 630)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelTopInfo)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.Name = "FrmOpLector"
        Me.Text = "Operaciones con lector"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.FrTipo.ResumeLayout(False)
        Me.FrTipo.PerformLayout()
        CType(Me.PanelTopInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopInfo.ResumeLayout(False)
        Me.PanelTopInfo.PerformLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPagePrincipal.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.GrPedido.ResumeLayout(False)
        Me.GrPedido.PerformLayout()
        Me.GrLog.ResumeLayout(False)
        Me.GrLog.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        CType(Me.Image1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageOpciones.ResumeLayout(False)
        Me.XtraTabPageOpciones.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrBloqueoLotesSGI.ResumeLayout(False)
        Me.GrBloqueoLotesSGI.PerformLayout()
        Me.GrComprobarFechaProd.ResumeLayout(False)
        Me.GrComprobarFechaProd.PerformLayout()
        Me.GrPalets.ResumeLayout(False)
        Me.GrPalets.PerformLayout()
        Me.GrOpcionesExpediciones.ResumeLayout(False)
        Me.GrOpcionesExpediciones.PerformLayout()
        Me.GrComprobarPeso.ResumeLayout(False)
        Me.GrComprobarPeso.PerformLayout()
        Me.GrComprobarCaducidad.ResumeLayout(False)
        Me.GrComprobarCaducidad.PerformLayout()
        Me.GrOpcExpe1.ResumeLayout(False)
        Me.GrOpcExpe1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
