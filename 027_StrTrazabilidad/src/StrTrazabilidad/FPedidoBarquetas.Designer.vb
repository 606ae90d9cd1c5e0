Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPedidoBarquetas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPedidoBarquetas))
        Me.StrPanelCab = New StrControles.StrPanel()
        Me.BFechaPedido = New System.Windows.Forms.Button()
        Me.TFechaPedido = New System.Windows.Forms.TextBox()
        Me.BGrabarCabecera = New System.Windows.Forms.Button()
        Me.LInfoCab = New System.Windows.Forms.Label()
        Me.LCodPedido = New System.Windows.Forms.Label()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.LCliente = New System.Windows.Forms.Label()
        Me.LTipoCliente = New System.Windows.Forms.Label()
        Me.TNumeroPedido = New System.Windows.Forms.TextBox()
        Me.BFechaEntrega = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TFechaEntrega = New System.Windows.Forms.TextBox()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.TTipoCliente = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BTipoCliente = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.StrPanelEdicion = New StrControles.StrPanel()
        Me.BReferencia = New System.Windows.Forms.Button()
        Me.LNBarquetas = New System.Windows.Forms.Label()
        Me.LLinea = New System.Windows.Forms.Label()
        Me.LReferencia = New System.Windows.Forms.Label()
        Me.LUd = New System.Windows.Forms.Label()
        Me.LReferenciaNombre = New System.Windows.Forms.Label()
        Me.TUds = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TReferencia = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.StrPanelLineas = New StrControles.StrPanel()
        Me.BLineaBorrar = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Importar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_LineasExcel = New System.Windows.Forms.ToolStripButton()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BInfo = New System.Windows.Forms.Button()
        Me.StrPanelCab.SuspendLayout()
        Me.StrPanelEdicion.SuspendLayout()
        Me.StrPanelLineas.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StrPanelCab
        '
        Me.StrPanelCab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanelCab.BordeTexto = StrControles.StrPanel.StrBorderStyle.None
        Me.StrPanelCab.CentrarTitulo = False
        Me.StrPanelCab.ColorRelleno = System.Drawing.SystemColors.ControlLight
        Me.StrPanelCab.Controls.Add(Me.BFechaPedido)
        Me.StrPanelCab.Controls.Add(Me.TFechaPedido)
        Me.StrPanelCab.Controls.Add(Me.BGrabarCabecera)
        Me.StrPanelCab.Controls.Add(Me.LInfoCab)
        Me.StrPanelCab.Controls.Add(Me.BInfo)
        Me.StrPanelCab.Controls.Add(Me.LCodPedido)
        Me.StrPanelCab.Controls.Add(Me.LCentro)
        Me.StrPanelCab.Controls.Add(Me.LCliente)
        Me.StrPanelCab.Controls.Add(Me.LTipoCliente)
        Me.StrPanelCab.Controls.Add(Me.TNumeroPedido)
        Me.StrPanelCab.Controls.Add(Me.BFechaEntrega)
        Me.StrPanelCab.Controls.Add(Me.Label5)
        Me.StrPanelCab.Controls.Add(Me.TFechaEntrega)
        Me.StrPanelCab.Controls.Add(Me.TCentro)
        Me.StrPanelCab.Controls.Add(Me.Label4)
        Me.StrPanelCab.Controls.Add(Me.TCliente)
        Me.StrPanelCab.Controls.Add(Me.TTipoCliente)
        Me.StrPanelCab.Controls.Add(Me.Label3)
        Me.StrPanelCab.Controls.Add(Me.Label2)
        Me.StrPanelCab.Controls.Add(Me.BTipoCliente)
        Me.StrPanelCab.Controls.Add(Me.Label1)
        Me.StrPanelCab.Controls.Add(Me.BCliente)
        Me.StrPanelCab.Controls.Add(Me.BCentro)
        Me.StrPanelCab.Controls.Add(Me.Label6)
        Me.StrPanelCab.Grosor = 1.0!
        Me.StrPanelCab.Location = New System.Drawing.Point(4, 37)
        Me.StrPanelCab.MargenDerecha = 1.0!
        Me.StrPanelCab.MargenInferior = 1.0!
        Me.StrPanelCab.MargenIzquierda = 1.0!
        Me.StrPanelCab.MargenSuperior = 5.0!
        Me.StrPanelCab.Name = "StrPanelCab"
        Me.StrPanelCab.Radio = 10.0!
        Me.StrPanelCab.RellenarFondo = True
        Me.StrPanelCab.Size = New System.Drawing.Size(699, 119)
        Me.StrPanelCab.TabIndex = 0
        Me.StrPanelCab.Text = Nothing
        '
        'BFechaPedido
        '
        Me.BFechaPedido.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BFechaPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaPedido.Location = New System.Drawing.Point(184, 13)
        Me.BFechaPedido.Name = "BFechaPedido"
        Me.BFechaPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaPedido.Size = New System.Drawing.Size(33, 21)
        Me.BFechaPedido.TabIndex = 23
        Me.BFechaPedido.Text = "..."
        Me.BFechaPedido.UseVisualStyleBackColor = False
        '
        'TFechaPedido
        '
        Me.TFechaPedido.Location = New System.Drawing.Point(112, 13)
        Me.TFechaPedido.Name = "TFechaPedido"
        Me.TFechaPedido.Size = New System.Drawing.Size(72, 20)
        Me.TFechaPedido.TabIndex = 22
        Me.ToolTip1.SetToolTip(Me.TFechaPedido, "Fecha prevista e entrega del pedido")
        '
        'BGrabarCabecera
        '
        Me.BGrabarCabecera.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BGrabarCabecera.Location = New System.Drawing.Point(278, 83)
        Me.BGrabarCabecera.Name = "BGrabarCabecera"
        Me.BGrabarCabecera.Size = New System.Drawing.Size(144, 25)
        Me.BGrabarCabecera.TabIndex = 20
        Me.BGrabarCabecera.Text = "Grabar cabecera"
        Me.BGrabarCabecera.Visible = False
        '
        'LInfoCab
        '
        Me.LInfoCab.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfoCab.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LInfoCab.ForeColor = System.Drawing.Color.Blue
        Me.LInfoCab.Location = New System.Drawing.Point(455, 88)
        Me.LInfoCab.Name = "LInfoCab"
        Me.LInfoCab.Size = New System.Drawing.Size(213, 20)
        Me.LInfoCab.TabIndex = 19
        '
        'LCodPedido
        '
        Me.LCodPedido.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LCodPedido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodPedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodPedido.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LCodPedido.Location = New System.Drawing.Point(20, 88)
        Me.LCodPedido.Name = "LCodPedido"
        Me.LCodPedido.Size = New System.Drawing.Size(196, 20)
        Me.LCodPedido.TabIndex = 18
        Me.LCodPedido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LCentro
        '
        Me.LCentro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCentro.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LCentro.Location = New System.Drawing.Point(434, 58)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.Size = New System.Drawing.Size(249, 20)
        Me.LCentro.TabIndex = 16
        '
        'LCliente
        '
        Me.LCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCliente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LCliente.Location = New System.Drawing.Point(434, 37)
        Me.LCliente.Name = "LCliente"
        Me.LCliente.Size = New System.Drawing.Size(249, 20)
        Me.LCliente.TabIndex = 12
        '
        'LTipoCliente
        '
        Me.LTipoCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTipoCliente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LTipoCliente.Location = New System.Drawing.Point(431, 16)
        Me.LTipoCliente.Name = "LTipoCliente"
        Me.LTipoCliente.Size = New System.Drawing.Size(216, 20)
        Me.LTipoCliente.TabIndex = 8
        '
        'TNumeroPedido
        '
        Me.TNumeroPedido.Location = New System.Drawing.Point(112, 55)
        Me.TNumeroPedido.Name = "TNumeroPedido"
        Me.TNumeroPedido.Size = New System.Drawing.Size(104, 20)
        Me.TNumeroPedido.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TNumeroPedido, "Número de pedido del cliente")
        '
        'BFechaEntrega
        '
        Me.BFechaEntrega.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BFechaEntrega.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEntrega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEntrega.Location = New System.Drawing.Point(184, 34)
        Me.BFechaEntrega.Name = "BFechaEntrega"
        Me.BFechaEntrega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEntrega.Size = New System.Drawing.Size(33, 21)
        Me.BFechaEntrega.TabIndex = 2
        Me.BFechaEntrega.Text = "..."
        Me.BFechaEntrega.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label5.Location = New System.Drawing.Point(20, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 20)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Número de pedido"
        '
        'TFechaEntrega
        '
        Me.TFechaEntrega.Location = New System.Drawing.Point(112, 34)
        Me.TFechaEntrega.Name = "TFechaEntrega"
        Me.TFechaEntrega.Size = New System.Drawing.Size(72, 20)
        Me.TFechaEntrega.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TFechaEntrega, "Fecha prevista e entrega del pedido")
        '
        'TCentro
        '
        Me.TCentro.Location = New System.Drawing.Point(316, 58)
        Me.TCentro.Name = "TCentro"
        Me.TCentro.Size = New System.Drawing.Size(78, 20)
        Me.TCentro.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label4.Location = New System.Drawing.Point(20, 38)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 20)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Fecha de entrega"
        '
        'TCliente
        '
        Me.TCliente.Location = New System.Drawing.Point(316, 37)
        Me.TCliente.Name = "TCliente"
        Me.TCliente.Size = New System.Drawing.Size(78, 20)
        Me.TCliente.TabIndex = 10
        '
        'TTipoCliente
        '
        Me.TTipoCliente.Location = New System.Drawing.Point(316, 16)
        Me.TTipoCliente.Name = "TTipoCliente"
        Me.TTipoCliente.Size = New System.Drawing.Size(78, 20)
        Me.TTipoCliente.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label3.Location = New System.Drawing.Point(222, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 21)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Centro"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label2.Location = New System.Drawing.Point(222, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Cliente"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BTipoCliente
        '
        Me.BTipoCliente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BTipoCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoCliente.Location = New System.Drawing.Point(394, 16)
        Me.BTipoCliente.Name = "BTipoCliente"
        Me.BTipoCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoCliente.Size = New System.Drawing.Size(33, 21)
        Me.BTipoCliente.TabIndex = 7
        Me.BTipoCliente.Text = "..."
        Me.BTipoCliente.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label1.Location = New System.Drawing.Point(222, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Tipo de cliente"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BCliente
        '
        Me.BCliente.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(394, 37)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCliente.Size = New System.Drawing.Size(33, 21)
        Me.BCliente.TabIndex = 11
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = False
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.ControlLight
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(394, 58)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 15
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label6.Location = New System.Drawing.Point(20, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 20)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Fecha de pedido"
        '
        'StrPanelEdicion
        '
        Me.StrPanelEdicion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanelEdicion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StrPanelEdicion.BordeTexto = StrControles.StrPanel.StrBorderStyle.None
        Me.StrPanelEdicion.CentrarTitulo = False
        Me.StrPanelEdicion.ColorRelleno = System.Drawing.SystemColors.ControlLight
        Me.StrPanelEdicion.Controls.Add(Me.BReferencia)
        Me.StrPanelEdicion.Controls.Add(Me.LNBarquetas)
        Me.StrPanelEdicion.Controls.Add(Me.LLinea)
        Me.StrPanelEdicion.Controls.Add(Me.LReferencia)
        Me.StrPanelEdicion.Controls.Add(Me.LUd)
        Me.StrPanelEdicion.Controls.Add(Me.LReferenciaNombre)
        Me.StrPanelEdicion.Controls.Add(Me.TUds)
        Me.StrPanelEdicion.Controls.Add(Me.Label10)
        Me.StrPanelEdicion.Controls.Add(Me.TReferencia)
        Me.StrPanelEdicion.Controls.Add(Me.Label9)
        Me.StrPanelEdicion.Enabled = False
        Me.StrPanelEdicion.Grosor = 1.0!
        Me.StrPanelEdicion.Location = New System.Drawing.Point(4, 162)
        Me.StrPanelEdicion.MargenDerecha = 1.0!
        Me.StrPanelEdicion.MargenInferior = 1.0!
        Me.StrPanelEdicion.MargenIzquierda = 1.0!
        Me.StrPanelEdicion.MargenSuperior = 5.0!
        Me.StrPanelEdicion.Name = "StrPanelEdicion"
        Me.StrPanelEdicion.Radio = 10.0!
        Me.StrPanelEdicion.RellenarFondo = True
        Me.StrPanelEdicion.Size = New System.Drawing.Size(783, 60)
        Me.StrPanelEdicion.TabIndex = 1
        Me.StrPanelEdicion.Text = Nothing
        '
        'BReferencia
        '
        Me.BReferencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BReferencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BReferencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BReferencia.Location = New System.Drawing.Point(146, 28)
        Me.BReferencia.Name = "BReferencia"
        Me.BReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BReferencia.Size = New System.Drawing.Size(33, 21)
        Me.BReferencia.TabIndex = 22
        Me.BReferencia.Text = "..."
        Me.BReferencia.UseVisualStyleBackColor = False
        '
        'LNBarquetas
        '
        Me.LNBarquetas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNBarquetas.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LNBarquetas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNBarquetas.Location = New System.Drawing.Point(599, 28)
        Me.LNBarquetas.Name = "LNBarquetas"
        Me.LNBarquetas.Size = New System.Drawing.Size(24, 20)
        Me.LNBarquetas.TabIndex = 21
        '
        'LLinea
        '
        Me.LLinea.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LLinea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLinea.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLinea.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LLinea.Location = New System.Drawing.Point(12, 28)
        Me.LLinea.Name = "LLinea"
        Me.LLinea.Size = New System.Drawing.Size(36, 20)
        Me.LLinea.TabIndex = 19
        Me.LLinea.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LReferencia
        '
        Me.LReferencia.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LReferencia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LReferencia.Location = New System.Drawing.Point(184, 28)
        Me.LReferencia.Name = "LReferencia"
        Me.LReferencia.Size = New System.Drawing.Size(88, 20)
        Me.LReferencia.TabIndex = 20
        '
        'LUd
        '
        Me.LUd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LUd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUd.Location = New System.Drawing.Point(711, 28)
        Me.LUd.Name = "LUd"
        Me.LUd.Size = New System.Drawing.Size(60, 20)
        Me.LUd.TabIndex = 5
        '
        'LReferenciaNombre
        '
        Me.LReferenciaNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LReferenciaNombre.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LReferenciaNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LReferenciaNombre.Location = New System.Drawing.Point(278, 28)
        Me.LReferenciaNombre.Name = "LReferenciaNombre"
        Me.LReferenciaNombre.Size = New System.Drawing.Size(317, 20)
        Me.LReferenciaNombre.TabIndex = 2
        '
        'TUds
        '
        Me.TUds.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TUds.Location = New System.Drawing.Point(627, 28)
        Me.TUds.Name = "TUds"
        Me.TUds.Size = New System.Drawing.Size(76, 20)
        Me.TUds.TabIndex = 4
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label10.Location = New System.Drawing.Point(627, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(80, 20)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Uds pedidas"
        '
        'TReferencia
        '
        Me.TReferencia.Location = New System.Drawing.Point(52, 28)
        Me.TReferencia.Name = "TReferencia"
        Me.TReferencia.Size = New System.Drawing.Size(92, 20)
        Me.TReferencia.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label9.Location = New System.Drawing.Point(52, 12)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(168, 20)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Referencia (+ para la del cliente)"
        '
        'StrPanelLineas
        '
        Me.StrPanelLineas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanelLineas.BordeTexto = StrControles.StrPanel.StrBorderStyle.None
        Me.StrPanelLineas.CentrarTitulo = False
        Me.StrPanelLineas.ColorRelleno = System.Drawing.SystemColors.ControlLight
        Me.StrPanelLineas.Controls.Add(Me.BLineaBorrar)
        Me.StrPanelLineas.Controls.Add(Me.LV)
        Me.StrPanelLineas.Enabled = False
        Me.StrPanelLineas.Grosor = 1.0!
        Me.StrPanelLineas.Location = New System.Drawing.Point(4, 228)
        Me.StrPanelLineas.MargenDerecha = 1.0!
        Me.StrPanelLineas.MargenInferior = 1.0!
        Me.StrPanelLineas.MargenIzquierda = 1.0!
        Me.StrPanelLineas.MargenSuperior = 5.0!
        Me.StrPanelLineas.Name = "StrPanelLineas"
        Me.StrPanelLineas.Radio = 10.0!
        Me.StrPanelLineas.RellenarFondo = True
        Me.StrPanelLineas.Size = New System.Drawing.Size(783, 301)
        Me.StrPanelLineas.TabIndex = 2
        Me.StrPanelLineas.Text = Nothing
        '
        'BLineaBorrar
        '
        Me.BLineaBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BLineaBorrar.Location = New System.Drawing.Point(220, 8)
        Me.BLineaBorrar.Name = "BLineaBorrar"
        Me.BLineaBorrar.Size = New System.Drawing.Size(144, 31)
        Me.BLineaBorrar.TabIndex = 21
        Me.BLineaBorrar.Text = "Borrar línea seleccionada"
        '
        'LV
        '
        Me.LV.AllowColumnReorder = True
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader10, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 45)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(759, 244)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Línea"
        Me.ColumnHeader9.Width = 45
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Código"
        Me.ColumnHeader1.Width = 64
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Referencia"
        Me.ColumnHeader2.Width = 81
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Descripción"
        Me.ColumnHeader3.Width = 184
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "B/Caja"
        Me.ColumnHeader10.Width = 49
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Ud pedidas"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 71
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Tipo"
        Me.ColumnHeader5.Width = 38
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Cajas"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Bandejas"
        Me.ColumnHeader7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader7.Width = 63
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Precio"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Importar, Me.ToolStripSeparator1, Me.TSB_LineasExcel})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(791, 25)
        Me.ToolStrip1.TabIndex = 25
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Importar
        '
        Me.TSB_Importar.Image = My.Resources.Imagenes.services
        Me.TSB_Importar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Importar.Name = "TSB_Importar"
        Me.TSB_Importar.Size = New System.Drawing.Size(120, 22)
        Me.TSB_Importar.Text = "Importar pedido"
        '
        'TSB_LineasExcel
        '
        Me.TSB_LineasExcel.Enabled = False
        Me.TSB_LineasExcel.Image = My.Resources.Imagenes.ExcelDocumento
        Me.TSB_LineasExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_LineasExcel.Name = "TSB_LineasExcel"
        Me.TSB_LineasExcel.Size = New System.Drawing.Size(169, 22)
        Me.TSB_LineasExcel.Text = "Pegar líneas desde Excel"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelar.Location = New System.Drawing.Point(707, 89)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(80, 40)
        Me.BCancelar.TabIndex = 4
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BAceptar.Location = New System.Drawing.Point(707, 37)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(80, 44)
        Me.BAceptar.TabIndex = 3
        Me.BAceptar.Text = "&Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'BInfo
        '
        Me.BInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BInfo.BackColor = System.Drawing.SystemColors.Control
        Me.BInfo.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BInfo.Image = CType(resources.GetObject("BInfo.Image"), System.Drawing.Image)
        Me.BInfo.Location = New System.Drawing.Point(647, 12)
        Me.BInfo.Name = "BInfo"
        Me.BInfo.Size = New System.Drawing.Size(36, 24)
        Me.BInfo.TabIndex = 17
        Me.BInfo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BInfo.UseVisualStyleBackColor = False
        Me.BInfo.Visible = False
        '
        'FPedidoBarquetas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(791, 535)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.StrPanelLineas)
        Me.Controls.Add(Me.StrPanelEdicion)
        Me.Controls.Add(Me.StrPanelCab)
        Me.Name = "FPedidoBarquetas"
        Me.Text = "Nuevo pedido"
        Me.StrPanelCab.ResumeLayout(False)
        Me.StrPanelCab.PerformLayout()
        Me.StrPanelEdicion.ResumeLayout(False)
        Me.StrPanelEdicion.PerformLayout()
        Me.StrPanelLineas.ResumeLayout(False)
        Me.StrPanelLineas.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents StrPanelCab As StrControles.StrPanel
    Friend WithEvents StrPanelEdicion As StrControles.StrPanel
    Friend WithEvents StrPanelLineas As StrControles.StrPanel
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TTipoCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BInfo As System.Windows.Forms.Button
    Friend WithEvents TFechaEntrega As System.Windows.Forms.TextBox
    Public WithEvents BFechaEntrega As System.Windows.Forms.Button
    Friend WithEvents TNumeroPedido As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LCentro As System.Windows.Forms.Label
    Friend WithEvents LCliente As System.Windows.Forms.Label
    Friend WithEvents LTipoCliente As System.Windows.Forms.Label
    Friend WithEvents TCentro As System.Windows.Forms.TextBox
    Friend WithEvents TCliente As System.Windows.Forms.TextBox
    Public WithEvents BTipoCliente As System.Windows.Forms.Button
    Public WithEvents BCliente As System.Windows.Forms.Button
    Public WithEvents BCentro As System.Windows.Forms.Button
    Friend WithEvents TReferencia As System.Windows.Forms.TextBox
    Friend WithEvents LCodPedido As System.Windows.Forms.Label
    Friend WithEvents LLinea As System.Windows.Forms.Label
    Friend WithEvents LUd As System.Windows.Forms.Label
    Friend WithEvents TUds As System.Windows.Forms.TextBox
    Friend WithEvents LReferenciaNombre As System.Windows.Forms.Label
    Friend WithEvents LReferencia As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LNBarquetas As System.Windows.Forms.Label
    Friend WithEvents LInfoCab As System.Windows.Forms.Label
    Public WithEvents BReferencia As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents BGrabarCabecera As System.Windows.Forms.Button
    Public WithEvents BFechaPedido As System.Windows.Forms.Button
    Friend WithEvents TFechaPedido As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Importar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_LineasExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents BLineaBorrar As System.Windows.Forms.Button
End Class
End Namespace
