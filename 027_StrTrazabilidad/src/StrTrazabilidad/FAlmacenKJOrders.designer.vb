Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlmacenKJOrders
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAlmacenKJOrders))
        Me.StrPanel1 = New StrControles.StrPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabAutomatico = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RaPorKg = New System.Windows.Forms.RadioButton()
        Me.RaPorUd = New System.Windows.Forms.RadioButton()
        Me.BGenerarOrdenes = New System.Windows.Forms.Button()
        Me.ChIncluirRepes = New System.Windows.Forms.CheckBox()
        Me.BTipoCliente = New System.Windows.Forms.Button()
        Me.TTipoTercero = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.TCodCentro = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BNumeroLineas = New System.Windows.Forms.Button()
        Me.BNumeroPedidos = New System.Windows.Forms.Button()
        Me.LNumeroLineasPedido = New System.Windows.Forms.Label()
        Me.LNumeroPedidos = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GrFechasCierre = New System.Windows.Forms.GroupBox()
        Me.TFechaHasta = New System.Windows.Forms.TextBox()
        Me.TFechaDesde = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BFechaHasta = New System.Windows.Forms.Button()
        Me.BFechaDesde = New System.Windows.Forms.Button()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.TCodCliente = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BCadena = New System.Windows.Forms.Button()
        Me.TCodCadena = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TabManual = New System.Windows.Forms.TabPage()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TLinea = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BColocarEnLista = New System.Windows.Forms.Button()
        Me.LArticulo = New System.Windows.Forms.Label()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TNSolicitudes = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TKg = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TUd = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChPesaje = New System.Windows.Forms.CheckBox()
        Me.ChAlmacen = New System.Windows.Forms.CheckBox()
        Me.ChActivar = New System.Windows.Forms.CheckBox()
        Me.StrPanel2 = New StrControles.StrPanel()
        Me.BBorrarSeleccion = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.BEnviarSeleccion = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.BEnviar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.StrPanel1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabAutomatico.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrFechasCierre.SuspendLayout()
        Me.TabManual.SuspendLayout()
        Me.StrPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StrPanel1
        '
        Me.StrPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanel1.BordeTexto = StrControles.StrPanel.StrBorderStyle.None
        Me.StrPanel1.CentrarTitulo = False
        Me.StrPanel1.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanel1.Controls.Add(Me.TabControl1)
        Me.StrPanel1.Controls.Add(Me.ChPesaje)
        Me.StrPanel1.Controls.Add(Me.ChAlmacen)
        Me.StrPanel1.Controls.Add(Me.ChActivar)
        Me.StrPanel1.Grosor = 1.0!
        Me.StrPanel1.Location = New System.Drawing.Point(8, 36)
        Me.StrPanel1.MargenDerecha = 1.0!
        Me.StrPanel1.MargenInferior = 1.0!
        Me.StrPanel1.MargenIzquierda = 1.0!
        Me.StrPanel1.MargenSuperior = 5.0!
        Me.StrPanel1.Name = "StrPanel1"
        Me.StrPanel1.Radio = 20.0!
        Me.StrPanel1.RellenarFondo = True
        Me.StrPanel1.Size = New System.Drawing.Size(664, 284)
        Me.StrPanel1.TabIndex = 0
        Me.StrPanel1.Text = Nothing
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabAutomatico)
        Me.TabControl1.Controls.Add(Me.TabManual)
        Me.TabControl1.Location = New System.Drawing.Point(12, 20)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(640, 212)
        Me.TabControl1.TabIndex = 1
        '
        'TabAutomatico
        '
        Me.TabAutomatico.Controls.Add(Me.GroupBox1)
        Me.TabAutomatico.Controls.Add(Me.ChIncluirRepes)
        Me.TabAutomatico.Controls.Add(Me.BTipoCliente)
        Me.TabAutomatico.Controls.Add(Me.TTipoTercero)
        Me.TabAutomatico.Controls.Add(Me.Label13)
        Me.TabAutomatico.Controls.Add(Me.BCentro)
        Me.TabAutomatico.Controls.Add(Me.TCodCentro)
        Me.TabAutomatico.Controls.Add(Me.Label12)
        Me.TabAutomatico.Controls.Add(Me.BNumeroLineas)
        Me.TabAutomatico.Controls.Add(Me.BNumeroPedidos)
        Me.TabAutomatico.Controls.Add(Me.LNumeroLineasPedido)
        Me.TabAutomatico.Controls.Add(Me.LNumeroPedidos)
        Me.TabAutomatico.Controls.Add(Me.Label11)
        Me.TabAutomatico.Controls.Add(Me.Label10)
        Me.TabAutomatico.Controls.Add(Me.GrFechasCierre)
        Me.TabAutomatico.Controls.Add(Me.BCliente)
        Me.TabAutomatico.Controls.Add(Me.TCodCliente)
        Me.TabAutomatico.Controls.Add(Me.Label7)
        Me.TabAutomatico.Controls.Add(Me.BCadena)
        Me.TabAutomatico.Controls.Add(Me.TCodCadena)
        Me.TabAutomatico.Controls.Add(Me.Label6)
        Me.TabAutomatico.Location = New System.Drawing.Point(4, 22)
        Me.TabAutomatico.Name = "TabAutomatico"
        Me.TabAutomatico.Size = New System.Drawing.Size(632, 186)
        Me.TabAutomatico.TabIndex = 0
        Me.TabAutomatico.Text = "Automático"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RaPorKg)
        Me.GroupBox1.Controls.Add(Me.RaPorUd)
        Me.GroupBox1.Controls.Add(Me.BGenerarOrdenes)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(292, 64)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(292, 64)
        Me.GroupBox1.TabIndex = 51
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Generación de ordenes"
        '
        'RaPorKg
        '
        Me.RaPorKg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaPorKg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaPorKg.Location = New System.Drawing.Point(24, 36)
        Me.RaPorKg.Name = "RaPorKg"
        Me.RaPorKg.Size = New System.Drawing.Size(76, 20)
        Me.RaPorKg.TabIndex = 53
        Me.RaPorKg.Text = "Por Kg"
        '
        'RaPorUd
        '
        Me.RaPorUd.Checked = True
        Me.RaPorUd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaPorUd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaPorUd.Location = New System.Drawing.Point(24, 16)
        Me.RaPorUd.Name = "RaPorUd"
        Me.RaPorUd.Size = New System.Drawing.Size(76, 20)
        Me.RaPorUd.TabIndex = 52
        Me.RaPorUd.TabStop = True
        Me.RaPorUd.Text = "Por cajas"
        '
        'BGenerarOrdenes
        '
        Me.BGenerarOrdenes.Enabled = False
        Me.BGenerarOrdenes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BGenerarOrdenes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGenerarOrdenes.Image = CType(resources.GetObject("BGenerarOrdenes.Image"), System.Drawing.Image)
        Me.BGenerarOrdenes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BGenerarOrdenes.Location = New System.Drawing.Point(144, 16)
        Me.BGenerarOrdenes.Name = "BGenerarOrdenes"
        Me.BGenerarOrdenes.Size = New System.Drawing.Size(136, 36)
        Me.BGenerarOrdenes.TabIndex = 49
        Me.BGenerarOrdenes.Text = "Generar ordenes"
        Me.BGenerarOrdenes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ChIncluirRepes
        '
        Me.ChIncluirRepes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChIncluirRepes.Location = New System.Drawing.Point(244, 156)
        Me.ChIncluirRepes.Name = "ChIncluirRepes"
        Me.ChIncluirRepes.Size = New System.Drawing.Size(208, 24)
        Me.ChIncluirRepes.TabIndex = 50
        Me.ChIncluirRepes.Text = "Incluir líneas ya enviadas"
        '
        'BTipoCliente
        '
        Me.BTipoCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoCliente.Location = New System.Drawing.Point(200, 71)
        Me.BTipoCliente.Name = "BTipoCliente"
        Me.BTipoCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoCliente.Size = New System.Drawing.Size(28, 21)
        Me.BTipoCliente.TabIndex = 48
        Me.BTipoCliente.Text = "..."
        Me.BTipoCliente.UseVisualStyleBackColor = False
        '
        'TTipoTercero
        '
        Me.TTipoTercero.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTipoTercero.Location = New System.Drawing.Point(108, 71)
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.Size = New System.Drawing.Size(92, 20)
        Me.TTipoTercero.TabIndex = 47
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(77, 13)
        Me.Label13.TabIndex = 46
        Me.Label13.Text = "Tipo de cliente"
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(200, 50)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(28, 21)
        Me.BCentro.TabIndex = 45
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        '
        'TCodCentro
        '
        Me.TCodCentro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCodCentro.Location = New System.Drawing.Point(108, 50)
        Me.TCodCentro.Name = "TCodCentro"
        Me.TCodCentro.Size = New System.Drawing.Size(92, 20)
        Me.TCodCentro.TabIndex = 44
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 43
        Me.Label12.Text = "Código de centro"
        '
        'BNumeroLineas
        '
        Me.BNumeroLineas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNumeroLineas.Image = CType(resources.GetObject("BNumeroLineas.Image"), System.Drawing.Image)
        Me.BNumeroLineas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BNumeroLineas.Location = New System.Drawing.Point(528, 32)
        Me.BNumeroLineas.Name = "BNumeroLineas"
        Me.BNumeroLineas.Size = New System.Drawing.Size(56, 23)
        Me.BNumeroLineas.TabIndex = 42
        Me.BNumeroLineas.Text = "Ver"
        Me.BNumeroLineas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BNumeroPedidos
        '
        Me.BNumeroPedidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNumeroPedidos.Image = CType(resources.GetObject("BNumeroPedidos.Image"), System.Drawing.Image)
        Me.BNumeroPedidos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BNumeroPedidos.Location = New System.Drawing.Point(528, 8)
        Me.BNumeroPedidos.Name = "BNumeroPedidos"
        Me.BNumeroPedidos.Size = New System.Drawing.Size(56, 23)
        Me.BNumeroPedidos.TabIndex = 41
        Me.BNumeroPedidos.Text = "Ver"
        Me.BNumeroPedidos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LNumeroLineasPedido
        '
        Me.LNumeroLineasPedido.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNumeroLineasPedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNumeroLineasPedido.Location = New System.Drawing.Point(440, 32)
        Me.LNumeroLineasPedido.Name = "LNumeroLineasPedido"
        Me.LNumeroLineasPedido.Size = New System.Drawing.Size(84, 23)
        Me.LNumeroLineasPedido.TabIndex = 40
        Me.LNumeroLineasPedido.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LNumeroPedidos
        '
        Me.LNumeroPedidos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNumeroPedidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNumeroPedidos.Location = New System.Drawing.Point(440, 8)
        Me.LNumeroPedidos.Name = "LNumeroPedidos"
        Me.LNumeroPedidos.Size = New System.Drawing.Size(84, 23)
        Me.LNumeroPedidos.TabIndex = 39
        Me.LNumeroPedidos.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(288, 36)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(152, 23)
        Me.Label11.TabIndex = 38
        Me.Label11.Text = "Número de líneas de pedido"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(288, 12)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(152, 23)
        Me.Label10.TabIndex = 37
        Me.Label10.Text = "Número de pedidos"
        '
        'GrFechasCierre
        '
        Me.GrFechasCierre.BackColor = System.Drawing.SystemColors.Control
        Me.GrFechasCierre.Controls.Add(Me.TFechaHasta)
        Me.GrFechasCierre.Controls.Add(Me.TFechaDesde)
        Me.GrFechasCierre.Controls.Add(Me.Label8)
        Me.GrFechasCierre.Controls.Add(Me.Label9)
        Me.GrFechasCierre.Controls.Add(Me.BFechaHasta)
        Me.GrFechasCierre.Controls.Add(Me.BFechaDesde)
        Me.GrFechasCierre.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFechasCierre.Location = New System.Drawing.Point(57, 107)
        Me.GrFechasCierre.Name = "GrFechasCierre"
        Me.GrFechasCierre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrFechasCierre.Size = New System.Drawing.Size(164, 68)
        Me.GrFechasCierre.TabIndex = 36
        Me.GrFechasCierre.TabStop = False
        Me.GrFechasCierre.Text = "Fecha de entrega"
        '
        'TFechaHasta
        '
        Me.TFechaHasta.AcceptsReturn = True
        Me.TFechaHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaHasta.Location = New System.Drawing.Point(48, 40)
        Me.TFechaHasta.MaxLength = 0
        Me.TFechaHasta.Name = "TFechaHasta"
        Me.TFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaHasta.Size = New System.Drawing.Size(84, 20)
        Me.TFechaHasta.TabIndex = 31
        '
        'TFechaDesde
        '
        Me.TFechaDesde.AcceptsReturn = True
        Me.TFechaDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaDesde.Location = New System.Drawing.Point(48, 19)
        Me.TFechaDesde.MaxLength = 0
        Me.TFechaDesde.Name = "TFechaDesde"
        Me.TFechaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaDesde.Size = New System.Drawing.Size(84, 20)
        Me.TFechaDesde.TabIndex = 33
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(4, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 35
        Me.Label8.Text = "Desde"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(4, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(35, 13)
        Me.Label9.TabIndex = 34
        Me.Label9.Text = "Hasta"
        '
        'BFechaHasta
        '
        Me.BFechaHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaHasta.Location = New System.Drawing.Point(132, 40)
        Me.BFechaHasta.Name = "BFechaHasta"
        Me.BFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaHasta.Size = New System.Drawing.Size(28, 21)
        Me.BFechaHasta.TabIndex = 30
        Me.BFechaHasta.Text = "..."
        Me.BFechaHasta.UseVisualStyleBackColor = False
        '
        'BFechaDesde
        '
        Me.BFechaDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaDesde.Location = New System.Drawing.Point(132, 19)
        Me.BFechaDesde.Name = "BFechaDesde"
        Me.BFechaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaDesde.Size = New System.Drawing.Size(28, 21)
        Me.BFechaDesde.TabIndex = 32
        Me.BFechaDesde.Text = "..."
        Me.BFechaDesde.UseVisualStyleBackColor = False
        '
        'BCliente
        '
        Me.BCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(200, 29)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCliente.Size = New System.Drawing.Size(28, 21)
        Me.BCliente.TabIndex = 33
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = False
        '
        'TCodCliente
        '
        Me.TCodCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCodCliente.Location = New System.Drawing.Point(108, 29)
        Me.TCodCliente.Name = "TCodCliente"
        Me.TCodCliente.Size = New System.Drawing.Size(92, 20)
        Me.TCodCliente.TabIndex = 32
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(5, 33)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(89, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Código de cliente"
        '
        'BCadena
        '
        Me.BCadena.BackColor = System.Drawing.SystemColors.Control
        Me.BCadena.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCadena.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCadena.Location = New System.Drawing.Point(200, 8)
        Me.BCadena.Name = "BCadena"
        Me.BCadena.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCadena.Size = New System.Drawing.Size(28, 21)
        Me.BCadena.TabIndex = 30
        Me.BCadena.Text = "..."
        Me.BCadena.UseVisualStyleBackColor = False
        '
        'TCodCadena
        '
        Me.TCodCadena.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TCodCadena.Location = New System.Drawing.Point(108, 8)
        Me.TCodCadena.Name = "TCodCadena"
        Me.TCodCadena.Size = New System.Drawing.Size(92, 20)
        Me.TCodCadena.TabIndex = 29
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(94, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Código de cadena"
        '
        'TabManual
        '
        Me.TabManual.Controls.Add(Me.TLote)
        Me.TabManual.Controls.Add(Me.Label14)
        Me.TabManual.Controls.Add(Me.TLinea)
        Me.TabManual.Controls.Add(Me.Label5)
        Me.TabManual.Controls.Add(Me.BColocarEnLista)
        Me.TabManual.Controls.Add(Me.LArticulo)
        Me.TabManual.Controls.Add(Me.BArticulo)
        Me.TabManual.Controls.Add(Me.TArticulo)
        Me.TabManual.Controls.Add(Me.Label4)
        Me.TabManual.Controls.Add(Me.TNSolicitudes)
        Me.TabManual.Controls.Add(Me.Label3)
        Me.TabManual.Controls.Add(Me.TKg)
        Me.TabManual.Controls.Add(Me.Label2)
        Me.TabManual.Controls.Add(Me.TUd)
        Me.TabManual.Controls.Add(Me.Label1)
        Me.TabManual.Location = New System.Drawing.Point(4, 22)
        Me.TabManual.Name = "TabManual"
        Me.TabManual.Size = New System.Drawing.Size(632, 186)
        Me.TabManual.TabIndex = 1
        Me.TabManual.Text = "Manual"
        '
        'TLote
        '
        Me.TLote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLote.Location = New System.Drawing.Point(104, 140)
        Me.TLote.Name = "TLote"
        Me.TLote.Size = New System.Drawing.Size(104, 20)
        Me.TLote.TabIndex = 125
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(12, 140)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 23)
        Me.Label14.TabIndex = 124
        Me.Label14.Text = "Lote"
        '
        'TLinea
        '
        Me.TLinea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLinea.Location = New System.Drawing.Point(104, 116)
        Me.TLinea.Name = "TLinea"
        Me.TLinea.Size = New System.Drawing.Size(104, 20)
        Me.TLinea.TabIndex = 123
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 122
        Me.Label5.Text = "Línea producción"
        '
        'BColocarEnLista
        '
        Me.BColocarEnLista.BackColor = System.Drawing.SystemColors.Control
        Me.BColocarEnLista.Cursor = System.Windows.Forms.Cursors.Default
        Me.BColocarEnLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BColocarEnLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BColocarEnLista.Image = CType(resources.GetObject("BColocarEnLista.Image"), System.Drawing.Image)
        Me.BColocarEnLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BColocarEnLista.Location = New System.Drawing.Point(244, 132)
        Me.BColocarEnLista.Name = "BColocarEnLista"
        Me.BColocarEnLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BColocarEnLista.Size = New System.Drawing.Size(180, 24)
        Me.BColocarEnLista.TabIndex = 119
        Me.BColocarEnLista.Text = "Añadir a la lista de solicitudes"
        Me.BColocarEnLista.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BColocarEnLista.UseVisualStyleBackColor = False
        '
        'LArticulo
        '
        Me.LArticulo.Location = New System.Drawing.Point(236, 20)
        Me.LArticulo.Name = "LArticulo"
        Me.LArticulo.Size = New System.Drawing.Size(384, 23)
        Me.LArticulo.TabIndex = 28
        '
        'BArticulo
        '
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Image = CType(resources.GetObject("BArticulo.Image"), System.Drawing.Image)
        Me.BArticulo.Location = New System.Drawing.Point(208, 20)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(28, 21)
        Me.BArticulo.TabIndex = 27
        Me.BArticulo.UseVisualStyleBackColor = False
        '
        'TArticulo
        '
        Me.TArticulo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TArticulo.Location = New System.Drawing.Point(104, 20)
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.Size = New System.Drawing.Size(104, 20)
        Me.TArticulo.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 23)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Artículo"
        '
        'TNSolicitudes
        '
        Me.TNSolicitudes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TNSolicitudes.Location = New System.Drawing.Point(104, 92)
        Me.TNSolicitudes.Name = "TNSolicitudes"
        Me.TNSolicitudes.Size = New System.Drawing.Size(104, 20)
        Me.TNSolicitudes.TabIndex = 5
        Me.TNSolicitudes.Text = "1"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Nº solicitudes"
        '
        'TKg
        '
        Me.TKg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TKg.Location = New System.Drawing.Point(104, 68)
        Me.TKg.Name = "TKg"
        Me.TKg.Size = New System.Drawing.Size(104, 20)
        Me.TKg.TabIndex = 3
        Me.TKg.Text = "0"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "KG"
        '
        'TUd
        '
        Me.TUd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUd.Location = New System.Drawing.Point(104, 44)
        Me.TUd.Name = "TUd"
        Me.TUd.Size = New System.Drawing.Size(104, 20)
        Me.TUd.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "UD"
        '
        'ChPesaje
        '
        Me.ChPesaje.BackColor = System.Drawing.SystemColors.Control
        Me.ChPesaje.Checked = True
        Me.ChPesaje.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPesaje.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChPesaje.Location = New System.Drawing.Point(44, 244)
        Me.ChPesaje.Name = "ChPesaje"
        Me.ChPesaje.Size = New System.Drawing.Size(164, 24)
        Me.ChPesaje.TabIndex = 120
        Me.ChPesaje.Text = "Origen PESAJE"
        Me.ChPesaje.UseVisualStyleBackColor = False
        '
        'ChAlmacen
        '
        Me.ChAlmacen.BackColor = System.Drawing.SystemColors.Control
        Me.ChAlmacen.Checked = True
        Me.ChAlmacen.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChAlmacen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChAlmacen.Location = New System.Drawing.Point(224, 244)
        Me.ChAlmacen.Name = "ChAlmacen"
        Me.ChAlmacen.Size = New System.Drawing.Size(164, 24)
        Me.ChAlmacen.TabIndex = 121
        Me.ChAlmacen.Text = "Origen ALMACEN"
        Me.ChAlmacen.UseVisualStyleBackColor = False
        '
        'ChActivar
        '
        Me.ChActivar.BackColor = System.Drawing.SystemColors.Control
        Me.ChActivar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChActivar.Location = New System.Drawing.Point(404, 244)
        Me.ChActivar.Name = "ChActivar"
        Me.ChActivar.Size = New System.Drawing.Size(204, 24)
        Me.ChActivar.TabIndex = 124
        Me.ChActivar.Text = "Activar envío directo"
        Me.ChActivar.UseVisualStyleBackColor = False
        '
        'StrPanel2
        '
        Me.StrPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanel2.BordeTexto = StrControles.StrPanel.StrBorderStyle.None
        Me.StrPanel2.CentrarTitulo = False
        Me.StrPanel2.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanel2.Controls.Add(Me.BBorrarSeleccion)
        Me.StrPanel2.Controls.Add(Me.Button3)
        Me.StrPanel2.Controls.Add(Me.Button2)
        Me.StrPanel2.Controls.Add(Me.BEnviarSeleccion)
        Me.StrPanel2.Controls.Add(Me.LV)
        Me.StrPanel2.Controls.Add(Me.BEnviar)
        Me.StrPanel2.Grosor = 1.0!
        Me.StrPanel2.Location = New System.Drawing.Point(8, 324)
        Me.StrPanel2.MargenDerecha = 1.0!
        Me.StrPanel2.MargenInferior = 1.0!
        Me.StrPanel2.MargenIzquierda = 1.0!
        Me.StrPanel2.MargenSuperior = 5.0!
        Me.StrPanel2.Name = "StrPanel2"
        Me.StrPanel2.Radio = 20.0!
        Me.StrPanel2.RellenarFondo = True
        Me.StrPanel2.Size = New System.Drawing.Size(664, 228)
        Me.StrPanel2.TabIndex = 1
        Me.StrPanel2.Text = Nothing
        '
        'BBorrarSeleccion
        '
        Me.BBorrarSeleccion.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrarSeleccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrarSeleccion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BBorrarSeleccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrarSeleccion.Image = CType(resources.GetObject("BBorrarSeleccion.Image"), System.Drawing.Image)
        Me.BBorrarSeleccion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BBorrarSeleccion.Location = New System.Drawing.Point(160, 8)
        Me.BBorrarSeleccion.Name = "BBorrarSeleccion"
        Me.BBorrarSeleccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrarSeleccion.Size = New System.Drawing.Size(120, 24)
        Me.BBorrarSeleccion.TabIndex = 122
        Me.BBorrarSeleccion.Text = "Borrar selección"
        Me.BBorrarSeleccion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BBorrarSeleccion.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(56, 8)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(28, 24)
        Me.Button3.TabIndex = 121
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(24, 8)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(28, 24)
        Me.Button2.TabIndex = 120
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'BEnviarSeleccion
        '
        Me.BEnviarSeleccion.BackColor = System.Drawing.SystemColors.Control
        Me.BEnviarSeleccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEnviarSeleccion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEnviarSeleccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEnviarSeleccion.Image = CType(resources.GetObject("BEnviarSeleccion.Image"), System.Drawing.Image)
        Me.BEnviarSeleccion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEnviarSeleccion.Location = New System.Drawing.Point(424, 8)
        Me.BEnviarSeleccion.Name = "BEnviarSeleccion"
        Me.BEnviarSeleccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEnviarSeleccion.Size = New System.Drawing.Size(120, 24)
        Me.BEnviarSeleccion.TabIndex = 119
        Me.BEnviarSeleccion.Text = "&Enviar selección"
        Me.BEnviarSeleccion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BEnviarSeleccion.UseVisualStyleBackColor = False
        '
        'LV
        '
        Me.LV.AllowColumnReorder = True
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader10, Me.ColumnHeader11, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8, Me.ColumnHeader9, Me.ColumnHeader12})
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 36)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(640, 184)
        Me.LV.TabIndex = 45
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Pedido"
        Me.ColumnHeader1.Width = 83
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Línea"
        Me.ColumnHeader2.Width = 46
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "Artículo"
        Me.ColumnHeader10.Width = 57
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Nombre"
        Me.ColumnHeader11.Width = 85
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Total UD"
        Me.ColumnHeader3.Width = 55
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Total KG"
        Me.ColumnHeader4.Width = 58
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Nº solicitudes"
        Me.ColumnHeader5.Width = 79
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Linea de trabajo"
        Me.ColumnHeader6.Width = 50
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Desde almacén"
        Me.ColumnHeader7.Width = 90
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "Desde pesaje"
        Me.ColumnHeader8.Width = 86
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Activada"
        '
        'ColumnHeader12
        '
        Me.ColumnHeader12.Text = "Lote"
        '
        'BEnviar
        '
        Me.BEnviar.BackColor = System.Drawing.SystemColors.Control
        Me.BEnviar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEnviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEnviar.Image = CType(resources.GetObject("BEnviar.Image"), System.Drawing.Image)
        Me.BEnviar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEnviar.Location = New System.Drawing.Point(548, 8)
        Me.BEnviar.Name = "BEnviar"
        Me.BEnviar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEnviar.Size = New System.Drawing.Size(92, 24)
        Me.BEnviar.TabIndex = 118
        Me.BEnviar.Text = "&Enviar lista"
        Me.BEnviar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BEnviar.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(592, 2)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(80, 30)
        Me.BCerrar.TabIndex = 117
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FAlmacenKJOrders
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me.ClientSize = New System.Drawing.Size(680, 558)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.StrPanel2)
        Me.Controls.Add(Me.StrPanel1)
        Me.Name = "FAlmacenKJOrders"
        Me.Text = "Almacen KJ: Orders"
        Me.StrPanel1.ResumeLayout(False)
        Me.StrPanel1.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabAutomatico.ResumeLayout(False)
        Me.TabAutomatico.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GrFechasCierre.ResumeLayout(False)
        Me.GrFechasCierre.PerformLayout()
        Me.TabManual.ResumeLayout(False)
        Me.TabManual.PerformLayout()
        Me.StrPanel2.ResumeLayout(False)
        Me.StrPanel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents StrPanel1 As StrControles.StrPanel
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabAutomatico As System.Windows.Forms.TabPage
    Friend WithEvents TabManual As System.Windows.Forms.TabPage
    Friend WithEvents StrPanel2 As StrControles.StrPanel
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TUd As System.Windows.Forms.TextBox
    Friend WithEvents TKg As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TArticulo As System.Windows.Forms.TextBox
    Public WithEvents BArticulo As System.Windows.Forms.Button
    Friend WithEvents LArticulo As System.Windows.Forms.Label
    Friend WithEvents TNSolicitudes As System.Windows.Forms.TextBox
    Public WithEvents BColocarEnLista As System.Windows.Forms.Button
    Public WithEvents BEnviar As System.Windows.Forms.Button
    Public WithEvents BEnviarSeleccion As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TLinea As System.Windows.Forms.TextBox
    Friend WithEvents ChAlmacen As System.Windows.Forms.CheckBox
    Friend WithEvents ChPesaje As System.Windows.Forms.CheckBox
    Public WithEvents BBorrarSeleccion As System.Windows.Forms.Button
    Friend WithEvents ChActivar As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents BCliente As System.Windows.Forms.Button
    Friend WithEvents TCodCliente As System.Windows.Forms.TextBox
    Public WithEvents BCadena As System.Windows.Forms.Button
    Friend WithEvents TCodCadena As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents GrFechasCierre As System.Windows.Forms.GroupBox
    Friend WithEvents TFechaHasta As System.Windows.Forms.TextBox
    Friend WithEvents TFechaDesde As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents BFechaHasta As System.Windows.Forms.Button
    Public WithEvents BFechaDesde As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LNumeroPedidos As System.Windows.Forms.Label
    Friend WithEvents LNumeroLineasPedido As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents BTipoCliente As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TCodCentro As System.Windows.Forms.TextBox
    Friend WithEvents TTipoTercero As System.Windows.Forms.TextBox
    Public WithEvents BCentro As System.Windows.Forms.Button
    Friend WithEvents BNumeroLineas As System.Windows.Forms.Button
    Friend WithEvents BGenerarOrdenes As System.Windows.Forms.Button
    Friend WithEvents BNumeroPedidos As System.Windows.Forms.Button
    Friend WithEvents ChIncluirRepes As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RaPorUd As System.Windows.Forms.RadioButton
    Friend WithEvents RaPorKg As System.Windows.Forms.RadioButton
    Friend WithEvents TLote As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
End Class
End Namespace
