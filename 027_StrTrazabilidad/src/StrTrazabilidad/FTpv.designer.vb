Namespace StrTrazabilidad
Partial Class FTpv
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTpv))
        Me.PicTop = New System.Windows.Forms.Panel()
        Me.LCaja = New System.Windows.Forms.Label()
        Me.BTicketNuevo = New System.Windows.Forms.Button()
        Me.BSalir = New System.Windows.Forms.Button()
        Me.BUsuario = New System.Windows.Forms.Button()
        Me.LFactura = New System.Windows.Forms.Label()
        Me.ImF_11 = New System.Windows.Forms.PictureBox()
        Me.ImF_2 = New System.Windows.Forms.PictureBox()
        Me.LUsuario = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.FrCliente = New System.Windows.Forms.GroupBox()
        Me.LTicketTpv = New System.Windows.Forms.Label()
        Me.CoTipoOperacionVenta = New System.Windows.Forms.ComboBox()
        Me.BGen = New System.Windows.Forms.Button()
        Me.BNuevoCliente = New System.Windows.Forms.Button()
        Me.TCodigoCliente = New System.Windows.Forms.TextBox()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.LNombreCentro = New System.Windows.Forms.Label()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.LClienteOk = New System.Windows.Forms.Label()
        Me.LNombreCliente = New System.Windows.Forms.Label()
        Me.ImF_3 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LTipoTercero = New System.Windows.Forms.Label()
        Me.FrCodigos = New System.Windows.Forms.GroupBox()
        Me.BRef4 = New DevExpress.XtraEditors.SimpleButton()
        Me.BRef3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BRef2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BRef1 = New DevExpress.XtraEditors.SimpleButton()
        Me.BUdMenos = New System.Windows.Forms.Button()
        Me.FrUltimaLinea = New System.Windows.Forms.GroupBox()
        Me.BUL_Menos = New System.Windows.Forms.Button()
        Me.BUL_Mas = New System.Windows.Forms.Button()
        Me.BBorrarUltimaLinea = New System.Windows.Forms.Button()
        Me.LUL_Importe = New System.Windows.Forms.Label()
        Me.LUL_Precio = New System.Windows.Forms.Label()
        Me.LUL_Uds = New System.Windows.Forms.Label()
        Me.LUL_Nombre = New System.Windows.Forms.Label()
        Me.LUL_Codigo = New System.Windows.Forms.Label()
        Me.LUL_Numero = New System.Windows.Forms.Label()
        Me.BUdMas = New System.Windows.Forms.Button()
        Me.TReferencia = New System.Windows.Forms.TextBox()
        Me.TUds = New System.Windows.Forms.TextBox()
        Me.ImF_5 = New System.Windows.Forms.PictureBox()
        Me.LReferencia = New System.Windows.Forms.Label()
        Me.LUds = New System.Windows.Forms.Label()
        Me.FrResumen = New System.Windows.Forms.GroupBox()
        Me.GrLineas = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BBorrarLinea = New System.Windows.Forms.Button()
        Me.BEditarLinea = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.LFormaPago = New System.Windows.Forms.Label()
        Me.ChAlbaran = New DevExpress.XtraEditors.CheckEdit()
        Me.TObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.RaPendiente = New System.Windows.Forms.RadioButton()
        Me.BFinalizar = New System.Windows.Forms.Button()
        Me.FrContado = New System.Windows.Forms.GroupBox()
        Me.TEntregado = New System.Windows.Forms.TextBox()
        Me.LCambio = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.RaTarjeta = New System.Windows.Forms.RadioButton()
        Me.RaContado = New System.Windows.Forms.RadioButton()
        Me.ImF_9 = New System.Windows.Forms.PictureBox()
        Me.FrTarjeta = New System.Windows.Forms.GroupBox()
        Me.CoTarjeta = New System.Windows.Forms.ComboBox()
        Me.LImporteTotal = New System.Windows.Forms.Label()
        Me.LRe = New System.Windows.Forms.Label()
        Me.LIva = New System.Windows.Forms.Label()
        Me.LBase = New System.Windows.Forms.Label()
        Me.LTTotal = New System.Windows.Forms.Label()
        Me.LTIva = New System.Windows.Forms.Label()
        Me.LTBase = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MeUsuario = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeArticulosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefinirNuevosArticulosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeCajas = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeTicket = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeTicketNuevo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeTicketRepetir = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeTicketRecuperar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeTicketBorrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeBarraTicket = New System.Windows.Forms.ToolStripSeparator()
        Me.MeAnularUltimoRegistroCaja = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaDeTicketsfacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResumenPorFormaDePagoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeAlmacen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeOpciones = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtGv = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeOpcionesCambioDeUbicacion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeBarra = New System.Windows.Forms.ToolStripSeparator()
        Me.ComprobarDCMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeConfigEan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlbaranesDeCompraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PicTop.SuspendLayout()
        CType(Me.ImF_11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImF_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrCliente.SuspendLayout()
        CType(Me.ImF_3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrCodigos.SuspendLayout()
        Me.FrUltimaLinea.SuspendLayout()
        CType(Me.ImF_5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrResumen.SuspendLayout()
        CType(Me.GrLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.ChAlbaran.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrContado.SuspendLayout()
        CType(Me.ImF_9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrTarjeta.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicTop
        '
        Me.PicTop.BackColor = System.Drawing.SystemColors.Control
        Me.PicTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PicTop.Controls.Add(Me.LCaja)
        Me.PicTop.Controls.Add(Me.BTicketNuevo)
        Me.PicTop.Controls.Add(Me.BSalir)
        Me.PicTop.Controls.Add(Me.BUsuario)
        Me.PicTop.Controls.Add(Me.LFactura)
        Me.PicTop.Controls.Add(Me.ImF_11)
        Me.PicTop.Controls.Add(Me.ImF_2)
        Me.PicTop.Controls.Add(Me.LUsuario)
        Me.PicTop.Controls.Add(Me.Label3)
        Me.PicTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.PicTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PicTop.Location = New System.Drawing.Point(0, 24)
        Me.PicTop.Margin = New System.Windows.Forms.Padding(4)
        Me.PicTop.Name = "PicTop"
        Me.PicTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PicTop.Size = New System.Drawing.Size(1090, 54)
        Me.PicTop.TabIndex = 50
        Me.PicTop.TabStop = True
        '
        'LCaja
        '
        Me.LCaja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCaja.BackColor = System.Drawing.SystemColors.Control
        Me.LCaja.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCaja.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCaja.Location = New System.Drawing.Point(825, 10)
        Me.LCaja.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCaja.Name = "LCaja"
        Me.LCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCaja.Size = New System.Drawing.Size(112, 26)
        Me.LCaja.TabIndex = 61
        Me.ToolTip1.SetToolTip(Me.LCaja, "NUMERO DE CAJA")
        '
        'BTicketNuevo
        '
        Me.BTicketNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BTicketNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTicketNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTicketNuevo.Image = CType(resources.GetObject("BTicketNuevo.Image"), System.Drawing.Image)
        Me.BTicketNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BTicketNuevo.Location = New System.Drawing.Point(256, 5)
        Me.BTicketNuevo.Margin = New System.Windows.Forms.Padding(4)
        Me.BTicketNuevo.Name = "BTicketNuevo"
        Me.BTicketNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTicketNuevo.Size = New System.Drawing.Size(167, 43)
        Me.BTicketNuevo.TabIndex = 57
        Me.BTicketNuevo.TabStop = False
        Me.BTicketNuevo.Text = "&NUEVO TICKET"
        Me.BTicketNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTicketNuevo.UseVisualStyleBackColor = False
        '
        'BSalir
        '
        Me.BSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSalir.BackColor = System.Drawing.SystemColors.Control
        Me.BSalir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSalir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSalir.Image = CType(resources.GetObject("BSalir.Image"), System.Drawing.Image)
        Me.BSalir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BSalir.Location = New System.Drawing.Point(983, 2)
        Me.BSalir.Margin = New System.Windows.Forms.Padding(4)
        Me.BSalir.Name = "BSalir"
        Me.BSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSalir.Size = New System.Drawing.Size(97, 46)
        Me.BSalir.TabIndex = 51
        Me.BSalir.Text = "&Cerrar"
        Me.BSalir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BSalir.UseVisualStyleBackColor = False
        '
        'BUsuario
        '
        Me.BUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.BUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUsuario.Image = CType(resources.GetObject("BUsuario.Image"), System.Drawing.Image)
        Me.BUsuario.Location = New System.Drawing.Point(43, 2)
        Me.BUsuario.Margin = New System.Windows.Forms.Padding(4)
        Me.BUsuario.Name = "BUsuario"
        Me.BUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUsuario.Size = New System.Drawing.Size(49, 43)
        Me.BUsuario.TabIndex = 50
        Me.BUsuario.TabStop = False
        Me.BUsuario.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUsuario.UseVisualStyleBackColor = False
        '
        'LFactura
        '
        Me.LFactura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFactura.BackColor = System.Drawing.SystemColors.Control
        Me.LFactura.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFactura.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFactura.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFactura.Location = New System.Drawing.Point(443, 10)
        Me.LFactura.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFactura.Name = "LFactura"
        Me.LFactura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFactura.Size = New System.Drawing.Size(412, 26)
        Me.LFactura.TabIndex = 58
        Me.ToolTip1.SetToolTip(Me.LFactura, "FACTURA")
        '
        'ImF_11
        '
        Me.ImF_11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImF_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_11.Image = CType(resources.GetObject("ImF_11.Image"), System.Drawing.Image)
        Me.ImF_11.Location = New System.Drawing.Point(946, 10)
        Me.ImF_11.Margin = New System.Windows.Forms.Padding(4)
        Me.ImF_11.Name = "ImF_11"
        Me.ImF_11.Size = New System.Drawing.Size(32, 30)
        Me.ImF_11.TabIndex = 59
        Me.ImF_11.TabStop = False
        '
        'ImF_2
        '
        Me.ImF_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_2.Image = CType(resources.GetObject("ImF_2.Image"), System.Drawing.Image)
        Me.ImF_2.Location = New System.Drawing.Point(5, 10)
        Me.ImF_2.Margin = New System.Windows.Forms.Padding(4)
        Me.ImF_2.Name = "ImF_2"
        Me.ImF_2.Size = New System.Drawing.Size(32, 30)
        Me.ImF_2.TabIndex = 60
        Me.ImF_2.TabStop = False
        '
        'LUsuario
        '
        Me.LUsuario.BackColor = System.Drawing.Color.Yellow
        Me.LUsuario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuario.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LUsuario.Location = New System.Drawing.Point(96, 20)
        Me.LUsuario.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUsuario.Size = New System.Drawing.Size(145, 26)
        Me.LUsuario.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(96, 0)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(135, 31)
        Me.Label3.TabIndex = 53
        Me.Label3.Text = "Usuario"
        '
        'FrCliente
        '
        Me.FrCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrCliente.BackColor = System.Drawing.SystemColors.Control
        Me.FrCliente.Controls.Add(Me.LTicketTpv)
        Me.FrCliente.Controls.Add(Me.CoTipoOperacionVenta)
        Me.FrCliente.Controls.Add(Me.BGen)
        Me.FrCliente.Controls.Add(Me.BNuevoCliente)
        Me.FrCliente.Controls.Add(Me.TCodigoCliente)
        Me.FrCliente.Controls.Add(Me.BCliente)
        Me.FrCliente.Controls.Add(Me.LNombreCentro)
        Me.FrCliente.Controls.Add(Me.LCentro)
        Me.FrCliente.Controls.Add(Me.LClienteOk)
        Me.FrCliente.Controls.Add(Me.LNombreCliente)
        Me.FrCliente.Controls.Add(Me.ImF_3)
        Me.FrCliente.Controls.Add(Me.Label2)
        Me.FrCliente.Controls.Add(Me.LTipoTercero)
        Me.FrCliente.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrCliente.Location = New System.Drawing.Point(3, 96)
        Me.FrCliente.Margin = New System.Windows.Forms.Padding(4)
        Me.FrCliente.Name = "FrCliente"
        Me.FrCliente.Padding = New System.Windows.Forms.Padding(4)
        Me.FrCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrCliente.Size = New System.Drawing.Size(1079, 90)
        Me.FrCliente.TabIndex = 51
        Me.FrCliente.TabStop = False
        Me.FrCliente.Text = "DATOS DE CLIENTE"
        '
        'LTicketTpv
        '
        Me.LTicketTpv.AutoSize = True
        Me.LTicketTpv.BackColor = System.Drawing.SystemColors.Control
        Me.LTicketTpv.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTicketTpv.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LTicketTpv.Location = New System.Drawing.Point(39, 69)
        Me.LTicketTpv.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LTicketTpv.Name = "LTicketTpv"
        Me.LTicketTpv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTicketTpv.Size = New System.Drawing.Size(20, 17)
        Me.LTicketTpv.TabIndex = 57
        Me.LTicketTpv.Text = "..."
        '
        'CoTipoOperacionVenta
        '
        Me.CoTipoOperacionVenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoTipoOperacionVenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoOperacionVenta.DropDownWidth = 300
        Me.CoTipoOperacionVenta.Enabled = False
        Me.CoTipoOperacionVenta.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoOperacionVenta.FormattingEnabled = True
        Me.CoTipoOperacionVenta.Location = New System.Drawing.Point(902, 25)
        Me.CoTipoOperacionVenta.Name = "CoTipoOperacionVenta"
        Me.CoTipoOperacionVenta.Size = New System.Drawing.Size(167, 22)
        Me.CoTipoOperacionVenta.TabIndex = 56
        Me.CoTipoOperacionVenta.Tag = ""
        '
        'BGen
        '
        Me.BGen.BackColor = System.Drawing.SystemColors.Control
        Me.BGen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGen.Location = New System.Drawing.Point(228, 59)
        Me.BGen.Margin = New System.Windows.Forms.Padding(4)
        Me.BGen.Name = "BGen"
        Me.BGen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGen.Size = New System.Drawing.Size(81, 26)
        Me.BGen.TabIndex = 54
        Me.BGen.Text = "0000"
        Me.BGen.UseVisualStyleBackColor = False
        '
        'BNuevoCliente
        '
        Me.BNuevoCliente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BNuevoCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevoCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevoCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevoCliente.Location = New System.Drawing.Point(939, 59)
        Me.BNuevoCliente.Margin = New System.Windows.Forms.Padding(4)
        Me.BNuevoCliente.Name = "BNuevoCliente"
        Me.BNuevoCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevoCliente.Size = New System.Drawing.Size(124, 26)
        Me.BNuevoCliente.TabIndex = 10
        Me.BNuevoCliente.Text = "Nuevo Cliente"
        Me.BNuevoCliente.UseVisualStyleBackColor = False
        '
        'TCodigoCliente
        '
        Me.TCodigoCliente.AcceptsReturn = True
        Me.TCodigoCliente.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TCodigoCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodigoCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodigoCliente.Location = New System.Drawing.Point(96, 25)
        Me.TCodigoCliente.Margin = New System.Windows.Forms.Padding(4)
        Me.TCodigoCliente.MaxLength = 0
        Me.TCodigoCliente.Name = "TCodigoCliente"
        Me.TCodigoCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodigoCliente.Size = New System.Drawing.Size(144, 23)
        Me.TCodigoCliente.TabIndex = 2
        '
        'BCliente
        '
        Me.BCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(249, 23)
        Me.BCliente.Margin = New System.Windows.Forms.Padding(4)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCliente.Size = New System.Drawing.Size(60, 31)
        Me.BCliente.TabIndex = 3
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = False
        '
        'LNombreCentro
        '
        Me.LNombreCentro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreCentro.BackColor = System.Drawing.SystemColors.Control
        Me.LNombreCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombreCentro.Location = New System.Drawing.Point(400, 54)
        Me.LNombreCentro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LNombreCentro.Name = "LNombreCentro"
        Me.LNombreCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreCentro.Size = New System.Drawing.Size(530, 31)
        Me.LNombreCentro.TabIndex = 9
        '
        'LCentro
        '
        Me.LCentro.BackColor = System.Drawing.SystemColors.Control
        Me.LCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCentro.Location = New System.Drawing.Point(357, 54)
        Me.LCentro.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(44, 31)
        Me.LCentro.TabIndex = 8
        Me.LCentro.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LClienteOk
        '
        Me.LClienteOk.BackColor = System.Drawing.SystemColors.Control
        Me.LClienteOk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LClienteOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.LClienteOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LClienteOk.Location = New System.Drawing.Point(315, 54)
        Me.LClienteOk.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LClienteOk.Name = "LClienteOk"
        Me.LClienteOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LClienteOk.Size = New System.Drawing.Size(44, 31)
        Me.LClienteOk.TabIndex = 7
        Me.LClienteOk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LNombreCliente
        '
        Me.LNombreCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreCliente.BackColor = System.Drawing.SystemColors.Control
        Me.LNombreCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombreCliente.Location = New System.Drawing.Point(357, 25)
        Me.LNombreCliente.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LNombreCliente.Name = "LNombreCliente"
        Me.LNombreCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreCliente.Size = New System.Drawing.Size(538, 31)
        Me.LNombreCliente.TabIndex = 6
        '
        'ImF_3
        '
        Me.ImF_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_3.Image = CType(resources.GetObject("ImF_3.Image"), System.Drawing.Image)
        Me.ImF_3.Location = New System.Drawing.Point(5, 25)
        Me.ImF_3.Margin = New System.Windows.Forms.Padding(4)
        Me.ImF_3.Name = "ImF_3"
        Me.ImF_3.Size = New System.Drawing.Size(32, 30)
        Me.ImF_3.TabIndex = 55
        Me.ImF_3.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(37, 25)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(52, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Código"
        '
        'LTipoTercero
        '
        Me.LTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTipoTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoTercero.Location = New System.Drawing.Point(315, 25)
        Me.LTipoTercero.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoTercero.Size = New System.Drawing.Size(44, 31)
        Me.LTipoTercero.TabIndex = 4
        Me.LTipoTercero.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'FrCodigos
        '
        Me.FrCodigos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrCodigos.BackColor = System.Drawing.SystemColors.Control
        Me.FrCodigos.Controls.Add(Me.BRef4)
        Me.FrCodigos.Controls.Add(Me.BRef3)
        Me.FrCodigos.Controls.Add(Me.BRef2)
        Me.FrCodigos.Controls.Add(Me.BRef1)
        Me.FrCodigos.Controls.Add(Me.BUdMenos)
        Me.FrCodigos.Controls.Add(Me.FrUltimaLinea)
        Me.FrCodigos.Controls.Add(Me.BUdMas)
        Me.FrCodigos.Controls.Add(Me.TReferencia)
        Me.FrCodigos.Controls.Add(Me.TUds)
        Me.FrCodigos.Controls.Add(Me.ImF_5)
        Me.FrCodigos.Controls.Add(Me.LReferencia)
        Me.FrCodigos.Controls.Add(Me.LUds)
        Me.FrCodigos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrCodigos.Location = New System.Drawing.Point(3, 193)
        Me.FrCodigos.Margin = New System.Windows.Forms.Padding(4)
        Me.FrCodigos.Name = "FrCodigos"
        Me.FrCodigos.Padding = New System.Windows.Forms.Padding(4)
        Me.FrCodigos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrCodigos.Size = New System.Drawing.Size(1079, 190)
        Me.FrCodigos.TabIndex = 52
        Me.FrCodigos.TabStop = False
        Me.FrCodigos.Text = "REGISTRO DE TICKETS DE COMPRA"
        Me.FrCodigos.Visible = False
        '
        'BRef4
        '
        Me.BRef4.Location = New System.Drawing.Point(908, 53)
        Me.BRef4.Name = "BRef4"
        Me.BRef4.Size = New System.Drawing.Size(159, 62)
        Me.BRef4.TabIndex = 23
        Me.BRef4.Visible = False
        '
        'BRef3
        '
        Me.BRef3.Location = New System.Drawing.Point(743, 53)
        Me.BRef3.Name = "BRef3"
        Me.BRef3.Size = New System.Drawing.Size(159, 62)
        Me.BRef3.TabIndex = 22
        Me.BRef3.Visible = False
        '
        'BRef2
        '
        Me.BRef2.Location = New System.Drawing.Point(577, 53)
        Me.BRef2.Name = "BRef2"
        Me.BRef2.Size = New System.Drawing.Size(159, 62)
        Me.BRef2.TabIndex = 21
        Me.BRef2.Visible = False
        '
        'BRef1
        '
        Me.BRef1.Location = New System.Drawing.Point(412, 53)
        Me.BRef1.Name = "BRef1"
        Me.BRef1.Size = New System.Drawing.Size(159, 62)
        Me.BRef1.TabIndex = 20
        Me.BRef1.Visible = False
        '
        'BUdMenos
        '
        Me.BUdMenos.BackColor = System.Drawing.SystemColors.Control
        Me.BUdMenos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUdMenos.Enabled = False
        Me.BUdMenos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUdMenos.Image = CType(resources.GetObject("BUdMenos.Image"), System.Drawing.Image)
        Me.BUdMenos.Location = New System.Drawing.Point(269, 20)
        Me.BUdMenos.Margin = New System.Windows.Forms.Padding(4)
        Me.BUdMenos.Name = "BUdMenos"
        Me.BUdMenos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUdMenos.Size = New System.Drawing.Size(49, 41)
        Me.BUdMenos.TabIndex = 15
        Me.BUdMenos.TabStop = False
        Me.BUdMenos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUdMenos.UseVisualStyleBackColor = False
        '
        'FrUltimaLinea
        '
        Me.FrUltimaLinea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrUltimaLinea.BackColor = System.Drawing.SystemColors.Control
        Me.FrUltimaLinea.Controls.Add(Me.BUL_Menos)
        Me.FrUltimaLinea.Controls.Add(Me.BUL_Mas)
        Me.FrUltimaLinea.Controls.Add(Me.BBorrarUltimaLinea)
        Me.FrUltimaLinea.Controls.Add(Me.LUL_Importe)
        Me.FrUltimaLinea.Controls.Add(Me.LUL_Precio)
        Me.FrUltimaLinea.Controls.Add(Me.LUL_Uds)
        Me.FrUltimaLinea.Controls.Add(Me.LUL_Nombre)
        Me.FrUltimaLinea.Controls.Add(Me.LUL_Codigo)
        Me.FrUltimaLinea.Controls.Add(Me.LUL_Numero)
        Me.FrUltimaLinea.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrUltimaLinea.Location = New System.Drawing.Point(11, 122)
        Me.FrUltimaLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.FrUltimaLinea.Name = "FrUltimaLinea"
        Me.FrUltimaLinea.Padding = New System.Windows.Forms.Padding(4)
        Me.FrUltimaLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrUltimaLinea.Size = New System.Drawing.Size(1063, 60)
        Me.FrUltimaLinea.TabIndex = 18
        Me.FrUltimaLinea.TabStop = False
        Me.FrUltimaLinea.Text = "ULTIMA LINEA DE TICKET"
        Me.FrUltimaLinea.Visible = False
        '
        'BUL_Menos
        '
        Me.BUL_Menos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BUL_Menos.BackColor = System.Drawing.SystemColors.Control
        Me.BUL_Menos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUL_Menos.Enabled = False
        Me.BUL_Menos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUL_Menos.Image = CType(resources.GetObject("BUL_Menos.Image"), System.Drawing.Image)
        Me.BUL_Menos.Location = New System.Drawing.Point(1006, 12)
        Me.BUL_Menos.Margin = New System.Windows.Forms.Padding(4)
        Me.BUL_Menos.Name = "BUL_Menos"
        Me.BUL_Menos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUL_Menos.Size = New System.Drawing.Size(49, 41)
        Me.BUL_Menos.TabIndex = 27
        Me.BUL_Menos.TabStop = False
        Me.BUL_Menos.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BUL_Menos, "RESTAR UNA UNIDAD A LA ULTIMA LINEA")
        Me.BUL_Menos.UseVisualStyleBackColor = False
        Me.BUL_Menos.Visible = False
        '
        'BUL_Mas
        '
        Me.BUL_Mas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BUL_Mas.BackColor = System.Drawing.SystemColors.Control
        Me.BUL_Mas.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUL_Mas.Enabled = False
        Me.BUL_Mas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUL_Mas.Image = CType(resources.GetObject("BUL_Mas.Image"), System.Drawing.Image)
        Me.BUL_Mas.Location = New System.Drawing.Point(955, 12)
        Me.BUL_Mas.Margin = New System.Windows.Forms.Padding(4)
        Me.BUL_Mas.Name = "BUL_Mas"
        Me.BUL_Mas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUL_Mas.Size = New System.Drawing.Size(49, 41)
        Me.BUL_Mas.TabIndex = 26
        Me.BUL_Mas.TabStop = False
        Me.BUL_Mas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BUL_Mas, "SUMAR UNA UNIDAD A LA ULTIMA LINEA")
        Me.BUL_Mas.UseVisualStyleBackColor = False
        '
        'BBorrarUltimaLinea
        '
        Me.BBorrarUltimaLinea.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBorrarUltimaLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrarUltimaLinea.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrarUltimaLinea.Enabled = False
        Me.BBorrarUltimaLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrarUltimaLinea.Image = CType(resources.GetObject("BBorrarUltimaLinea.Image"), System.Drawing.Image)
        Me.BBorrarUltimaLinea.Location = New System.Drawing.Point(883, 20)
        Me.BBorrarUltimaLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BBorrarUltimaLinea.Name = "BBorrarUltimaLinea"
        Me.BBorrarUltimaLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrarUltimaLinea.Size = New System.Drawing.Size(49, 31)
        Me.BBorrarUltimaLinea.TabIndex = 25
        Me.BBorrarUltimaLinea.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BBorrarUltimaLinea, "BORRAR LA ULTIMA LINEA")
        Me.BBorrarUltimaLinea.UseVisualStyleBackColor = False
        Me.BBorrarUltimaLinea.Visible = False
        '
        'LUL_Importe
        '
        Me.LUL_Importe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUL_Importe.BackColor = System.Drawing.SystemColors.Control
        Me.LUL_Importe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUL_Importe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUL_Importe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUL_Importe.Location = New System.Drawing.Point(757, 20)
        Me.LUL_Importe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LUL_Importe.Name = "LUL_Importe"
        Me.LUL_Importe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUL_Importe.Size = New System.Drawing.Size(119, 31)
        Me.LUL_Importe.TabIndex = 24
        Me.LUL_Importe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LUL_Precio
        '
        Me.LUL_Precio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUL_Precio.BackColor = System.Drawing.SystemColors.Control
        Me.LUL_Precio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUL_Precio.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUL_Precio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUL_Precio.Location = New System.Drawing.Point(682, 20)
        Me.LUL_Precio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LUL_Precio.Name = "LUL_Precio"
        Me.LUL_Precio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUL_Precio.Size = New System.Drawing.Size(76, 31)
        Me.LUL_Precio.TabIndex = 23
        Me.LUL_Precio.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LUL_Uds
        '
        Me.LUL_Uds.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUL_Uds.BackColor = System.Drawing.SystemColors.Control
        Me.LUL_Uds.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUL_Uds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUL_Uds.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUL_Uds.Location = New System.Drawing.Point(613, 20)
        Me.LUL_Uds.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LUL_Uds.Name = "LUL_Uds"
        Me.LUL_Uds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUL_Uds.Size = New System.Drawing.Size(71, 31)
        Me.LUL_Uds.TabIndex = 22
        Me.LUL_Uds.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LUL_Nombre
        '
        Me.LUL_Nombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUL_Nombre.BackColor = System.Drawing.SystemColors.Control
        Me.LUL_Nombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUL_Nombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUL_Nombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUL_Nombre.Location = New System.Drawing.Point(165, 20)
        Me.LUL_Nombre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LUL_Nombre.Name = "LUL_Nombre"
        Me.LUL_Nombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUL_Nombre.Size = New System.Drawing.Size(439, 31)
        Me.LUL_Nombre.TabIndex = 21
        '
        'LUL_Codigo
        '
        Me.LUL_Codigo.BackColor = System.Drawing.SystemColors.Control
        Me.LUL_Codigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUL_Codigo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUL_Codigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUL_Codigo.Location = New System.Drawing.Point(48, 20)
        Me.LUL_Codigo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LUL_Codigo.Name = "LUL_Codigo"
        Me.LUL_Codigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUL_Codigo.Size = New System.Drawing.Size(119, 31)
        Me.LUL_Codigo.TabIndex = 20
        '
        'LUL_Numero
        '
        Me.LUL_Numero.BackColor = System.Drawing.SystemColors.Control
        Me.LUL_Numero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUL_Numero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUL_Numero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUL_Numero.Location = New System.Drawing.Point(5, 20)
        Me.LUL_Numero.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LUL_Numero.Name = "LUL_Numero"
        Me.LUL_Numero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUL_Numero.Size = New System.Drawing.Size(44, 31)
        Me.LUL_Numero.TabIndex = 19
        Me.LUL_Numero.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BUdMas
        '
        Me.BUdMas.BackColor = System.Drawing.SystemColors.Control
        Me.BUdMas.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUdMas.Enabled = False
        Me.BUdMas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUdMas.Image = CType(resources.GetObject("BUdMas.Image"), System.Drawing.Image)
        Me.BUdMas.Location = New System.Drawing.Point(219, 20)
        Me.BUdMas.Margin = New System.Windows.Forms.Padding(4)
        Me.BUdMas.Name = "BUdMas"
        Me.BUdMas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUdMas.Size = New System.Drawing.Size(49, 41)
        Me.BUdMas.TabIndex = 14
        Me.BUdMas.TabStop = False
        Me.BUdMas.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BUdMas.UseVisualStyleBackColor = False
        '
        'TReferencia
        '
        Me.TReferencia.AcceptsReturn = True
        Me.TReferencia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TReferencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TReferencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TReferencia.Enabled = False
        Me.TReferencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TReferencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TReferencia.Location = New System.Drawing.Point(412, 20)
        Me.TReferencia.Margin = New System.Windows.Forms.Padding(4)
        Me.TReferencia.MaxLength = 0
        Me.TReferencia.Name = "TReferencia"
        Me.TReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TReferencia.Size = New System.Drawing.Size(655, 26)
        Me.TReferencia.TabIndex = 17
        '
        'TUds
        '
        Me.TUds.AcceptsReturn = True
        Me.TUds.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TUds.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUds.Enabled = False
        Me.TUds.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TUds.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUds.Location = New System.Drawing.Point(78, 27)
        Me.TUds.Margin = New System.Windows.Forms.Padding(4)
        Me.TUds.MaxLength = 0
        Me.TUds.Name = "TUds"
        Me.TUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUds.Size = New System.Drawing.Size(128, 29)
        Me.TUds.TabIndex = 13
        Me.TUds.Text = "1"
        '
        'ImF_5
        '
        Me.ImF_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_5.Image = CType(resources.GetObject("ImF_5.Image"), System.Drawing.Image)
        Me.ImF_5.Location = New System.Drawing.Point(5, 25)
        Me.ImF_5.Margin = New System.Windows.Forms.Padding(4)
        Me.ImF_5.Name = "ImF_5"
        Me.ImF_5.Size = New System.Drawing.Size(32, 30)
        Me.ImF_5.TabIndex = 19
        Me.ImF_5.TabStop = False
        '
        'LReferencia
        '
        Me.LReferencia.AutoSize = True
        Me.LReferencia.BackColor = System.Drawing.SystemColors.Control
        Me.LReferencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LReferencia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LReferencia.Location = New System.Drawing.Point(325, 25)
        Me.LReferencia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LReferencia.Name = "LReferencia"
        Me.LReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LReferencia.Size = New System.Drawing.Size(77, 17)
        Me.LReferencia.TabIndex = 16
        Me.LReferencia.Text = "Referencia"
        '
        'LUds
        '
        Me.LUds.AutoSize = True
        Me.LUds.BackColor = System.Drawing.SystemColors.Control
        Me.LUds.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUds.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LUds.Location = New System.Drawing.Point(37, 33)
        Me.LUds.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LUds.Name = "LUds"
        Me.LUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUds.Size = New System.Drawing.Size(33, 17)
        Me.LUds.TabIndex = 12
        Me.LUds.Text = "Uds"
        '
        'FrResumen
        '
        Me.FrResumen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrResumen.BackColor = System.Drawing.SystemColors.Control
        Me.FrResumen.Controls.Add(Me.GrLineas)
        Me.FrResumen.Controls.Add(Me.BBorrarLinea)
        Me.FrResumen.Controls.Add(Me.BEditarLinea)
        Me.FrResumen.Controls.Add(Me.Frame1)
        Me.FrResumen.Controls.Add(Me.LImporteTotal)
        Me.FrResumen.Controls.Add(Me.LRe)
        Me.FrResumen.Controls.Add(Me.LIva)
        Me.FrResumen.Controls.Add(Me.LBase)
        Me.FrResumen.Controls.Add(Me.LTTotal)
        Me.FrResumen.Controls.Add(Me.LTIva)
        Me.FrResumen.Controls.Add(Me.LTBase)
        Me.FrResumen.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrResumen.Location = New System.Drawing.Point(3, 391)
        Me.FrResumen.Margin = New System.Windows.Forms.Padding(4)
        Me.FrResumen.Name = "FrResumen"
        Me.FrResumen.Padding = New System.Windows.Forms.Padding(4)
        Me.FrResumen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrResumen.Size = New System.Drawing.Size(1079, 424)
        Me.FrResumen.TabIndex = 53
        Me.FrResumen.TabStop = False
        Me.FrResumen.Text = "RESUMEN"
        Me.FrResumen.Visible = False
        '
        'GrLineas
        '
        Me.GrLineas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrLineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrLineas.Location = New System.Drawing.Point(11, 59)
        Me.GrLineas.MainView = Me.GridView1
        Me.GrLineas.Name = "GrLineas"
        Me.GrLineas.Size = New System.Drawing.Size(799, 357)
        Me.GrLineas.TabIndex = 40
        Me.GrLineas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GrLineas
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'BBorrarLinea
        '
        Me.BBorrarLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrarLinea.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrarLinea.Enabled = False
        Me.BBorrarLinea.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BBorrarLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrarLinea.Image = CType(resources.GetObject("BBorrarLinea.Image"), System.Drawing.Image)
        Me.BBorrarLinea.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BBorrarLinea.Location = New System.Drawing.Point(170, 20)
        Me.BBorrarLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BBorrarLinea.Name = "BBorrarLinea"
        Me.BBorrarLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrarLinea.Size = New System.Drawing.Size(139, 31)
        Me.BBorrarLinea.TabIndex = 30
        Me.BBorrarLinea.Text = "&Borrar línea"
        Me.BBorrarLinea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BBorrarLinea.UseVisualStyleBackColor = False
        '
        'BEditarLinea
        '
        Me.BEditarLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BEditarLinea.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditarLinea.Enabled = False
        Me.BEditarLinea.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BEditarLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditarLinea.Image = CType(resources.GetObject("BEditarLinea.Image"), System.Drawing.Image)
        Me.BEditarLinea.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEditarLinea.Location = New System.Drawing.Point(11, 20)
        Me.BEditarLinea.Margin = New System.Windows.Forms.Padding(4)
        Me.BEditarLinea.Name = "BEditarLinea"
        Me.BEditarLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditarLinea.Size = New System.Drawing.Size(138, 31)
        Me.BEditarLinea.TabIndex = 29
        Me.BEditarLinea.Text = "&Editar línea"
        Me.BEditarLinea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BEditarLinea.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.LFormaPago)
        Me.Frame1.Controls.Add(Me.ChAlbaran)
        Me.Frame1.Controls.Add(Me.TObservaciones)
        Me.Frame1.Controls.Add(Me.RaPendiente)
        Me.Frame1.Controls.Add(Me.BFinalizar)
        Me.Frame1.Controls.Add(Me.FrContado)
        Me.Frame1.Controls.Add(Me.RaTarjeta)
        Me.Frame1.Controls.Add(Me.RaContado)
        Me.Frame1.Controls.Add(Me.ImF_9)
        Me.Frame1.Controls.Add(Me.FrTarjeta)
        Me.Frame1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Frame1.Location = New System.Drawing.Point(817, 172)
        Me.Frame1.Margin = New System.Windows.Forms.Padding(4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(4)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(257, 244)
        Me.Frame1.TabIndex = 39
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "REGISTRO DE COBRO"
        '
        'LFormaPago
        '
        Me.LFormaPago.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LFormaPago.BackColor = System.Drawing.SystemColors.Control
        Me.LFormaPago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFormaPago.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFormaPago.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFormaPago.Location = New System.Drawing.Point(163, 13)
        Me.LFormaPago.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFormaPago.Name = "LFormaPago"
        Me.LFormaPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFormaPago.Size = New System.Drawing.Size(88, 25)
        Me.LFormaPago.TabIndex = 60
        Me.LFormaPago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LFormaPago, "Forma de pago prevista")
        '
        'ChAlbaran
        '
        Me.ChAlbaran.Location = New System.Drawing.Point(5, 19)
        Me.ChAlbaran.Name = "ChAlbaran"
        Me.ChAlbaran.Properties.Appearance.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.ChAlbaran.Properties.Appearance.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ChAlbaran.Properties.Appearance.Options.UseFont = True
        Me.ChAlbaran.Properties.Appearance.Options.UseForeColor = True
        Me.ChAlbaran.Properties.Caption = "Generar ALBARAN"
        Me.ChAlbaran.Size = New System.Drawing.Size(154, 20)
        Me.ChAlbaran.TabIndex = 59
        '
        'TObservaciones
        '
        Me.TObservaciones.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservaciones.Location = New System.Drawing.Point(4, 140)
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Size = New System.Drawing.Size(247, 57)
        Me.TObservaciones.TabIndex = 48
        '
        'RaPendiente
        '
        Me.RaPendiente.AutoSize = True
        Me.RaPendiente.BackColor = System.Drawing.SystemColors.Control
        Me.RaPendiente.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaPendiente.Enabled = False
        Me.RaPendiente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaPendiente.Location = New System.Drawing.Point(162, 42)
        Me.RaPendiente.Margin = New System.Windows.Forms.Padding(4)
        Me.RaPendiente.Name = "RaPendiente"
        Me.RaPendiente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaPendiente.Size = New System.Drawing.Size(90, 21)
        Me.RaPendiente.TabIndex = 58
        Me.RaPendiente.Text = "Pendiente"
        Me.RaPendiente.UseVisualStyleBackColor = False
        '
        'BFinalizar
        '
        Me.BFinalizar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BFinalizar.BackColor = System.Drawing.SystemColors.Control
        Me.BFinalizar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFinalizar.Enabled = False
        Me.BFinalizar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFinalizar.Location = New System.Drawing.Point(42, 205)
        Me.BFinalizar.Margin = New System.Windows.Forms.Padding(4)
        Me.BFinalizar.Name = "BFinalizar"
        Me.BFinalizar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFinalizar.Size = New System.Drawing.Size(209, 31)
        Me.BFinalizar.TabIndex = 48
        Me.BFinalizar.Text = "FINALIZAR TICKET"
        Me.BFinalizar.UseVisualStyleBackColor = False
        '
        'FrContado
        '
        Me.FrContado.BackColor = System.Drawing.SystemColors.Control
        Me.FrContado.Controls.Add(Me.TEntregado)
        Me.FrContado.Controls.Add(Me.LCambio)
        Me.FrContado.Controls.Add(Me.Label6)
        Me.FrContado.Controls.Add(Me.Label5)
        Me.FrContado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrContado.Location = New System.Drawing.Point(4, 61)
        Me.FrContado.Margin = New System.Windows.Forms.Padding(4)
        Me.FrContado.Name = "FrContado"
        Me.FrContado.Padding = New System.Windows.Forms.Padding(4)
        Me.FrContado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrContado.Size = New System.Drawing.Size(247, 85)
        Me.FrContado.TabIndex = 43
        Me.FrContado.TabStop = False
        Me.FrContado.Text = "CONTADO"
        Me.FrContado.Visible = False
        '
        'TEntregado
        '
        Me.TEntregado.AcceptsReturn = True
        Me.TEntregado.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TEntregado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEntregado.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEntregado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEntregado.Location = New System.Drawing.Point(85, 15)
        Me.TEntregado.Margin = New System.Windows.Forms.Padding(4)
        Me.TEntregado.MaxLength = 0
        Me.TEntregado.Name = "TEntregado"
        Me.TEntregado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEntregado.Size = New System.Drawing.Size(155, 29)
        Me.TEntregado.TabIndex = 45
        '
        'LCambio
        '
        Me.LCambio.BackColor = System.Drawing.Color.Yellow
        Me.LCambio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCambio.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCambio.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCambio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCambio.Location = New System.Drawing.Point(85, 48)
        Me.LCambio.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LCambio.Name = "LCambio"
        Me.LCambio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCambio.Size = New System.Drawing.Size(156, 28)
        Me.LCambio.TabIndex = 47
        Me.LCambio.Text = "0.00"
        Me.LCambio.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(3, 59)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(55, 17)
        Me.Label6.TabIndex = 46
        Me.Label6.Text = "Cambio"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 28)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(74, 17)
        Me.Label5.TabIndex = 44
        Me.Label5.Text = "Entregado"
        '
        'RaTarjeta
        '
        Me.RaTarjeta.AutoSize = True
        Me.RaTarjeta.BackColor = System.Drawing.SystemColors.Control
        Me.RaTarjeta.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaTarjeta.Enabled = False
        Me.RaTarjeta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaTarjeta.Location = New System.Drawing.Point(88, 42)
        Me.RaTarjeta.Margin = New System.Windows.Forms.Padding(4)
        Me.RaTarjeta.Name = "RaTarjeta"
        Me.RaTarjeta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaTarjeta.Size = New System.Drawing.Size(71, 21)
        Me.RaTarjeta.TabIndex = 41
        Me.RaTarjeta.Text = "Tarjeta"
        Me.RaTarjeta.UseVisualStyleBackColor = False
        '
        'RaContado
        '
        Me.RaContado.AutoSize = True
        Me.RaContado.BackColor = System.Drawing.SystemColors.Control
        Me.RaContado.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaContado.Enabled = False
        Me.RaContado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaContado.Location = New System.Drawing.Point(5, 42)
        Me.RaContado.Margin = New System.Windows.Forms.Padding(4)
        Me.RaContado.Name = "RaContado"
        Me.RaContado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaContado.Size = New System.Drawing.Size(79, 21)
        Me.RaContado.TabIndex = 40
        Me.RaContado.Text = "Contado"
        Me.RaContado.UseVisualStyleBackColor = False
        '
        'ImF_9
        '
        Me.ImF_9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImF_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_9.Image = CType(resources.GetObject("ImF_9.Image"), System.Drawing.Image)
        Me.ImF_9.Location = New System.Drawing.Point(4, 205)
        Me.ImF_9.Margin = New System.Windows.Forms.Padding(4)
        Me.ImF_9.Name = "ImF_9"
        Me.ImF_9.Size = New System.Drawing.Size(32, 30)
        Me.ImF_9.TabIndex = 57
        Me.ImF_9.TabStop = False
        '
        'FrTarjeta
        '
        Me.FrTarjeta.BackColor = System.Drawing.SystemColors.Control
        Me.FrTarjeta.Controls.Add(Me.CoTarjeta)
        Me.FrTarjeta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrTarjeta.Location = New System.Drawing.Point(5, 61)
        Me.FrTarjeta.Margin = New System.Windows.Forms.Padding(4)
        Me.FrTarjeta.Name = "FrTarjeta"
        Me.FrTarjeta.Padding = New System.Windows.Forms.Padding(4)
        Me.FrTarjeta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTarjeta.Size = New System.Drawing.Size(247, 60)
        Me.FrTarjeta.TabIndex = 56
        Me.FrTarjeta.TabStop = False
        Me.FrTarjeta.Text = "Tarjeta"
        Me.FrTarjeta.Visible = False
        '
        'CoTarjeta
        '
        Me.CoTarjeta.BackColor = System.Drawing.SystemColors.Window
        Me.CoTarjeta.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTarjeta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTarjeta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTarjeta.Location = New System.Drawing.Point(11, 25)
        Me.CoTarjeta.Margin = New System.Windows.Forms.Padding(4)
        Me.CoTarjeta.Name = "CoTarjeta"
        Me.CoTarjeta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTarjeta.Size = New System.Drawing.Size(224, 24)
        Me.CoTarjeta.TabIndex = 42
        '
        'LImporteTotal
        '
        Me.LImporteTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LImporteTotal.BackColor = System.Drawing.Color.Yellow
        Me.LImporteTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImporteTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporteTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LImporteTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LImporteTotal.Location = New System.Drawing.Point(817, 118)
        Me.LImporteTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LImporteTotal.Name = "LImporteTotal"
        Me.LImporteTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporteTotal.Size = New System.Drawing.Size(257, 50)
        Me.LImporteTotal.TabIndex = 38
        Me.LImporteTotal.Text = "0.00"
        Me.LImporteTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LRe
        '
        Me.LRe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LRe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LRe.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LRe.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRe.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LRe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LRe.Location = New System.Drawing.Point(870, 84)
        Me.LRe.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LRe.Name = "LRe"
        Me.LRe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRe.Size = New System.Drawing.Size(204, 36)
        Me.LRe.TabIndex = 37
        Me.LRe.Text = "0.00"
        Me.LRe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LIva
        '
        Me.LIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LIva.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LIva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LIva.Location = New System.Drawing.Point(870, 49)
        Me.LIva.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LIva.Name = "LIva"
        Me.LIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIva.Size = New System.Drawing.Size(204, 36)
        Me.LIva.TabIndex = 35
        Me.LIva.Text = "0.00"
        Me.LIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LBase
        '
        Me.LBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LBase.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBase.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBase.Location = New System.Drawing.Point(870, 15)
        Me.LBase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LBase.Name = "LBase"
        Me.LBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBase.Size = New System.Drawing.Size(204, 36)
        Me.LBase.TabIndex = 33
        Me.LBase.Text = "0.00"
        Me.LBase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTTotal
        '
        Me.LTTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTTotal.AutoSize = True
        Me.LTTotal.BackColor = System.Drawing.SystemColors.Control
        Me.LTTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTTotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LTTotal.Location = New System.Drawing.Point(817, 89)
        Me.LTTotal.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LTTotal.Name = "LTTotal"
        Me.LTTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTTotal.Size = New System.Drawing.Size(35, 17)
        Me.LTTotal.TabIndex = 36
        Me.LTTotal.Text = "R.E."
        '
        'LTIva
        '
        Me.LTIva.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTIva.AutoSize = True
        Me.LTIva.BackColor = System.Drawing.SystemColors.Control
        Me.LTIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTIva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LTIva.Location = New System.Drawing.Point(817, 59)
        Me.LTIva.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LTIva.Name = "LTIva"
        Me.LTIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTIva.Size = New System.Drawing.Size(29, 17)
        Me.LTIva.TabIndex = 34
        Me.LTIva.Text = "IVA"
        '
        'LTBase
        '
        Me.LTBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTBase.AutoSize = True
        Me.LTBase.BackColor = System.Drawing.SystemColors.Control
        Me.LTBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTBase.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LTBase.Location = New System.Drawing.Point(811, 25)
        Me.LTBase.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LTBase.Name = "LTBase"
        Me.LTBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTBase.Size = New System.Drawing.Size(44, 17)
        Me.LTBase.TabIndex = 32
        Me.LTBase.Text = "BASE"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeUsuario, Me.ToolStripMenuItem1, Me.MeCajas, Me.MeTicket, Me.ToolStripMenuItem2, Me.MeAlmacen, Me.MeOpciones})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Padding = New System.Windows.Forms.Padding(8, 2, 0, 2)
        Me.MainMenu1.Size = New System.Drawing.Size(1090, 24)
        Me.MainMenu1.TabIndex = 54
        '
        'MeUsuario
        '
        Me.MeUsuario.Name = "MeUsuario"
        Me.MeUsuario.Size = New System.Drawing.Size(59, 20)
        Me.MeUsuario.Text = "Usuario"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaDeArticulosToolStripMenuItem, Me.DefinirNuevosArticulosToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(66, 20)
        Me.ToolStripMenuItem1.Text = "Artículos"
        '
        'ListaDeArticulosToolStripMenuItem
        '
        Me.ListaDeArticulosToolStripMenuItem.Name = "ListaDeArticulosToolStripMenuItem"
        Me.ListaDeArticulosToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ListaDeArticulosToolStripMenuItem.Text = "Lista de artículos"
        '
        'DefinirNuevosArticulosToolStripMenuItem
        '
        Me.DefinirNuevosArticulosToolStripMenuItem.Name = "DefinirNuevosArticulosToolStripMenuItem"
        Me.DefinirNuevosArticulosToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.DefinirNuevosArticulosToolStripMenuItem.Text = "Definir nuevos artículos"
        '
        'MeCajas
        '
        Me.MeCajas.Name = "MeCajas"
        Me.MeCajas.Size = New System.Drawing.Size(47, 20)
        Me.MeCajas.Text = "Cajas"
        '
        'MeTicket
        '
        Me.MeTicket.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeTicketNuevo, Me.MeTicketRepetir, Me.MeTicketRecuperar, Me.MeTicketBorrar, Me.MeBarraTicket, Me.MeAnularUltimoRegistroCaja})
        Me.MeTicket.Name = "MeTicket"
        Me.MeTicket.Size = New System.Drawing.Size(51, 20)
        Me.MeTicket.Text = "Ticket"
        '
        'MeTicketNuevo
        '
        Me.MeTicketNuevo.Name = "MeTicketNuevo"
        Me.MeTicketNuevo.Size = New System.Drawing.Size(263, 22)
        Me.MeTicketNuevo.Text = "Nuevo ticket"
        '
        'MeTicketRepetir
        '
        Me.MeTicketRepetir.Name = "MeTicketRepetir"
        Me.MeTicketRepetir.Size = New System.Drawing.Size(263, 22)
        Me.MeTicketRepetir.Text = "Repetir ticket"
        '
        'MeTicketRecuperar
        '
        Me.MeTicketRecuperar.Name = "MeTicketRecuperar"
        Me.MeTicketRecuperar.Size = New System.Drawing.Size(263, 22)
        Me.MeTicketRecuperar.Text = "Recuperar ticket"
        '
        'MeTicketBorrar
        '
        Me.MeTicketBorrar.Name = "MeTicketBorrar"
        Me.MeTicketBorrar.Size = New System.Drawing.Size(263, 22)
        Me.MeTicketBorrar.Text = "Borrar ULTIMO TICKET Y SU COBRO"
        '
        'MeBarraTicket
        '
        Me.MeBarraTicket.Name = "MeBarraTicket"
        Me.MeBarraTicket.Size = New System.Drawing.Size(260, 6)
        '
        'MeAnularUltimoRegistroCaja
        '
        Me.MeAnularUltimoRegistroCaja.Name = "MeAnularUltimoRegistroCaja"
        Me.MeAnularUltimoRegistroCaja.Size = New System.Drawing.Size(263, 22)
        Me.MeAnularUltimoRegistroCaja.Text = "Anular ultimo registro de caja"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaDeTicketsfacturasToolStripMenuItem, Me.ImprimirListaToolStripMenuItem, Me.ToolStripSeparator1, Me.ResumenPorFormaDePagoToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(57, 20)
        Me.ToolStripMenuItem2.Text = "Listado"
        '
        'ListaDeTicketsfacturasToolStripMenuItem
        '
        Me.ListaDeTicketsfacturasToolStripMenuItem.Name = "ListaDeTicketsfacturasToolStripMenuItem"
        Me.ListaDeTicketsfacturasToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ListaDeTicketsfacturasToolStripMenuItem.Text = "Lista de tickets/facturas"
        '
        'ImprimirListaToolStripMenuItem
        '
        Me.ImprimirListaToolStripMenuItem.Name = "ImprimirListaToolStripMenuItem"
        Me.ImprimirListaToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ImprimirListaToolStripMenuItem.Text = "Imprimir lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(222, 6)
        '
        'ResumenPorFormaDePagoToolStripMenuItem
        '
        Me.ResumenPorFormaDePagoToolStripMenuItem.Name = "ResumenPorFormaDePagoToolStripMenuItem"
        Me.ResumenPorFormaDePagoToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ResumenPorFormaDePagoToolStripMenuItem.Text = "Resumen por forma de pago"
        '
        'MeAlmacen
        '
        Me.MeAlmacen.Name = "MeAlmacen"
        Me.MeAlmacen.Size = New System.Drawing.Size(66, 20)
        Me.MeAlmacen.Text = "Almacén"
        '
        'MeOpciones
        '
        Me.MeOpciones.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MePtGv, Me.MeOpcionesCambioDeUbicacion, Me.MeBarra, Me.ComprobarDCMenu, Me.ToolStripSeparator2, Me.MeConfigEan, Me.ToolStripSeparator3, Me.AlbaranesDeCompraToolStripMenuItem})
        Me.MeOpciones.Name = "MeOpciones"
        Me.MeOpciones.Size = New System.Drawing.Size(69, 20)
        Me.MeOpciones.Text = "Opciones"
        '
        'MePtGv
        '
        Me.MePtGv.Name = "MePtGv"
        Me.MePtGv.Size = New System.Drawing.Size(516, 22)
        Me.MePtGv.Text = "Generar producto terminado procedente de un GV -> Registro en ubicación TIENDA"
        '
        'MeOpcionesCambioDeUbicacion
        '
        Me.MeOpcionesCambioDeUbicacion.Name = "MeOpcionesCambioDeUbicacion"
        Me.MeOpcionesCambioDeUbicacion.Size = New System.Drawing.Size(516, 22)
        Me.MeOpcionesCambioDeUbicacion.Text = "Cambio de ubicación de mercancia de TIENDA -> Devolución"
        '
        'MeBarra
        '
        Me.MeBarra.Name = "MeBarra"
        Me.MeBarra.Size = New System.Drawing.Size(513, 6)
        '
        'ComprobarDCMenu
        '
        Me.ComprobarDCMenu.Name = "ComprobarDCMenu"
        Me.ComprobarDCMenu.Size = New System.Drawing.Size(516, 22)
        Me.ComprobarDCMenu.Text = "Comprobación de dígitos de control"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(513, 6)
        '
        'MeConfigEan
        '
        Me.MeConfigEan.Name = "MeConfigEan"
        Me.MeConfigEan.Size = New System.Drawing.Size(516, 22)
        Me.MeConfigEan.Text = "Configuración de códigos EAN"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(513, 6)
        '
        'AlbaranesDeCompraToolStripMenuItem
        '
        Me.AlbaranesDeCompraToolStripMenuItem.Name = "AlbaranesDeCompraToolStripMenuItem"
        Me.AlbaranesDeCompraToolStripMenuItem.Size = New System.Drawing.Size(516, 22)
        Me.AlbaranesDeCompraToolStripMenuItem.Text = "Albaranes de compra"
        '
        'FTpv
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1090, 824)
        Me.Controls.Add(Me.PicTop)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.FrResumen)
        Me.Controls.Add(Me.FrCliente)
        Me.Controls.Add(Me.FrCodigos)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FTpv"
        Me.Text = "TPV"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PicTop.ResumeLayout(False)
        CType(Me.ImF_11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImF_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrCliente.ResumeLayout(False)
        Me.FrCliente.PerformLayout()
        CType(Me.ImF_3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrCodigos.ResumeLayout(False)
        Me.FrCodigos.PerformLayout()
        Me.FrUltimaLinea.ResumeLayout(False)
        CType(Me.ImF_5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrResumen.ResumeLayout(False)
        Me.FrResumen.PerformLayout()
        CType(Me.GrLineas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.ChAlbaran.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrContado.ResumeLayout(False)
        Me.FrContado.PerformLayout()
        CType(Me.ImF_9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrTarjeta.ResumeLayout(False)
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
