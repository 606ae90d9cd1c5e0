Namespace StrTrazabilidad
Partial Class FElemento
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FElemento))
        Me.LId = New System.Windows.Forms.Label()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BId = New System.Windows.Forms.Button()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.LFamilia = New System.Windows.Forms.Label()
        Me.TCodArticulo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LFamiliaL = New System.Windows.Forms.Label()
        Me.TFamilia = New System.Windows.Forms.TextBox()
        Me.LArticulo = New System.Windows.Forms.Label()
        Me.BCodArticulo = New System.Windows.Forms.Button()
        Me.TCantidadDestino = New System.Windows.Forms.TextBox()
        Me.LTipoPrecio = New System.Windows.Forms.Label()
        Me.CoTipoPrecio = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TUds = New System.Windows.Forms.TextBox()
        Me.TTara = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TCantidadOrigen = New System.Windows.Forms.TextBox()
        Me.CoUd = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TPesoBruto = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TIdCorto = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabOrigen = New System.Windows.Forms.TabPage()
        Me.CoDestino = New System.Windows.Forms.ComboBox()
        Me.TOrigen = New System.Windows.Forms.TextBox()
        Me.CoOrigen = New System.Windows.Forms.ComboBox()
        Me.BVerDestino = New System.Windows.Forms.Button()
        Me.BVerOrigen = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TDestino = New System.Windows.Forms.TextBox()
        Me.TabCompra = New System.Windows.Forms.TabPage()
        Me.TLinPedidoCompra = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TFechaRecepcion = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TCodPedidoCompra = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TPrecioCompra = New System.Windows.Forms.TextBox()
        Me.TProveedor = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabAlmacen = New System.Windows.Forms.TabPage()
        Me.GridMovimientos = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.TFechaUbicacion = New System.Windows.Forms.TextBox()
        Me.TMarca = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LUbicacion = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TCodUbicacion = New System.Windows.Forms.TextBox()
        Me.TabProduccion = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.TFechaProduccion = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TPartidaT = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TLote2 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TSeriePr = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TFechaEntrada = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TabVenta = New System.Windows.Forms.TabPage()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TPrecioVenta = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.LClienteNombre = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabTrazabilidad = New System.Windows.Forms.TabPage()
        Me.BIdOrigen = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.BRomaneo = New System.Windows.Forms.Button()
        Me.BIdPartida = New System.Windows.Forms.Button()
        Me.TRomaneo = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.TIdPartida = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.TIdOrigen = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TabVarios = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TFechaCad = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TFechaPref = New System.Windows.Forms.TextBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BCambios = New System.Windows.Forms.Button()
        Me.BFamilia = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.LEstado = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LBloqueado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LTabla = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BDatosProcesados = New System.Windows.Forms.Button()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.TFechaCrea = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TUsuarioCrea = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TabC.SuspendLayout()
        Me.TabOrigen.SuspendLayout()
        Me.TabCompra.SuspendLayout()
        Me.TabAlmacen.SuspendLayout()
        CType(Me.GridMovimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProduccion.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabVenta.SuspendLayout()
        Me.TabTrazabilidad.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabVarios.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        'LId
        Me.LId.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LId.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LId.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LId.Location = New System.Drawing.Point(27, 16)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(124, 20)
        Me.LId.TabIndex = 2
        Me.LId.Tag = "Id"
        'BCopiar
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.BCopiar.Location = New System.Drawing.Point(155, 16)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(28, 21)
        Me.BCopiar.TabIndex = 40
        Me.BCopiar.UseVisualStyleBackColor = False
        'BId
        Me.BId.BackColor = System.Drawing.SystemColors.Control
        Me.BId.Cursor = System.Windows.Forms.Cursors.Default
        Me.BId.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BId.ForeColor = System.Drawing.SystemColors.Control
        Me.BId.Image = My.Resources.Imagenes.openHS
        Me.BId.Location = New System.Drawing.Point(179, 16)
        Me.BId.Name = "BId"
        Me.BId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BId.Size = New System.Drawing.Size(28, 21)
        Me.BId.TabIndex = 18
        Me.BId.UseVisualStyleBackColor = False
        'CoEstado
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEstado.Location = New System.Drawing.Point(321, 16)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.Size = New System.Drawing.Size(110, 21)
        Me.CoEstado.TabIndex = 38
        Me.CoEstado.Tag = ""
        'LFamilia
        Me.LFamilia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFamilia.Location = New System.Drawing.Point(175, 37)
        Me.LFamilia.Name = "LFamilia"
        Me.LFamilia.Size = New System.Drawing.Size(260, 20)
        Me.LFamilia.TabIndex = 27
        Me.LFamilia.Tag = ""
        'TCodArticulo
        Me.TCodArticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCodArticulo.Location = New System.Drawing.Point(61, 16)
        Me.TCodArticulo.Name = "TCodArticulo"
        Me.TCodArticulo.Size = New System.Drawing.Size(80, 20)
        Me.TCodArticulo.TabIndex = 22
        Me.TCodArticulo.Tag = "COD_ARTICULO"
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Artículo"
        'LFamiliaL
        Me.LFamiliaL.AutoSize = True
        Me.LFamiliaL.BackColor = System.Drawing.SystemColors.Control
        Me.LFamiliaL.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFamiliaL.Location = New System.Drawing.Point(6, 39)
        Me.LFamiliaL.Name = "LFamiliaL"
        Me.LFamiliaL.Size = New System.Drawing.Size(39, 13)
        Me.LFamiliaL.TabIndex = 25
        Me.LFamiliaL.Text = "Familia"
        'TFamilia
        Me.TFamilia.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFamilia.Location = New System.Drawing.Point(61, 37)
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.Size = New System.Drawing.Size(80, 20)
        Me.TFamilia.TabIndex = 26
        Me.TFamilia.Tag = "FAMILIA"
        'LArticulo
        Me.LArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArticulo.Location = New System.Drawing.Point(175, 16)
        Me.LArticulo.Name = "LArticulo"
        Me.LArticulo.Size = New System.Drawing.Size(260, 20)
        Me.LArticulo.TabIndex = 24
        Me.LArticulo.Tag = ""
        'BCodArticulo
        Me.BCodArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BCodArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodArticulo.Location = New System.Drawing.Point(141, 16)
        Me.BCodArticulo.Name = "BCodArticulo"
        Me.BCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BCodArticulo.TabIndex = 23
        Me.BCodArticulo.Text = "..."
        Me.BCodArticulo.UseVisualStyleBackColor = False
        'TCantidadDestino
        Me.TCantidadDestino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCantidadDestino.Enabled = False
        Me.TCantidadDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCantidadDestino.Location = New System.Drawing.Point(85, 36)
        Me.TCantidadDestino.Name = "TCantidadDestino"
        Me.TCantidadDestino.Size = New System.Drawing.Size(112, 26)
        Me.TCantidadDestino.TabIndex = 39
        Me.TCantidadDestino.Tag = "CantidadDestino"
        'LTipoPrecio
        Me.LTipoPrecio.BackColor = System.Drawing.SystemColors.Control
        Me.LTipoPrecio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipoPrecio.Location = New System.Drawing.Point(145, 65)
        Me.LTipoPrecio.Name = "LTipoPrecio"
        Me.LTipoPrecio.Size = New System.Drawing.Size(20, 18)
        Me.LTipoPrecio.TabIndex = 38
        Me.LTipoPrecio.Tag = "TIPO_PR"
        Me.LTipoPrecio.Text = "0"
        Me.LTipoPrecio.Visible = False
        'CoTipoPrecio
        Me.CoTipoPrecio.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoPrecio.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoPrecio.Location = New System.Drawing.Point(85, 63)
        Me.CoTipoPrecio.Name = "CoTipoPrecio"
        Me.CoTipoPrecio.Size = New System.Drawing.Size(56, 21)
        Me.CoTipoPrecio.TabIndex = 37
        Me.CoTipoPrecio.Tag = ""
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(21, 66)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Tipo precio"
        'TUds
        Me.TUds.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TUds.Location = New System.Drawing.Point(361, 55)
        Me.TUds.Name = "TUds"
        Me.TUds.Size = New System.Drawing.Size(72, 20)
        Me.TUds.TabIndex = 35
        Me.TUds.Tag = "NUM_BULTOS"
        'TTara
        Me.TTara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTara.Location = New System.Drawing.Point(361, 34)
        Me.TTara.Name = "TTara"
        Me.TTara.Size = New System.Drawing.Size(72, 20)
        Me.TTara.TabIndex = 33
        Me.TTara.Tag = "TARA"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(297, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(26, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Uds"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(25, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Cantidad"
        'TCantidadOrigen
        Me.TCantidadOrigen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCantidadOrigen.Enabled = False
        Me.TCantidadOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCantidadOrigen.Location = New System.Drawing.Point(85, 9)
        Me.TCantidadOrigen.Name = "TCantidadOrigen"
        Me.TCantidadOrigen.Size = New System.Drawing.Size(112, 26)
        Me.TCantidadOrigen.TabIndex = 28
        Me.TCantidadOrigen.Tag = "CantidadOrigen"
        'CoUd
        Me.CoUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoUd.Location = New System.Drawing.Point(201, 21)
        Me.CoUd.Name = "CoUd"
        Me.CoUd.Size = New System.Drawing.Size(80, 28)
        Me.CoUd.TabIndex = 29
        Me.CoUd.Tag = "Ud"
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(297, 38)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Tara"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        'TPesoBruto
        Me.TPesoBruto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPesoBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPesoBruto.Location = New System.Drawing.Point(361, 13)
        Me.TPesoBruto.Name = "TPesoBruto"
        Me.TPesoBruto.Size = New System.Drawing.Size(72, 20)
        Me.TPesoBruto.TabIndex = 31
        Me.TPesoBruto.Tag = "PESO_BRUTO"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(297, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(58, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Peso bruto"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        'TIdCorto
        Me.TIdCorto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TIdCorto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIdCorto.Location = New System.Drawing.Point(259, 16)
        Me.TIdCorto.Name = "TIdCorto"
        Me.TIdCorto.Size = New System.Drawing.Size(56, 20)
        Me.TIdCorto.TabIndex = 20
        Me.TIdCorto.Tag = "COD_CORTO"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(213, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Id corto"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(7, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(16, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Id"
        'TabC
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabOrigen)
        Me.TabC.Controls.Add(Me.TabCompra)
        Me.TabC.Controls.Add(Me.TabAlmacen)
        Me.TabC.Controls.Add(Me.TabProduccion)
        Me.TabC.Controls.Add(Me.TabVenta)
        Me.TabC.Controls.Add(Me.TabTrazabilidad)
        Me.TabC.Controls.Add(Me.TabVarios)
        Me.TabC.Location = New System.Drawing.Point(4, 211)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(586, 254)
        Me.TabC.TabIndex = 1
        'TabOrigen
        Me.TabOrigen.Controls.Add(Me.CoDestino)
        Me.TabOrigen.Controls.Add(Me.TOrigen)
        Me.TabOrigen.Controls.Add(Me.CoOrigen)
        Me.TabOrigen.Controls.Add(Me.BVerDestino)
        Me.TabOrigen.Controls.Add(Me.BVerOrigen)
        Me.TabOrigen.Controls.Add(Me.TextBox1)
        Me.TabOrigen.Controls.Add(Me.TextBox2)
        Me.TabOrigen.Controls.Add(Me.Label9)
        Me.TabOrigen.Controls.Add(Me.Label10)
        Me.TabOrigen.Controls.Add(Me.TDestino)
        Me.TabOrigen.Location = New System.Drawing.Point(4, 22)
        Me.TabOrigen.Name = "TabOrigen"
        Me.TabOrigen.Size = New System.Drawing.Size(578, 228)
        Me.TabOrigen.TabIndex = 5
        Me.TabOrigen.Text = "Origen/Destino"
        'CoDestino
        Me.CoDestino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDestino.Location = New System.Drawing.Point(56, 33)
        Me.CoDestino.Name = "CoDestino"
        Me.CoDestino.Size = New System.Drawing.Size(128, 21)
        Me.CoDestino.TabIndex = 42
        Me.CoDestino.Tag = ""
        'TOrigen
        Me.TOrigen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOrigen.Location = New System.Drawing.Point(56, 89)
        Me.TOrigen.Name = "TOrigen"
        Me.TOrigen.Size = New System.Drawing.Size(128, 20)
        Me.TOrigen.TabIndex = 41
        Me.TOrigen.Tag = "Origen"
        Me.TOrigen.Visible = False
        'CoOrigen
        Me.CoOrigen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoOrigen.Location = New System.Drawing.Point(56, 9)
        Me.CoOrigen.Name = "CoOrigen"
        Me.CoOrigen.Size = New System.Drawing.Size(128, 21)
        Me.CoOrigen.TabIndex = 40
        Me.CoOrigen.Tag = ""
        'BVerDestino
        Me.BVerDestino.BackColor = System.Drawing.SystemColors.Control
        Me.BVerDestino.Cursor = System.Windows.Forms.Cursors.Default
        Me.BVerDestino.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BVerDestino.Location = New System.Drawing.Point(503, 32)
        Me.BVerDestino.Name = "BVerDestino"
        Me.BVerDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BVerDestino.Size = New System.Drawing.Size(33, 21)
        Me.BVerDestino.TabIndex = 39
        Me.BVerDestino.TabStop = False
        Me.BVerDestino.Text = "..."
        Me.BVerDestino.UseVisualStyleBackColor = False
        'BVerOrigen
        Me.BVerOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.BVerOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BVerOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BVerOrigen.Location = New System.Drawing.Point(503, 8)
        Me.BVerOrigen.Name = "BVerOrigen"
        Me.BVerOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BVerOrigen.Size = New System.Drawing.Size(33, 21)
        Me.BVerOrigen.TabIndex = 38
        Me.BVerOrigen.TabStop = False
        Me.BVerOrigen.Text = "..."
        Me.BVerOrigen.UseVisualStyleBackColor = False
        'TextBox1
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(190, 33)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(307, 20)
        Me.TextBox1.TabIndex = 37
        Me.TextBox1.Tag = "DestinoDetalle"
        'TextBox2
        Me.TextBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(190, 9)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(307, 20)
        Me.TextBox2.TabIndex = 36
        Me.TextBox2.Tag = "OrigenDetalle"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 11)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Origen"
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(8, 35)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(43, 13)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Destino"
        'TDestino
        Me.TDestino.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDestino.Location = New System.Drawing.Point(56, 115)
        Me.TDestino.Name = "TDestino"
        Me.TDestino.Size = New System.Drawing.Size(128, 20)
        Me.TDestino.TabIndex = 35
        Me.TDestino.Tag = "Destino"
        Me.TDestino.Visible = False
        'TabCompra
        Me.TabCompra.Controls.Add(Me.TLinPedidoCompra)
        Me.TabCompra.Controls.Add(Me.Label14)
        Me.TabCompra.Controls.Add(Me.TFechaRecepcion)
        Me.TabCompra.Controls.Add(Me.Label15)
        Me.TabCompra.Controls.Add(Me.Label11)
        Me.TabCompra.Controls.Add(Me.TCodPedidoCompra)
        Me.TabCompra.Controls.Add(Me.Label12)
        Me.TabCompra.Controls.Add(Me.TPrecioCompra)
        Me.TabCompra.Controls.Add(Me.TProveedor)
        Me.TabCompra.Controls.Add(Me.Label13)
        Me.TabCompra.Location = New System.Drawing.Point(4, 22)
        Me.TabCompra.Name = "TabCompra"
        Me.TabCompra.Size = New System.Drawing.Size(578, 228)
        Me.TabCompra.TabIndex = 0
        Me.TabCompra.Text = "Compra"
        'TLinPedidoCompra
        Me.TLinPedidoCompra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLinPedidoCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLinPedidoCompra.Location = New System.Drawing.Point(417, 33)
        Me.TLinPedidoCompra.Name = "TLinPedidoCompra"
        Me.TLinPedidoCompra.Size = New System.Drawing.Size(40, 20)
        Me.TLinPedidoCompra.TabIndex = 41
        Me.TLinPedidoCompra.Tag = "LinPedidoCompra"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(383, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 40
        Me.Label14.Text = "Línea"
        'TFechaRecepcion
        Me.TFechaRecepcion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaRecepcion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaRecepcion.Location = New System.Drawing.Point(145, 9)
        Me.TFechaRecepcion.Name = "TFechaRecepcion"
        Me.TFechaRecepcion.Size = New System.Drawing.Size(120, 20)
        Me.TFechaRecepcion.TabIndex = 43
        Me.TFechaRecepcion.Tag = "FechaRec"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(9, 13)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.TabIndex = 42
        Me.Label15.Text = "Fecha de recepción"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(9, 37)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(119, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Pedido/Albarán compra"
        'TCodPedidoCompra
        Me.TCodPedidoCompra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCodPedidoCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCodPedidoCompra.Location = New System.Drawing.Point(145, 33)
        Me.TCodPedidoCompra.Name = "TCodPedidoCompra"
        Me.TCodPedidoCompra.Size = New System.Drawing.Size(232, 20)
        Me.TCodPedidoCompra.TabIndex = 35
        Me.TCodPedidoCompra.Tag = "CodPedidoCompra"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(9, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "Proveedor"
        'TPrecioCompra
        Me.TPrecioCompra.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPrecioCompra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPrecioCompra.Location = New System.Drawing.Point(145, 81)
        Me.TPrecioCompra.Name = "TPrecioCompra"
        Me.TPrecioCompra.Size = New System.Drawing.Size(84, 20)
        Me.TPrecioCompra.TabIndex = 39
        Me.TPrecioCompra.Tag = "PRECIO_COMPRA"
        'TProveedor
        Me.TProveedor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TProveedor.Location = New System.Drawing.Point(145, 57)
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.Size = New System.Drawing.Size(232, 20)
        Me.TProveedor.TabIndex = 37
        Me.TProveedor.Tag = "PROVEEDOR"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(9, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 13)
        Me.Label13.TabIndex = 38
        Me.Label13.Text = "Precio compra"
        'TabAlmacen
        Me.TabAlmacen.Controls.Add(Me.GridMovimientos)
        Me.TabAlmacen.Controls.Add(Me.Label50)
        Me.TabAlmacen.Controls.Add(Me.TFechaUbicacion)
        Me.TabAlmacen.Controls.Add(Me.TMarca)
        Me.TabAlmacen.Controls.Add(Me.Label16)
        Me.TabAlmacen.Controls.Add(Me.LUbicacion)
        Me.TabAlmacen.Controls.Add(Me.Label17)
        Me.TabAlmacen.Controls.Add(Me.TCodUbicacion)
        Me.TabAlmacen.Location = New System.Drawing.Point(4, 22)
        Me.TabAlmacen.Name = "TabAlmacen"
        Me.TabAlmacen.Size = New System.Drawing.Size(578, 228)
        Me.TabAlmacen.TabIndex = 1
        Me.TabAlmacen.Text = "Almacén"
        'GridMovimientos
        Me.GridMovimientos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridMovimientos.Location = New System.Drawing.Point(3, 36)
        Me.GridMovimientos.MainView = Me.GridView1
        Me.GridMovimientos.Name = "GridMovimientos"
        Me.GridMovimientos.Size = New System.Drawing.Size(572, 189)
        Me.GridMovimientos.TabIndex = 41
        Me.GridMovimientos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        'GridView1
        Me.GridView1.GridControl = Me.GridMovimientos
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        'Label50
        Me.Label50.AutoSize = True
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(10, 68)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(69, 13)
        Me.Label50.TabIndex = 40
        Me.Label50.Text = "Movimientos:"
        'TFechaUbicacion
        Me.TFechaUbicacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaUbicacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaUbicacion.Location = New System.Drawing.Point(240, 11)
        Me.TFechaUbicacion.Name = "TFechaUbicacion"
        Me.TFechaUbicacion.Size = New System.Drawing.Size(112, 20)
        Me.TFechaUbicacion.TabIndex = 37
        Me.TFechaUbicacion.Tag = "FECHA_UBICA"
        'TMarca
        Me.TMarca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMarca.Location = New System.Drawing.Point(401, 11)
        Me.TMarca.Name = "TMarca"
        Me.TMarca.Size = New System.Drawing.Size(112, 20)
        Me.TMarca.TabIndex = 39
        Me.TMarca.Tag = "MARCA"
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(197, 13)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(37, 13)
        Me.Label16.TabIndex = 36
        Me.Label16.Text = "Fecha"
        'LUbicacion
        Me.LUbicacion.AutoSize = True
        Me.LUbicacion.BackColor = System.Drawing.SystemColors.Control
        Me.LUbicacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUbicacion.Location = New System.Drawing.Point(9, 13)
        Me.LUbicacion.Name = "LUbicacion"
        Me.LUbicacion.Size = New System.Drawing.Size(55, 13)
        Me.LUbicacion.TabIndex = 34
        Me.LUbicacion.Text = "Ubicación"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(358, 13)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Marca"
        'TCodUbicacion
        Me.TCodUbicacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCodUbicacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCodUbicacion.Location = New System.Drawing.Point(70, 11)
        Me.TCodUbicacion.Name = "TCodUbicacion"
        Me.TCodUbicacion.Size = New System.Drawing.Size(112, 20)
        Me.TCodUbicacion.TabIndex = 35
        Me.TCodUbicacion.Tag = "COD_UBICACION"
        'TabProduccion
        Me.TabProduccion.Controls.Add(Me.GroupBox7)
        Me.TabProduccion.Controls.Add(Me.GroupBox6)
        Me.TabProduccion.Controls.Add(Me.GroupBox5)
        Me.TabProduccion.Location = New System.Drawing.Point(4, 22)
        Me.TabProduccion.Name = "TabProduccion"
        Me.TabProduccion.Size = New System.Drawing.Size(578, 228)
        Me.TabProduccion.TabIndex = 2
        Me.TabProduccion.Text = "Producción"
        'GroupBox7
        Me.GroupBox7.Controls.Add(Me.TextBox18)
        Me.GroupBox7.Controls.Add(Me.Label46)
        Me.GroupBox7.Controls.Add(Me.Label47)
        Me.GroupBox7.Controls.Add(Me.TextBox19)
        Me.GroupBox7.Controls.Add(Me.Label48)
        Me.GroupBox7.Controls.Add(Me.TextBox20)
        Me.GroupBox7.Controls.Add(Me.TFechaProduccion)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Location = New System.Drawing.Point(272, 5)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(263, 109)
        Me.GroupBox7.TabIndex = 54
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Origen transformación"
        'TextBox18
        Me.TextBox18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox18.Location = New System.Drawing.Point(140, 81)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(112, 20)
        Me.TextBox18.TabIndex = 53
        Me.TextBox18.Tag = "SeriePrOrigen"
        'Label46
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(5, 84)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(119, 13)
        Me.Label46.TabIndex = 52
        Me.Label46.Text = "Serie producción origen"
        'Label47
        Me.Label47.AutoSize = True
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(5, 63)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(123, 13)
        Me.Label47.TabIndex = 50
        Me.Label47.Text = "Lote alfanumérico origen"
        'TextBox19
        Me.TextBox19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox19.Location = New System.Drawing.Point(140, 60)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(112, 20)
        Me.TextBox19.TabIndex = 51
        Me.TextBox19.Tag = "LOTE2Origen"
        'Label48
        Me.Label48.AutoSize = True
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(5, 42)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(126, 13)
        Me.Label48.TabIndex = 48
        Me.Label48.Text = "Lote trasformación origen"
        'TextBox20
        Me.TextBox20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox20.Location = New System.Drawing.Point(140, 39)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(112, 20)
        Me.TextBox20.TabIndex = 49
        Me.TextBox20.Tag = "LoteOrigen"
        'TFechaProduccion
        Me.TFechaProduccion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaProduccion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaProduccion.Location = New System.Drawing.Point(140, 18)
        Me.TFechaProduccion.Name = "TFechaProduccion"
        Me.TFechaProduccion.Size = New System.Drawing.Size(112, 20)
        Me.TFechaProduccion.TabIndex = 47
        Me.TFechaProduccion.Tag = "FECHA_PROD"
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 21)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(93, 13)
        Me.Label23.TabIndex = 46
        Me.Label23.Text = "Fecha producción"
        'GroupBox6
        Me.GroupBox6.Controls.Add(Me.TLote)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.TPartidaT)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.TLote2)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.TSeriePr)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 143)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(532, 65)
        Me.GroupBox6.TabIndex = 53
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Versiones anteriores"
        'TLote
        Me.TLote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote.Location = New System.Drawing.Point(132, 18)
        Me.TLote.Name = "TLote"
        Me.TLote.Size = New System.Drawing.Size(112, 20)
        Me.TLote.TabIndex = 39
        Me.TLote.Tag = "LOTE"
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(10, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(94, 13)
        Me.Label19.TabIndex = 38
        Me.Label19.Text = "Lote trasformación"
        'TPartidaT
        Me.TPartidaT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPartidaT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPartidaT.Location = New System.Drawing.Point(378, 40)
        Me.TPartidaT.Name = "TPartidaT"
        Me.TPartidaT.Size = New System.Drawing.Size(112, 20)
        Me.TPartidaT.TabIndex = 41
        Me.TPartidaT.Tag = "PartidaT"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(260, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 13)
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Partida transformación"
        'TLote2
        Me.TLote2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote2.Location = New System.Drawing.Point(132, 39)
        Me.TLote2.Name = "TLote2"
        Me.TLote2.Size = New System.Drawing.Size(112, 20)
        Me.TLote2.TabIndex = 43
        Me.TLote2.Tag = "LOTE2"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(10, 44)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(91, 13)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "Lote alfanumérico"
        'TSeriePr
        Me.TSeriePr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSeriePr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSeriePr.Location = New System.Drawing.Point(378, 19)
        Me.TSeriePr.Name = "TSeriePr"
        Me.TSeriePr.Size = New System.Drawing.Size(112, 20)
        Me.TSeriePr.TabIndex = 45
        Me.TSeriePr.Tag = "SERIE_PR"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(276, 21)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(87, 13)
        Me.Label22.TabIndex = 44
        Me.Label22.Text = "Serie producción"
        'GroupBox5
        Me.GroupBox5.Controls.Add(Me.TextBox16)
        Me.GroupBox5.Controls.Add(Me.Label44)
        Me.GroupBox5.Controls.Add(Me.Label43)
        Me.GroupBox5.Controls.Add(Me.TextBox15)
        Me.GroupBox5.Controls.Add(Me.Label42)
        Me.GroupBox5.Controls.Add(Me.TextBox14)
        Me.GroupBox5.Controls.Add(Me.TFechaEntrada)
        Me.GroupBox5.Controls.Add(Me.Label18)
        Me.GroupBox5.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(263, 109)
        Me.GroupBox5.TabIndex = 52
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Destino transformación"
        'TextBox16
        Me.TextBox16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox16.Location = New System.Drawing.Point(145, 82)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(112, 20)
        Me.TextBox16.TabIndex = 47
        Me.TextBox16.Tag = "SeriePrDestino"
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(5, 86)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(124, 13)
        Me.Label44.TabIndex = 46
        Me.Label44.Text = "Serie producción destino"
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(5, 65)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(128, 13)
        Me.Label43.TabIndex = 44
        Me.Label43.Text = "Lote alfanumérico destino"
        'TextBox15
        Me.TextBox15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox15.Location = New System.Drawing.Point(145, 61)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(112, 20)
        Me.TextBox15.TabIndex = 45
        Me.TextBox15.Tag = "LOTE2Destino"
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(5, 44)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(131, 13)
        Me.Label42.TabIndex = 40
        Me.Label42.Text = "Lote trasformación destino"
        'TextBox14
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(145, 40)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(112, 20)
        Me.TextBox14.TabIndex = 41
        Me.TextBox14.Tag = "LoteDestino"
        'TFechaEntrada
        Me.TFechaEntrada.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaEntrada.Location = New System.Drawing.Point(145, 19)
        Me.TFechaEntrada.Name = "TFechaEntrada"
        Me.TFechaEntrada.Size = New System.Drawing.Size(112, 20)
        Me.TFechaEntrada.TabIndex = 37
        Me.TFechaEntrada.Tag = "FECHA_ENTRADA"
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(5, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(132, 13)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "Fecha entrada producción"
        'TabVenta
        Me.TabVenta.Controls.Add(Me.TextBox11)
        Me.TabVenta.Controls.Add(Me.Label36)
        Me.TabVenta.Controls.Add(Me.Label35)
        Me.TabVenta.Controls.Add(Me.TextBox10)
        Me.TabVenta.Controls.Add(Me.TPrecioVenta)
        Me.TabVenta.Controls.Add(Me.Label34)
        Me.TabVenta.Controls.Add(Me.TextBox3)
        Me.TabVenta.Controls.Add(Me.Label26)
        Me.TabVenta.Controls.Add(Me.TCliente)
        Me.TabVenta.Controls.Add(Me.BCliente)
        Me.TabVenta.Controls.Add(Me.LClienteNombre)
        Me.TabVenta.Controls.Add(Me.Label27)
        Me.TabVenta.Location = New System.Drawing.Point(4, 22)
        Me.TabVenta.Name = "TabVenta"
        Me.TabVenta.Size = New System.Drawing.Size(578, 228)
        Me.TabVenta.TabIndex = 3
        Me.TabVenta.Text = "Venta"
        'TextBox11
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox11.Location = New System.Drawing.Point(143, 88)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(127, 20)
        Me.TextBox11.TabIndex = 36
        Me.TextBox11.Tag = "FECHAVENTA"
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(60, 95)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(82, 13)
        Me.Label36.TabIndex = 35
        Me.Label36.Text = "Fecha de venta"
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(309, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(35, 13)
        Me.Label35.TabIndex = 34
        Me.Label35.Text = "Línea"
        'TextBox10
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox10.Location = New System.Drawing.Point(350, 16)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(54, 20)
        Me.TextBox10.TabIndex = 33
        Me.TextBox10.Tag = "LIN_PEDIDO"
        'TPrecioVenta
        Me.TPrecioVenta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPrecioVenta.Location = New System.Drawing.Point(143, 62)
        Me.TPrecioVenta.Name = "TPrecioVenta"
        Me.TPrecioVenta.Size = New System.Drawing.Size(127, 20)
        Me.TPrecioVenta.TabIndex = 32
        Me.TPrecioVenta.Tag = "PRECIOVENTA"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(70, 64)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(67, 13)
        Me.Label34.TabIndex = 31
        Me.Label34.Text = "Precio venta"
        'TextBox3
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox3.Location = New System.Drawing.Point(143, 18)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(160, 20)
        Me.TextBox3.TabIndex = 30
        Me.TextBox3.Tag = "COD_PEDIDO_VENTA"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(7, 20)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(130, 13)
        Me.Label26.TabIndex = 29
        Me.Label26.Text = "Código de pedido/albarán"
        'TCliente
        Me.TCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCliente.Location = New System.Drawing.Point(143, 40)
        Me.TCliente.Name = "TCliente"
        Me.TCliente.Size = New System.Drawing.Size(127, 20)
        Me.TCliente.TabIndex = 26
        Me.TCliente.Tag = "COD_CLIENTE"
        'BCliente
        Me.BCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(270, 39)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCliente.Size = New System.Drawing.Size(33, 21)
        Me.BCliente.TabIndex = 27
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = False
        'LClienteNombre
        Me.LClienteNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LClienteNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LClienteNombre.Location = New System.Drawing.Point(304, 39)
        Me.LClienteNombre.Name = "LClienteNombre"
        Me.LClienteNombre.Size = New System.Drawing.Size(241, 20)
        Me.LClienteNombre.TabIndex = 28
        Me.LClienteNombre.Tag = ""
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(98, 43)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(39, 13)
        Me.Label27.TabIndex = 25
        Me.Label27.Text = "Cliente"
        'TabTrazabilidad
        Me.TabTrazabilidad.Controls.Add(Me.BIdOrigen)
        Me.TabTrazabilidad.Controls.Add(Me.GroupBox4)
        Me.TabTrazabilidad.Controls.Add(Me.TIdOrigen)
        Me.TabTrazabilidad.Controls.Add(Me.Label39)
        Me.TabTrazabilidad.Controls.Add(Me.Label37)
        Me.TabTrazabilidad.Controls.Add(Me.TextBox12)
        Me.TabTrazabilidad.Controls.Add(Me.Label38)
        Me.TabTrazabilidad.Controls.Add(Me.TextBox13)
        Me.TabTrazabilidad.Controls.Add(Me.Label32)
        Me.TabTrazabilidad.Controls.Add(Me.TextBox8)
        Me.TabTrazabilidad.Controls.Add(Me.Label33)
        Me.TabTrazabilidad.Controls.Add(Me.TextBox9)
        Me.TabTrazabilidad.Controls.Add(Me.Label31)
        Me.TabTrazabilidad.Controls.Add(Me.TextBox7)
        Me.TabTrazabilidad.Controls.Add(Me.Label30)
        Me.TabTrazabilidad.Controls.Add(Me.TextBox6)
        Me.TabTrazabilidad.Controls.Add(Me.Label29)
        Me.TabTrazabilidad.Controls.Add(Me.TextBox5)
        Me.TabTrazabilidad.Controls.Add(Me.Label28)
        Me.TabTrazabilidad.Controls.Add(Me.TextBox4)
        Me.TabTrazabilidad.Location = New System.Drawing.Point(4, 22)
        Me.TabTrazabilidad.Name = "TabTrazabilidad"
        Me.TabTrazabilidad.Size = New System.Drawing.Size(578, 228)
        Me.TabTrazabilidad.TabIndex = 6
        Me.TabTrazabilidad.Text = "Trazabilidad"
        'BIdOrigen
        Me.BIdOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.BIdOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BIdOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BIdOrigen.Location = New System.Drawing.Point(217, 123)
        Me.BIdOrigen.Name = "BIdOrigen"
        Me.BIdOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BIdOrigen.Size = New System.Drawing.Size(33, 21)
        Me.BIdOrigen.TabIndex = 61
        Me.BIdOrigen.Text = ">"
        Me.BIdOrigen.UseVisualStyleBackColor = False
        'GroupBox4
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.BRomaneo)
        Me.GroupBox4.Controls.Add(Me.BIdPartida)
        Me.GroupBox4.Controls.Add(Me.TRomaneo)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.TIdPartida)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Location = New System.Drawing.Point(10, 153)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(524, 45)
        Me.GroupBox4.TabIndex = 58
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Matanza vacuno"
        'BRomaneo
        Me.BRomaneo.BackColor = System.Drawing.SystemColors.Control
        Me.BRomaneo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRomaneo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRomaneo.Location = New System.Drawing.Point(427, 19)
        Me.BRomaneo.Name = "BRomaneo"
        Me.BRomaneo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRomaneo.Size = New System.Drawing.Size(33, 21)
        Me.BRomaneo.TabIndex = 61
        Me.BRomaneo.Text = ">"
        Me.BRomaneo.UseVisualStyleBackColor = False
        'BIdPartida
        Me.BIdPartida.BackColor = System.Drawing.SystemColors.Control
        Me.BIdPartida.Cursor = System.Windows.Forms.Cursors.Default
        Me.BIdPartida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BIdPartida.Location = New System.Drawing.Point(207, 19)
        Me.BIdPartida.Name = "BIdPartida"
        Me.BIdPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BIdPartida.Size = New System.Drawing.Size(33, 21)
        Me.BIdPartida.TabIndex = 60
        Me.BIdPartida.Text = ">"
        Me.BIdPartida.UseVisualStyleBackColor = False
        'TRomaneo
        Me.TRomaneo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TRomaneo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TRomaneo.Location = New System.Drawing.Point(313, 19)
        Me.TRomaneo.Name = "TRomaneo"
        Me.TRomaneo.Size = New System.Drawing.Size(112, 20)
        Me.TRomaneo.TabIndex = 59
        Me.TRomaneo.Tag = "MATVLinea"
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(272, 21)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(35, 13)
        Me.Label41.TabIndex = 58
        Me.Label41.Text = "Línea"
        'TIdPartida
        Me.TIdPartida.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TIdPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIdPartida.Location = New System.Drawing.Point(93, 19)
        Me.TIdPartida.Name = "TIdPartida"
        Me.TIdPartida.Size = New System.Drawing.Size(112, 20)
        Me.TIdPartida.TabIndex = 57
        Me.TIdPartida.Tag = "MATVID"
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(13, 21)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(51, 13)
        Me.Label40.TabIndex = 56
        Me.Label40.Text = "Id partida"
        'TIdOrigen
        Me.TIdOrigen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TIdOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIdOrigen.Location = New System.Drawing.Point(103, 124)
        Me.TIdOrigen.Name = "TIdOrigen"
        Me.TIdOrigen.Size = New System.Drawing.Size(112, 20)
        Me.TIdOrigen.TabIndex = 55
        Me.TIdOrigen.Tag = "ID_INICIAL"
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(8, 126)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(48, 13)
        Me.Label39.TabIndex = 54
        Me.Label39.Text = "Id origen"
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(228, 100)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(62, 13)
        Me.Label37.TabIndex = 52
        Me.Label37.Text = "Nº matanza"
        'TextBox12
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(323, 98)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(112, 20)
        Me.TextBox12.TabIndex = 53
        Me.TextBox12.Tag = "ORDEN"
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(8, 100)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(81, 13)
        Me.Label38.TabIndex = 50
        Me.Label38.Text = "Fecha sacrificio"
        'TextBox13
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(103, 98)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(112, 20)
        Me.TextBox13.TabIndex = 51
        Me.TextBox13.Tag = "FECHA_MATANZA"
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(228, 74)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(76, 13)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = "NRS despiece"
        'TextBox8
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(323, 72)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(112, 20)
        Me.TextBox8.TabIndex = 49
        Me.TextBox8.Tag = "NRS_DESPIECE"
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(228, 48)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(74, 13)
        Me.Label33.TabIndex = 46
        Me.Label33.Text = "NRS sacrificio"
        'TextBox9
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(323, 46)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(112, 20)
        Me.TextBox9.TabIndex = 47
        Me.TextBox9.Tag = "NRS_MATADERO"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(8, 74)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(73, 13)
        Me.Label31.TabIndex = 44
        Me.Label31.Text = "Pais despiece"
        'TextBox7
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(103, 72)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(112, 20)
        Me.TextBox7.TabIndex = 45
        Me.TextBox7.Tag = "PAIS_DESPIECE"
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(8, 48)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(71, 13)
        Me.Label30.TabIndex = 42
        Me.Label30.Text = "Pais sacrificio"
        'TextBox6
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(103, 46)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(112, 20)
        Me.TextBox6.TabIndex = 43
        Me.TextBox6.Tag = "PAIS_SACRIFICIO"
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(228, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(64, 13)
        Me.Label29.TabIndex = 40
        Me.Label29.Text = "Pais crianza"
        'TextBox5
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(323, 20)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(112, 20)
        Me.TextBox5.TabIndex = 41
        Me.TextBox5.Tag = "PAIS_CRIANZA"
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(8, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(59, 13)
        Me.Label28.TabIndex = 38
        Me.Label28.Text = "Pais origen"
        'TextBox4
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(103, 20)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(112, 20)
        Me.TextBox4.TabIndex = 39
        Me.TextBox4.Tag = "PAIS_ORIGEN"
        'TabVarios
        Me.TabVarios.Controls.Add(Me.GroupBox11)
        Me.TabVarios.Controls.Add(Me.GroupBox10)
        Me.TabVarios.Controls.Add(Me.GroupBox9)
        Me.TabVarios.Controls.Add(Me.GroupBox8)
        Me.TabVarios.Location = New System.Drawing.Point(4, 22)
        Me.TabVarios.Name = "TabVarios"
        Me.TabVarios.Size = New System.Drawing.Size(578, 228)
        Me.TabVarios.TabIndex = 4
        Me.TabVarios.Text = "Varios"
        'GroupBox9
        Me.GroupBox9.Controls.Add(Me.TextBox24)
        Me.GroupBox9.Controls.Add(Me.Label55)
        Me.GroupBox9.Controls.Add(Me.Label56)
        Me.GroupBox9.Controls.Add(Me.TextBox25)
        Me.GroupBox9.Controls.Add(Me.TextBox17)
        Me.GroupBox9.Controls.Add(Me.Label45)
        Me.GroupBox9.Controls.Add(Me.Label49)
        Me.GroupBox9.Controls.Add(Me.TextBox21)
        Me.GroupBox9.Location = New System.Drawing.Point(6, 78)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(508, 69)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Agrupación"
        'TextBox17
        Me.TextBox17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox17.Location = New System.Drawing.Point(57, 19)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(180, 20)
        Me.TextBox17.TabIndex = 49
        Me.TextBox17.Tag = "CodCaja"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(8, 23)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(28, 13)
        Me.Label45.TabIndex = 48
        Me.Label45.Text = "Caja"
        'Label49
        Me.Label49.AutoSize = True
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(8, 44)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(31, 13)
        Me.Label49.TabIndex = 50
        Me.Label49.Text = "Palet"
        'TextBox21
        Me.TextBox21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox21.Location = New System.Drawing.Point(57, 40)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(180, 20)
        Me.TextBox21.TabIndex = 51
        Me.TextBox21.Tag = "COD_PALET"
        'GroupBox8
        Me.GroupBox8.Controls.Add(Me.TFechaCad)
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.TFechaPref)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(246, 69)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Caducidades"
        'TFechaCad
        Me.TFechaCad.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaCad.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaCad.Location = New System.Drawing.Point(125, 19)
        Me.TFechaCad.Name = "TFechaCad"
        Me.TFechaCad.Size = New System.Drawing.Size(112, 20)
        Me.TFechaCad.TabIndex = 49
        Me.TFechaCad.Tag = "FECHA_CAD"
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(8, 23)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 13)
        Me.Label24.TabIndex = 48
        Me.Label24.Text = "Fecha caducidad"
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 44)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(102, 13)
        Me.Label25.TabIndex = 50
        Me.Label25.Text = "Consumo preferente"
        'TFechaPref
        Me.TFechaPref.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaPref.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaPref.Location = New System.Drawing.Point(125, 40)
        Me.TFechaPref.Name = "TFechaPref"
        Me.TFechaPref.Size = New System.Drawing.Size(112, 20)
        Me.TFechaPref.TabIndex = 51
        Me.TFechaPref.Tag = "FECHA_PREF"
        'BAceptar
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BAceptar.Location = New System.Drawing.Point(506, 12)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(88, 38)
        Me.BAceptar.TabIndex = 15
        Me.BAceptar.Text = "&Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAceptar.UseVisualStyleBackColor = False
        'BCancelar
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelar.Location = New System.Drawing.Point(506, 56)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(88, 38)
        Me.BCancelar.TabIndex = 14
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCancelar.UseVisualStyleBackColor = False
        'BCambios
        Me.BCambios.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCambios.BackColor = System.Drawing.SystemColors.Control
        Me.BCambios.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCambios.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCambios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCambios.Image = CType(resources.GetObject("BCambios.Image"), System.Drawing.Image)
        Me.BCambios.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCambios.Location = New System.Drawing.Point(506, 112)
        Me.BCambios.Name = "BCambios"
        Me.BCambios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCambios.Size = New System.Drawing.Size(88, 24)
        Me.BCambios.TabIndex = 16
        Me.BCambios.Text = "Cambios"
        Me.BCambios.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCambios.UseVisualStyleBackColor = False
        Me.BCambios.Visible = False
        'BFamilia
        Me.BFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.BFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFamilia.Location = New System.Drawing.Point(141, 37)
        Me.BFamilia.Name = "BFamilia"
        Me.BFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFamilia.Size = New System.Drawing.Size(33, 21)
        Me.BFamilia.TabIndex = 28
        Me.BFamilia.Text = "..."
        Me.BFamilia.UseVisualStyleBackColor = False
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.Label57)
        Me.GroupBox1.Controls.Add(Me.TCantidadOrigen)
        Me.GroupBox1.Controls.Add(Me.TCantidadDestino)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.LTipoPrecio)
        Me.GroupBox1.Controls.Add(Me.TPesoBruto)
        Me.GroupBox1.Controls.Add(Me.TUds)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TTara)
        Me.GroupBox1.Controls.Add(Me.CoUd)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.CoTipoPrecio)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 103)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(445, 87)
        Me.GroupBox1.TabIndex = 41
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "CANTIDAD"
        'GroupBox2
        Me.GroupBox2.Controls.Add(Me.BFamilia)
        Me.GroupBox2.Controls.Add(Me.TFamilia)
        Me.GroupBox2.Controls.Add(Me.TCodArticulo)
        Me.GroupBox2.Controls.Add(Me.BCodArticulo)
        Me.GroupBox2.Controls.Add(Me.LFamilia)
        Me.GroupBox2.Controls.Add(Me.LArticulo)
        Me.GroupBox2.Controls.Add(Me.LFamiliaL)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 39)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(445, 62)
        Me.GroupBox2.TabIndex = 38
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ARTICULO"
        'GroupBox3
        Me.GroupBox3.Controls.Add(Me.LEstado)
        Me.GroupBox3.Controls.Add(Me.LId)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.GroupBox2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.BCopiar)
        Me.GroupBox3.Controls.Add(Me.TIdCorto)
        Me.GroupBox3.Controls.Add(Me.CoEstado)
        Me.GroupBox3.Controls.Add(Me.BId)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(456, 202)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "PROPIEDADES PRINCIPALES"
        'LEstado
        Me.LEstado.AutoSize = True
        Me.LEstado.BackColor = System.Drawing.SystemColors.Control
        Me.LEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEstado.Location = New System.Drawing.Point(437, 20)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.Size = New System.Drawing.Size(16, 13)
        Me.LEstado.TabIndex = 42
        Me.LEstado.Tag = "ESTADO"
        Me.LEstado.Text = "..."
        Me.LEstado.Visible = False
        'StatusStrip1
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LBloqueado, Me.ToolStripStatusLabel1, Me.LTabla})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 465)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(598, 22)
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        'LBloqueado
        Me.LBloqueado.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LBloqueado.ForeColor = System.Drawing.Color.Red
        Me.LBloqueado.Name = "LBloqueado"
        Me.LBloqueado.Size = New System.Drawing.Size(90, 17)
        Me.LBloqueado.Text = "LBloqueado"
        'ToolStripStatusLabel1
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(94, 17)
        Me.ToolStripStatusLabel1.Text = "Origen de datos:"
        'LTabla
        Me.LTabla.Name = "LTabla"
        Me.LTabla.Size = New System.Drawing.Size(16, 17)
        Me.LTabla.Text = "..."
        'BDatosProcesados
        Me.BDatosProcesados.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BDatosProcesados.BackColor = System.Drawing.SystemColors.Control
        Me.BDatosProcesados.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDatosProcesados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BDatosProcesados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDatosProcesados.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BDatosProcesados.Location = New System.Drawing.Point(506, 167)
        Me.BDatosProcesados.Name = "BDatosProcesados"
        Me.BDatosProcesados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDatosProcesados.Size = New System.Drawing.Size(88, 38)
        Me.BDatosProcesados.TabIndex = 18
        Me.BDatosProcesados.Text = "Datos Procesados"
        Me.BDatosProcesados.UseVisualStyleBackColor = False
        'GroupBox10
        Me.GroupBox10.Controls.Add(Me.TFechaCrea)
        Me.GroupBox10.Controls.Add(Me.Label51)
        Me.GroupBox10.Controls.Add(Me.Label52)
        Me.GroupBox10.Controls.Add(Me.TUsuarioCrea)
        Me.GroupBox10.Location = New System.Drawing.Point(268, 3)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(246, 69)
        Me.GroupBox10.TabIndex = 2
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Log"
        'TFechaCrea
        Me.TFechaCrea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaCrea.Enabled = False
        Me.TFechaCrea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFechaCrea.Location = New System.Drawing.Point(125, 19)
        Me.TFechaCrea.Name = "TFechaCrea"
        Me.TFechaCrea.Size = New System.Drawing.Size(112, 20)
        Me.TFechaCrea.TabIndex = 49
        Me.TFechaCrea.Tag = "FECHACREA"
        'Label51
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(8, 23)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(81, 13)
        Me.Label51.TabIndex = 48
        Me.Label51.Text = "Fecha creación"
        'Label52
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label52.Location = New System.Drawing.Point(8, 44)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(87, 13)
        Me.Label52.TabIndex = 50
        Me.Label52.Text = "Usuario creación"
        'TUsuarioCrea
        Me.TUsuarioCrea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUsuarioCrea.Enabled = False
        Me.TUsuarioCrea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TUsuarioCrea.Location = New System.Drawing.Point(125, 40)
        Me.TUsuarioCrea.Name = "TUsuarioCrea"
        Me.TUsuarioCrea.Size = New System.Drawing.Size(112, 20)
        Me.TUsuarioCrea.TabIndex = 51
        Me.TUsuarioCrea.Tag = "USUCREA"
        'GroupBox11
        Me.GroupBox11.Controls.Add(Me.TextBox22)
        Me.GroupBox11.Controls.Add(Me.Label53)
        Me.GroupBox11.Controls.Add(Me.Label54)
        Me.GroupBox11.Controls.Add(Me.TextBox23)
        Me.GroupBox11.Location = New System.Drawing.Point(6, 153)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(246, 69)
        Me.GroupBox11.TabIndex = 3
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Bloqueo"
        'TextBox22
        Me.TextBox22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox22.Enabled = False
        Me.TextBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox22.Location = New System.Drawing.Point(125, 19)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(112, 20)
        Me.TextBox22.TabIndex = 49
        Me.TextBox22.Tag = "FECHABLOQUEO"
        'Label53
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(8, 23)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(78, 13)
        Me.Label53.TabIndex = 48
        Me.Label53.Text = "Fecha bloqueo"
        'Label54
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.SystemColors.Control
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(8, 44)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(84, 13)
        Me.Label54.TabIndex = 50
        Me.Label54.Text = "Usuario bloqueo"
        'TextBox23
        Me.TextBox23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox23.Enabled = False
        Me.TextBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox23.Location = New System.Drawing.Point(125, 40)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(112, 20)
        Me.TextBox23.TabIndex = 51
        Me.TextBox23.Tag = "USUBLOQUEO"
        'TextBox24
        Me.TextBox24.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox24.Enabled = False
        Me.TextBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox24.Location = New System.Drawing.Point(357, 19)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(121, 20)
        Me.TextBox24.TabIndex = 53
        Me.TextBox24.Tag = "CodArticuloCaja"
        'Label55
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(249, 23)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(82, 13)
        Me.Label55.TabIndex = 52
        Me.Label55.Text = "CodArticuloCaja"
        'Label56
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(249, 44)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(85, 13)
        Me.Label56.TabIndex = 54
        Me.Label56.Text = "CodArticuloPalet"
        'TextBox25
        Me.TextBox25.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox25.Enabled = False
        Me.TextBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox25.Location = New System.Drawing.Point(357, 40)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(121, 20)
        Me.TextBox25.TabIndex = 55
        Me.TextBox25.Tag = "CODARTICULOPALET"
        'Label57
        Me.Label57.BackColor = System.Drawing.SystemColors.Control
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(215, 56)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(58, 23)
        Me.Label57.TabIndex = 40
        Me.Label57.Tag = "TipoRegistro"
        Me.Label57.Text = "..."
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        'FElemento
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(598, 487)
        Me.Controls.Add(Me.BDatosProcesados)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.BCambios)
        Me.Name = "FElemento"
        Me.Text = "Elemento"
        Me.TabC.ResumeLayout(False)
        Me.TabOrigen.ResumeLayout(False)
        Me.TabOrigen.PerformLayout()
        Me.TabCompra.ResumeLayout(False)
        Me.TabCompra.PerformLayout()
        Me.TabAlmacen.ResumeLayout(False)
        Me.TabAlmacen.PerformLayout()
        CType(Me.GridMovimientos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProduccion.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabVenta.ResumeLayout(False)
        Me.TabVenta.PerformLayout()
        Me.TabTrazabilidad.ResumeLayout(False)
        Me.TabTrazabilidad.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabVarios.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
