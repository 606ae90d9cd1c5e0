Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPocketPc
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPocketPc))
        Me.StrPanel1 = New StrControles.StrPanel()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.BComprobar = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPassword = New System.Windows.Forms.TextBox()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.StrPanel2 = New StrControles.StrPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TBorrarPedido = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.BBorrarPedidos = New System.Windows.Forms.Button()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BTiposClientes = New System.Windows.Forms.Button()
        Me.BPedidosLin = New System.Windows.Forms.Button()
        Me.LPedidosLin = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.BPedidos = New System.Windows.Forms.Button()
        Me.LPedidos = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.BTarifasLin = New System.Windows.Forms.Button()
        Me.LTarifasLineas = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BTarifasLista = New System.Windows.Forms.Button()
        Me.LTarifas = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BClientes = New System.Windows.Forms.Button()
        Me.LClientes = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BArticulos = New System.Windows.Forms.Button()
        Me.LArticulos = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BActualizar = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BFamilias = New System.Windows.Forms.Button()
        Me.LFamilias = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LTiposClientes = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ChUnoaUno = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BTarifas = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BTarifasEnviar = New System.Windows.Forms.Button()
        Me.TTarifas = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BTipoCliente = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BClientesEnviar = New System.Windows.Forms.Button()
        Me.TTipoCliente = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LInfoTraspaso = New System.Windows.Forms.Label()
        Me.GrArticulos = New System.Windows.Forms.GroupBox()
        Me.BArtEnviar = New System.Windows.Forms.Button()
        Me.TArtTarifa = New System.Windows.Forms.TextBox()
        Me.LArtTarifa = New System.Windows.Forms.Label()
        Me.RaArtTarifa = New System.Windows.Forms.RadioButton()
        Me.RaArtMarcados = New System.Windows.Forms.RadioButton()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BLimpiarLista = New System.Windows.Forms.Button()
        Me.GrPedidos = New System.Windows.Forms.GroupBox()
        Me.ChSustituirPrecios = New System.Windows.Forms.CheckBox()
        Me.BDescargarPedidos = New System.Windows.Forms.Button()
        Me.ListInfoPedidos = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.StrPanel1.SuspendLayout()
        Me.StrPanel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrArticulos.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GrPedidos.SuspendLayout()
        Me.SuspendLayout()
        '
        'StrPanel1
        '
        Me.StrPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanel1.BordeTexto = StrControles.StrPanel.StrBorderStyle.None
        Me.StrPanel1.CentrarTitulo = False
        Me.StrPanel1.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanel1.Controls.Add(Me.LInfo)
        Me.StrPanel1.Controls.Add(Me.TEmpresa)
        Me.StrPanel1.Controls.Add(Me.BComprobar)
        Me.StrPanel1.Controls.Add(Me.Label4)
        Me.StrPanel1.Controls.Add(Me.TPassword)
        Me.StrPanel1.Controls.Add(Me.TUsuario)
        Me.StrPanel1.Controls.Add(Me.Label3)
        Me.StrPanel1.Controls.Add(Me.Label2)
        Me.StrPanel1.Grosor = 1.0!
        Me.StrPanel1.Location = New System.Drawing.Point(4, 8)
        Me.StrPanel1.MargenDerecha = 1.0!
        Me.StrPanel1.MargenInferior = 1.0!
        Me.StrPanel1.MargenIzquierda = 1.0!
        Me.StrPanel1.MargenSuperior = 5.0!
        Me.StrPanel1.Name = "StrPanel1"
        Me.StrPanel1.Radio = 20.0!
        Me.StrPanel1.RellenarFondo = True
        Me.StrPanel1.Size = New System.Drawing.Size(624, 92)
        Me.StrPanel1.TabIndex = 1
        Me.StrPanel1.Text = Nothing
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.ForeColor = System.Drawing.Color.Blue
        Me.LInfo.Location = New System.Drawing.Point(329, 52)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(285, 33)
        Me.LInfo.TabIndex = 0
        Me.LInfo.Text = ".."
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TEmpresa
        '
        Me.TEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TEmpresa.Location = New System.Drawing.Point(174, 17)
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.Size = New System.Drawing.Size(132, 20)
        Me.TEmpresa.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TEmpresa, "Parámetro:  PocketEmpresa")
        '
        'BComprobar
        '
        Me.BComprobar.BackColor = System.Drawing.SystemColors.Control
        Me.BComprobar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BComprobar.Location = New System.Drawing.Point(331, 17)
        Me.BComprobar.Name = "BComprobar"
        Me.BComprobar.Size = New System.Drawing.Size(144, 23)
        Me.BComprobar.TabIndex = 9
        Me.BComprobar.Text = "Comprobar conexión"
        Me.BComprobar.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(120, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Empresa"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TPassword
        '
        Me.TPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPassword.Location = New System.Drawing.Point(174, 65)
        Me.TPassword.Name = "TPassword"
        Me.TPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(1060)
        Me.TPassword.Size = New System.Drawing.Size(132, 20)
        Me.TPassword.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.TPassword, "Parámetro:  PocketPassword")
        '
        'TUsuario
        '
        Me.TUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUsuario.Location = New System.Drawing.Point(174, 41)
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.Size = New System.Drawing.Size(132, 20)
        Me.TUsuario.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.TUsuario, "Parámetro:  PocketUsuario")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Location = New System.Drawing.Point(107, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Contraseña"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Location = New System.Drawing.Point(125, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Usuario"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'StrPanel2
        '
        Me.StrPanel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanel2.BordeTexto = StrControles.StrPanel.StrBorderStyle.None
        Me.StrPanel2.CentrarTitulo = False
        Me.StrPanel2.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanel2.Controls.Add(Me.TabControl1)
        Me.StrPanel2.Grosor = 1.0!
        Me.StrPanel2.Location = New System.Drawing.Point(4, 106)
        Me.StrPanel2.MargenDerecha = 1.0!
        Me.StrPanel2.MargenInferior = 1.0!
        Me.StrPanel2.MargenIzquierda = 1.0!
        Me.StrPanel2.MargenSuperior = 5.0!
        Me.StrPanel2.Name = "StrPanel2"
        Me.StrPanel2.Radio = 20.0!
        Me.StrPanel2.RellenarFondo = True
        Me.StrPanel2.Size = New System.Drawing.Size(708, 422)
        Me.StrPanel2.TabIndex = 2
        Me.StrPanel2.Text = Nothing
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Location = New System.Drawing.Point(16, 16)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(680, 394)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.TBorrarPedido)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.BBorrarPedidos)
        Me.TabPage1.Controls.Add(Me.GridControl1)
        Me.TabPage1.Controls.Add(Me.BTiposClientes)
        Me.TabPage1.Controls.Add(Me.BPedidosLin)
        Me.TabPage1.Controls.Add(Me.LPedidosLin)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Controls.Add(Me.BPedidos)
        Me.TabPage1.Controls.Add(Me.LPedidos)
        Me.TabPage1.Controls.Add(Me.Label13)
        Me.TabPage1.Controls.Add(Me.BTarifasLin)
        Me.TabPage1.Controls.Add(Me.LTarifasLineas)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.BTarifasLista)
        Me.TabPage1.Controls.Add(Me.LTarifas)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.BClientes)
        Me.TabPage1.Controls.Add(Me.LClientes)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.BArticulos)
        Me.TabPage1.Controls.Add(Me.LArticulos)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.BActualizar)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.BFamilias)
        Me.TabPage1.Controls.Add(Me.LFamilias)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.LTiposClientes)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(672, 368)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Consulta"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(471, 61)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(100, 13)
        Me.Label21.TabIndex = 29
        Me.Label21.Text = "(* para borrar todos)"
        '
        'TBorrarPedido
        '
        Me.TBorrarPedido.Location = New System.Drawing.Point(440, 38)
        Me.TBorrarPedido.Name = "TBorrarPedido"
        Me.TBorrarPedido.Size = New System.Drawing.Size(160, 20)
        Me.TBorrarPedido.TabIndex = 28
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(364, 41)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(70, 13)
        Me.Label20.TabIndex = 27
        Me.Label20.Text = "Borrar pedido"
        '
        'BBorrarPedidos
        '
        Me.BBorrarPedidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BBorrarPedidos.Location = New System.Drawing.Point(606, 36)
        Me.BBorrarPedidos.Name = "BBorrarPedidos"
        Me.BBorrarPedidos.Size = New System.Drawing.Size(47, 23)
        Me.BBorrarPedidos.TabIndex = 26
        Me.BBorrarPedidos.Text = "Borrar"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(312, 96)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(357, 269)
        Me.GridControl1.TabIndex = 9
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        '
        'BTiposClientes
        '
        Me.BTiposClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTiposClientes.Location = New System.Drawing.Point(226, 180)
        Me.BTiposClientes.Name = "BTiposClientes"
        Me.BTiposClientes.Size = New System.Drawing.Size(75, 23)
        Me.BTiposClientes.TabIndex = 13
        Me.BTiposClientes.Text = "Editar"
        '
        'BPedidosLin
        '
        Me.BPedidosLin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPedidosLin.Location = New System.Drawing.Point(226, 292)
        Me.BPedidosLin.Name = "BPedidosLin"
        Me.BPedidosLin.Size = New System.Drawing.Size(75, 23)
        Me.BPedidosLin.TabIndex = 25
        Me.BPedidosLin.Text = "Editar"
        '
        'LPedidosLin
        '
        Me.LPedidosLin.BackColor = System.Drawing.SystemColors.Control
        Me.LPedidosLin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPedidosLin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPedidosLin.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPedidosLin.Location = New System.Drawing.Point(154, 292)
        Me.LPedidosLin.Name = "LPedidosLin"
        Me.LPedidosLin.Size = New System.Drawing.Size(68, 23)
        Me.LPedidosLin.TabIndex = 24
        Me.LPedidosLin.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Location = New System.Drawing.Point(2, 292)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(148, 23)
        Me.Label15.TabIndex = 23
        Me.Label15.Text = "Líneas de pedido"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BPedidos
        '
        Me.BPedidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPedidos.Location = New System.Drawing.Point(226, 264)
        Me.BPedidos.Name = "BPedidos"
        Me.BPedidos.Size = New System.Drawing.Size(75, 23)
        Me.BPedidos.TabIndex = 22
        Me.BPedidos.Text = "Editar"
        '
        'LPedidos
        '
        Me.LPedidos.BackColor = System.Drawing.SystemColors.Control
        Me.LPedidos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPedidos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPedidos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPedidos.Location = New System.Drawing.Point(154, 264)
        Me.LPedidos.Name = "LPedidos"
        Me.LPedidos.Size = New System.Drawing.Size(68, 23)
        Me.LPedidos.TabIndex = 21
        Me.LPedidos.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Location = New System.Drawing.Point(2, 264)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 23)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Cabeceras de pedido"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BTarifasLin
        '
        Me.BTarifasLin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTarifasLin.Location = New System.Drawing.Point(226, 236)
        Me.BTarifasLin.Name = "BTarifasLin"
        Me.BTarifasLin.Size = New System.Drawing.Size(75, 23)
        Me.BTarifasLin.TabIndex = 19
        Me.BTarifasLin.Text = "Editar"
        '
        'LTarifasLineas
        '
        Me.LTarifasLineas.BackColor = System.Drawing.SystemColors.Control
        Me.LTarifasLineas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTarifasLineas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTarifasLineas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTarifasLineas.Location = New System.Drawing.Point(154, 236)
        Me.LTarifasLineas.Name = "LTarifasLineas"
        Me.LTarifasLineas.Size = New System.Drawing.Size(68, 23)
        Me.LTarifasLineas.TabIndex = 18
        Me.LTarifasLineas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(42, 236)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 23)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Líneas de tarifas"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BTarifasLista
        '
        Me.BTarifasLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTarifasLista.Location = New System.Drawing.Point(226, 208)
        Me.BTarifasLista.Name = "BTarifasLista"
        Me.BTarifasLista.Size = New System.Drawing.Size(75, 23)
        Me.BTarifasLista.TabIndex = 16
        Me.BTarifasLista.Text = "Editar"
        '
        'LTarifas
        '
        Me.LTarifas.BackColor = System.Drawing.SystemColors.Control
        Me.LTarifas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTarifas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTarifas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTarifas.Location = New System.Drawing.Point(154, 208)
        Me.LTarifas.Name = "LTarifas"
        Me.LTarifas.Size = New System.Drawing.Size(68, 23)
        Me.LTarifas.TabIndex = 15
        Me.LTarifas.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(42, 208)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(108, 23)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "Tarifas"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BClientes
        '
        Me.BClientes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BClientes.Location = New System.Drawing.Point(226, 152)
        Me.BClientes.Name = "BClientes"
        Me.BClientes.Size = New System.Drawing.Size(75, 23)
        Me.BClientes.TabIndex = 10
        Me.BClientes.Text = "Editar"
        '
        'LClientes
        '
        Me.LClientes.BackColor = System.Drawing.SystemColors.Control
        Me.LClientes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LClientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LClientes.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LClientes.Location = New System.Drawing.Point(154, 152)
        Me.LClientes.Name = "LClientes"
        Me.LClientes.Size = New System.Drawing.Size(68, 23)
        Me.LClientes.TabIndex = 9
        Me.LClientes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Location = New System.Drawing.Point(42, 152)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(108, 23)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Clientes"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BArticulos
        '
        Me.BArticulos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BArticulos.Location = New System.Drawing.Point(226, 124)
        Me.BArticulos.Name = "BArticulos"
        Me.BArticulos.Size = New System.Drawing.Size(75, 23)
        Me.BArticulos.TabIndex = 7
        Me.BArticulos.Text = "Editar"
        '
        'LArticulos
        '
        Me.LArticulos.BackColor = System.Drawing.SystemColors.Control
        Me.LArticulos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArticulos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LArticulos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LArticulos.Location = New System.Drawing.Point(154, 124)
        Me.LArticulos.Name = "LArticulos"
        Me.LArticulos.Size = New System.Drawing.Size(68, 23)
        Me.LArticulos.TabIndex = 6
        Me.LArticulos.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(42, 124)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 23)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Artículos"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BActualizar
        '
        Me.BActualizar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BActualizar.Image = CType(resources.GetObject("BActualizar.Image"), System.Drawing.Image)
        Me.BActualizar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BActualizar.Location = New System.Drawing.Point(12, 36)
        Me.BActualizar.Name = "BActualizar"
        Me.BActualizar.Size = New System.Drawing.Size(128, 24)
        Me.BActualizar.TabIndex = 1
        Me.BActualizar.Text = "Actualizar datos"
        Me.BActualizar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(8, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(460, 23)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "DATOS DISPONIBLES EN EL SERVIDOR DE COMUNICACIONES"
        '
        'BFamilias
        '
        Me.BFamilias.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BFamilias.Location = New System.Drawing.Point(226, 96)
        Me.BFamilias.Name = "BFamilias"
        Me.BFamilias.Size = New System.Drawing.Size(75, 23)
        Me.BFamilias.TabIndex = 4
        Me.BFamilias.Text = "Editar"
        '
        'LFamilias
        '
        Me.LFamilias.BackColor = System.Drawing.SystemColors.Control
        Me.LFamilias.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFamilias.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFamilias.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFamilias.Location = New System.Drawing.Point(154, 96)
        Me.LFamilias.Name = "LFamilias"
        Me.LFamilias.Size = New System.Drawing.Size(68, 23)
        Me.LFamilias.TabIndex = 3
        Me.LFamilias.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(42, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 23)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Familias"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTiposClientes
        '
        Me.LTiposClientes.BackColor = System.Drawing.SystemColors.Control
        Me.LTiposClientes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTiposClientes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTiposClientes.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTiposClientes.Location = New System.Drawing.Point(154, 180)
        Me.LTiposClientes.Name = "LTiposClientes"
        Me.LTiposClientes.Size = New System.Drawing.Size(68, 23)
        Me.LTiposClientes.TabIndex = 12
        Me.LTiposClientes.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Location = New System.Drawing.Point(42, 180)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(108, 23)
        Me.Label19.TabIndex = 11
        Me.Label19.Text = "Tipos de clientes"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.ChUnoaUno)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.GroupBox1)
        Me.TabPage2.Controls.Add(Me.LInfoTraspaso)
        Me.TabPage2.Controls.Add(Me.GrArticulos)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(672, 368)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Enviar"
        '
        'ChUnoaUno
        '
        Me.ChUnoaUno.AutoSize = True
        Me.ChUnoaUno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChUnoaUno.Location = New System.Drawing.Point(11, 25)
        Me.ChUnoaUno.Name = "ChUnoaUno"
        Me.ChUnoaUno.Size = New System.Drawing.Size(157, 17)
        Me.ChUnoaUno.TabIndex = 15
        Me.ChUnoaUno.Text = "Enviar datos de uno en uno"
        Me.ChUnoaUno.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label7.Location = New System.Drawing.Point(8, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(322, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "ENVIAR DATOS AL SERVIDOR DE COMUNICACIONES"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.BTarifas)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.BTarifasEnviar)
        Me.GroupBox2.Controls.Add(Me.TTarifas)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(8, 256)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(396, 72)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Tarifas"
        '
        'BTarifas
        '
        Me.BTarifas.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifas.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifas.Location = New System.Drawing.Point(356, 14)
        Me.BTarifas.Name = "BTarifas"
        Me.BTarifas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifas.Size = New System.Drawing.Size(33, 21)
        Me.BTarifas.TabIndex = 12
        Me.BTarifas.TabStop = False
        Me.BTarifas.Text = "..."
        Me.BTarifas.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(27, 46)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(169, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Todas: %   Varias: Tarifa1;tarifa2..."
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BTarifasEnviar
        '
        Me.BTarifasEnviar.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifasEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTarifasEnviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifasEnviar.Image = CType(resources.GetObject("BTarifasEnviar.Image"), System.Drawing.Image)
        Me.BTarifasEnviar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BTarifasEnviar.Location = New System.Drawing.Point(266, 41)
        Me.BTarifasEnviar.Name = "BTarifasEnviar"
        Me.BTarifasEnviar.Size = New System.Drawing.Size(84, 23)
        Me.BTarifasEnviar.TabIndex = 8
        Me.BTarifasEnviar.Text = "Enviar"
        Me.BTarifasEnviar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BTarifasEnviar.UseVisualStyleBackColor = False
        '
        'TTarifas
        '
        Me.TTarifas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTarifas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TTarifas.Location = New System.Drawing.Point(110, 15)
        Me.TTarifas.Name = "TTarifas"
        Me.TTarifas.Size = New System.Drawing.Size(240, 20)
        Me.TTarifas.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TTarifas, "Parámetro:  PocketServidor")
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(28, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 3
        Me.Label17.Text = "Tarifas"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BTipoCliente)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.BClientesEnviar)
        Me.GroupBox1.Controls.Add(Me.TTipoCliente)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(8, 172)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(396, 76)
        Me.GroupBox1.TabIndex = 12
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Clientes"
        '
        'BTipoCliente
        '
        Me.BTipoCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoCliente.Location = New System.Drawing.Point(356, 17)
        Me.BTipoCliente.Name = "BTipoCliente"
        Me.BTipoCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoCliente.Size = New System.Drawing.Size(33, 21)
        Me.BTipoCliente.TabIndex = 11
        Me.BTipoCliente.TabStop = False
        Me.BTipoCliente.Text = "..."
        Me.BTipoCliente.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(28, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(100, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Varios: tipo1;tipo2..."
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BClientesEnviar
        '
        Me.BClientesEnviar.BackColor = System.Drawing.SystemColors.Control
        Me.BClientesEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BClientesEnviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BClientesEnviar.Image = CType(resources.GetObject("BClientesEnviar.Image"), System.Drawing.Image)
        Me.BClientesEnviar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BClientesEnviar.Location = New System.Drawing.Point(266, 44)
        Me.BClientesEnviar.Name = "BClientesEnviar"
        Me.BClientesEnviar.Size = New System.Drawing.Size(84, 23)
        Me.BClientesEnviar.TabIndex = 8
        Me.BClientesEnviar.Text = "Enviar"
        Me.BClientesEnviar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BClientesEnviar.UseVisualStyleBackColor = False
        '
        'TTipoCliente
        '
        Me.TTipoCliente.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTipoCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TTipoCliente.Location = New System.Drawing.Point(110, 18)
        Me.TTipoCliente.Name = "TTipoCliente"
        Me.TTipoCliente.Size = New System.Drawing.Size(240, 20)
        Me.TTipoCliente.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TTipoCliente, "Parámetro:  PocketServidor")
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(27, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Tipo de cliente"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LInfoTraspaso
        '
        Me.LInfoTraspaso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfoTraspaso.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LInfoTraspaso.ForeColor = System.Drawing.Color.Blue
        Me.LInfoTraspaso.Location = New System.Drawing.Point(428, 12)
        Me.LInfoTraspaso.Name = "LInfoTraspaso"
        Me.LInfoTraspaso.Size = New System.Drawing.Size(236, 338)
        Me.LInfoTraspaso.TabIndex = 11
        Me.LInfoTraspaso.Text = ".."
        Me.LInfoTraspaso.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GrArticulos
        '
        Me.GrArticulos.Controls.Add(Me.BArtEnviar)
        Me.GrArticulos.Controls.Add(Me.TArtTarifa)
        Me.GrArticulos.Controls.Add(Me.LArtTarifa)
        Me.GrArticulos.Controls.Add(Me.RaArtTarifa)
        Me.GrArticulos.Controls.Add(Me.RaArtMarcados)
        Me.GrArticulos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrArticulos.Location = New System.Drawing.Point(8, 48)
        Me.GrArticulos.Name = "GrArticulos"
        Me.GrArticulos.Size = New System.Drawing.Size(396, 116)
        Me.GrArticulos.TabIndex = 0
        Me.GrArticulos.TabStop = False
        Me.GrArticulos.Text = "Artículos y familias"
        '
        'BArtEnviar
        '
        Me.BArtEnviar.BackColor = System.Drawing.SystemColors.Control
        Me.BArtEnviar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BArtEnviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArtEnviar.Image = CType(resources.GetObject("BArtEnviar.Image"), System.Drawing.Image)
        Me.BArtEnviar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BArtEnviar.Location = New System.Drawing.Point(266, 82)
        Me.BArtEnviar.Name = "BArtEnviar"
        Me.BArtEnviar.Size = New System.Drawing.Size(84, 23)
        Me.BArtEnviar.TabIndex = 8
        Me.BArtEnviar.Text = "Enviar"
        Me.BArtEnviar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BArtEnviar.UseVisualStyleBackColor = False
        '
        'TArtTarifa
        '
        Me.TArtTarifa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TArtTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TArtTarifa.Location = New System.Drawing.Point(281, 52)
        Me.TArtTarifa.Name = "TArtTarifa"
        Me.TArtTarifa.Size = New System.Drawing.Size(69, 20)
        Me.TArtTarifa.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TArtTarifa, "Para usar varias tarifas separar con ;")
        Me.TArtTarifa.Visible = False
        '
        'LArtTarifa
        '
        Me.LArtTarifa.AutoSize = True
        Me.LArtTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.LArtTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LArtTarifa.Location = New System.Drawing.Point(236, 54)
        Me.LArtTarifa.Name = "LArtTarifa"
        Me.LArtTarifa.Size = New System.Drawing.Size(39, 13)
        Me.LArtTarifa.TabIndex = 3
        Me.LArtTarifa.Text = "Tarifas"
        Me.LArtTarifa.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LArtTarifa.Visible = False
        '
        'RaArtTarifa
        '
        Me.RaArtTarifa.AutoSize = True
        Me.RaArtTarifa.Checked = True
        Me.RaArtTarifa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaArtTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaArtTarifa.Location = New System.Drawing.Point(12, 52)
        Me.RaArtTarifa.Name = "RaArtTarifa"
        Me.RaArtTarifa.Size = New System.Drawing.Size(203, 17)
        Me.RaArtTarifa.TabIndex = 1
        Me.RaArtTarifa.TabStop = True
        Me.RaArtTarifa.Text = "Enviar los artículos de una tarifa dada"
        '
        'RaArtMarcados
        '
        Me.RaArtMarcados.AutoSize = True
        Me.RaArtMarcados.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaArtMarcados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaArtMarcados.Location = New System.Drawing.Point(12, 20)
        Me.RaArtMarcados.Name = "RaArtMarcados"
        Me.RaArtMarcados.Size = New System.Drawing.Size(287, 17)
        Me.RaArtMarcados.TabIndex = 0
        Me.RaArtMarcados.Text = "Enviar los marcados para pocket en la ficha del artículo"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.BLimpiarLista)
        Me.TabPage3.Controls.Add(Me.GrPedidos)
        Me.TabPage3.Controls.Add(Me.ListInfoPedidos)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(672, 368)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Recibir"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(8, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(404, 23)
        Me.Label12.TabIndex = 15
        Me.Label12.Text = "RECIBIR DATOS DESDE EL SERVIDOR DE COMUNICACIONES"
        '
        'BLimpiarLista
        '
        Me.BLimpiarLista.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BLimpiarLista.BackColor = System.Drawing.SystemColors.Control
        Me.BLimpiarLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BLimpiarLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLimpiarLista.Image = CType(resources.GetObject("BLimpiarLista.Image"), System.Drawing.Image)
        Me.BLimpiarLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BLimpiarLista.Location = New System.Drawing.Point(576, 124)
        Me.BLimpiarLista.Name = "BLimpiarLista"
        Me.BLimpiarLista.Size = New System.Drawing.Size(88, 28)
        Me.BLimpiarLista.TabIndex = 10
        Me.BLimpiarLista.Text = "Limpiar lista"
        Me.BLimpiarLista.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BLimpiarLista.UseVisualStyleBackColor = False
        Me.BLimpiarLista.Visible = False
        '
        'GrPedidos
        '
        Me.GrPedidos.Controls.Add(Me.ChSustituirPrecios)
        Me.GrPedidos.Controls.Add(Me.BDescargarPedidos)
        Me.GrPedidos.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrPedidos.Location = New System.Drawing.Point(8, 44)
        Me.GrPedidos.Name = "GrPedidos"
        Me.GrPedidos.Size = New System.Drawing.Size(396, 80)
        Me.GrPedidos.TabIndex = 1
        Me.GrPedidos.TabStop = False
        Me.GrPedidos.Text = "Importar pedidos desde el servidor de comunicaciones"
        '
        'ChSustituirPrecios
        '
        Me.ChSustituirPrecios.AutoSize = True
        Me.ChSustituirPrecios.Checked = True
        Me.ChSustituirPrecios.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChSustituirPrecios.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSustituirPrecios.Location = New System.Drawing.Point(21, 47)
        Me.ChSustituirPrecios.Name = "ChSustituirPrecios"
        Me.ChSustituirPrecios.Size = New System.Drawing.Size(177, 17)
        Me.ChSustituirPrecios.TabIndex = 9
        Me.ChSustituirPrecios.Text = "Sustituir precios por los vigentes"
        Me.ChSustituirPrecios.UseVisualStyleBackColor = True
        '
        'BDescargarPedidos
        '
        Me.BDescargarPedidos.BackColor = System.Drawing.SystemColors.Control
        Me.BDescargarPedidos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BDescargarPedidos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDescargarPedidos.Image = CType(resources.GetObject("BDescargarPedidos.Image"), System.Drawing.Image)
        Me.BDescargarPedidos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BDescargarPedidos.Location = New System.Drawing.Point(248, 40)
        Me.BDescargarPedidos.Name = "BDescargarPedidos"
        Me.BDescargarPedidos.Size = New System.Drawing.Size(136, 28)
        Me.BDescargarPedidos.TabIndex = 8
        Me.BDescargarPedidos.Text = "Descargar pedidos"
        Me.BDescargarPedidos.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BDescargarPedidos.UseVisualStyleBackColor = False
        '
        'ListInfoPedidos
        '
        Me.ListInfoPedidos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListInfoPedidos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListInfoPedidos.Location = New System.Drawing.Point(8, 156)
        Me.ListInfoPedidos.Name = "ListInfoPedidos"
        Me.ListInfoPedidos.Size = New System.Drawing.Size(660, 197)
        Me.ListInfoPedidos.TabIndex = 9
        Me.ListInfoPedidos.Visible = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(640, 8)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(68, 40)
        Me.BCerrar.TabIndex = 8
        Me.BCerrar.Text = "Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FPocketPc
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(716, 534)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.StrPanel2)
        Me.Controls.Add(Me.StrPanel1)
        Me.Name = "FPocketPc"
        Me.Text = "Pocket-Pc"
        Me.StrPanel1.ResumeLayout(False)
        Me.StrPanel1.PerformLayout()
        Me.StrPanel2.ResumeLayout(False)
        Me.StrPanel2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrArticulos.ResumeLayout(False)
        Me.GrArticulos.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GrPedidos.ResumeLayout(False)
        Me.GrPedidos.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents StrPanel1 As StrControles.StrPanel
    Friend WithEvents StrPanel2 As StrControles.StrPanel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BComprobar As System.Windows.Forms.Button
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents TEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LFamilias As System.Windows.Forms.Label
    Friend WithEvents BFamilias As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BActualizar As System.Windows.Forms.Button
    Friend WithEvents BArticulos As System.Windows.Forms.Button
    Friend WithEvents LArticulos As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BClientes As System.Windows.Forms.Button
    Friend WithEvents LClientes As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BTarifasLista As System.Windows.Forms.Button
    Friend WithEvents LTarifas As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GrArticulos As System.Windows.Forms.GroupBox
    Friend WithEvents RaArtMarcados As System.Windows.Forms.RadioButton
    Friend WithEvents RaArtTarifa As System.Windows.Forms.RadioButton
    Friend WithEvents TArtTarifa As System.Windows.Forms.TextBox
    Friend WithEvents LArtTarifa As System.Windows.Forms.Label
    Friend WithEvents BArtEnviar As System.Windows.Forms.Button
    Friend WithEvents LInfoTraspaso As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TTipoCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents BTarifasEnviar As System.Windows.Forms.Button
    Friend WithEvents TTarifas As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents BClientesEnviar As System.Windows.Forms.Button
    Friend WithEvents LTarifasLineas As System.Windows.Forms.Label
    Friend WithEvents LPedidosLin As System.Windows.Forms.Label
    Friend WithEvents LPedidos As System.Windows.Forms.Label
    Friend WithEvents BPedidosLin As System.Windows.Forms.Button
    Friend WithEvents BPedidos As System.Windows.Forms.Button
    Friend WithEvents BTarifasLin As System.Windows.Forms.Button
    Friend WithEvents GrPedidos As System.Windows.Forms.GroupBox
    Friend WithEvents BDescargarPedidos As System.Windows.Forms.Button
    Friend WithEvents ListInfoPedidos As System.Windows.Forms.ListBox
    Friend WithEvents BLimpiarLista As System.Windows.Forms.Button
    Friend WithEvents BTiposClientes As System.Windows.Forms.Button
    Friend WithEvents LTiposClientes As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ChSustituirPrecios As System.Windows.Forms.CheckBox
    Friend WithEvents ChUnoaUno As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BBorrarPedidos As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TBorrarPedido As System.Windows.Forms.TextBox
    Public WithEvents BTipoCliente As Button
    Public WithEvents BTarifas As Button
    Friend WithEvents Label12 As Label
End Class
End Namespace
