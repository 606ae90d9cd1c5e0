Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FRecepcionar
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRecepcionar))
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabOrigen = New System.Windows.Forms.TabPage()
        Me.TDelegacion = New System.Windows.Forms.TextBox()
        Me.LDelegacion = New System.Windows.Forms.Label()
        Me.PictF4b = New System.Windows.Forms.PictureBox()
        Me.PictF4a = New System.Windows.Forms.PictureBox()
        Me.RaNoHayPedidoPrevio = New System.Windows.Forms.RadioButton()
        Me.RaPedidoPrevio = New System.Windows.Forms.RadioButton()
        Me.TabC2 = New System.Windows.Forms.TabControl()
        Me.TabPedido = New System.Windows.Forms.TabPage()
        Me.LPedidoProveedor = New System.Windows.Forms.Label()
        Me.GrListaPedidos = New System.Windows.Forms.GroupBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GridPedidos = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BProveedor = New System.Windows.Forms.Button()
        Me.BTipoProv = New System.Windows.Forms.Button()
        Me.TProveedor = New System.Windows.Forms.TextBox()
        Me.TTipoProv = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BRehacerLista = New System.Windows.Forms.Button()
        Me.TabProveedor = New System.Windows.Forms.TabPage()
        Me.LOrigenTipoTercero = New System.Windows.Forms.Label()
        Me.LOrigenCentroNombre = New System.Windows.Forms.Label()
        Me.BOrigenCentro = New System.Windows.Forms.Button()
        Me.TOrigenCentro = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LOrigenTipoTerceroNombre = New System.Windows.Forms.Label()
        Me.BOrigenTipoTercero = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LOrigenTerceroNombre = New System.Windows.Forms.Label()
        Me.BOrigenTercero = New System.Windows.Forms.Button()
        Me.TOrigenTercero = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabDatos = New System.Windows.Forms.TabPage()
        Me.GrEstado = New System.Windows.Forms.GroupBox()
        Me.RaOtros = New System.Windows.Forms.RadioButton()
        Me.RaCongelado = New System.Windows.Forms.RadioButton()
        Me.RaFresco = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.BReferencia = New System.Windows.Forms.Button()
        Me.TReferencia = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.BFecha = New System.Windows.Forms.Button()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GrDepositoOrigen = New System.Windows.Forms.GroupBox()
        Me.BDepositoOrigen = New System.Windows.Forms.Button()
        Me.LDepositoOrigenNombre = New System.Windows.Forms.Label()
        Me.LDepositoOrigen = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.BDepartamento = New System.Windows.Forms.Button()
        Me.LDepartamentoNombre = New System.Windows.Forms.Label()
        Me.LDepartamento = New System.Windows.Forms.Label()
        Me.GrClienteInterno = New System.Windows.Forms.GroupBox()
        Me.BClienteInterno = New System.Windows.Forms.Button()
        Me.LClienteInternoNombre = New System.Windows.Forms.Label()
        Me.LClienteInterno = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BObservacion = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CoUbica = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BParte = New System.Windows.Forms.Button()
        Me.TParte = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FrProd = New System.Windows.Forms.GroupBox()
        Me.LChDespiece = New System.Windows.Forms.Label()
        Me.BLote = New System.Windows.Forms.Button()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.FrPartida = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.CoPartida = New System.Windows.Forms.ComboBox()
        Me.TabR = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LCodigoProveedor = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LNombreProveedor = New System.Windows.Forms.Label()
        Me.LTipoProveedor = New System.Windows.Forms.Label()
        Me.LCentroProveedor = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.TSL_Info = New System.Windows.Forms.ToolStripStatusLabel()
        Me.BAnterior = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BSiguiente = New System.Windows.Forms.Button()
        Me.TabC.SuspendLayout()
        Me.TabOrigen.SuspendLayout()
        CType(Me.PictF4b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF4a, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabC2.SuspendLayout()
        Me.TabPedido.SuspendLayout()
        Me.GrListaPedidos.SuspendLayout()
        CType(Me.GridPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabProveedor.SuspendLayout()
        Me.TabDatos.SuspendLayout()
        Me.GrEstado.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GrDepositoOrigen.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GrClienteInterno.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FrProd.SuspendLayout()
        Me.FrPartida.SuspendLayout()
        Me.TabR.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabOrigen)
        Me.TabC.Controls.Add(Me.TabDatos)
        Me.TabC.Location = New System.Drawing.Point(5, 50)
        Me.TabC.Margin = New System.Windows.Forms.Padding(4)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(794, 452)
        Me.TabC.TabIndex = 0
        Me.TabC.TabStop = False
        '
        'TabOrigen
        '
        Me.TabOrigen.Controls.Add(Me.TDelegacion)
        Me.TabOrigen.Controls.Add(Me.LDelegacion)
        Me.TabOrigen.Controls.Add(Me.PictF4b)
        Me.TabOrigen.Controls.Add(Me.PictF4a)
        Me.TabOrigen.Controls.Add(Me.RaNoHayPedidoPrevio)
        Me.TabOrigen.Controls.Add(Me.RaPedidoPrevio)
        Me.TabOrigen.Controls.Add(Me.TabC2)
        Me.TabOrigen.Location = New System.Drawing.Point(4, 25)
        Me.TabOrigen.Margin = New System.Windows.Forms.Padding(4)
        Me.TabOrigen.Name = "TabOrigen"
        Me.TabOrigen.Padding = New System.Windows.Forms.Padding(4)
        Me.TabOrigen.Size = New System.Drawing.Size(786, 423)
        Me.TabOrigen.TabIndex = 0
        Me.TabOrigen.Text = "ORIGEN"
        Me.TabOrigen.UseVisualStyleBackColor = True
        '
        'TDelegacion
        '
        Me.TDelegacion.AcceptsReturn = True
        Me.TDelegacion.BackColor = System.Drawing.SystemColors.Window
        Me.TDelegacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelegacion.Enabled = False
        Me.TDelegacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelegacion.Location = New System.Drawing.Point(90, 10)
        Me.TDelegacion.MaxLength = 0
        Me.TDelegacion.Name = "TDelegacion"
        Me.TDelegacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelegacion.Size = New System.Drawing.Size(40, 23)
        Me.TDelegacion.TabIndex = 20
        '
        'LDelegacion
        '
        Me.LDelegacion.AutoSize = True
        Me.LDelegacion.BackColor = System.Drawing.Color.Transparent
        Me.LDelegacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDelegacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDelegacion.Location = New System.Drawing.Point(5, 13)
        Me.LDelegacion.Name = "LDelegacion"
        Me.LDelegacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDelegacion.Size = New System.Drawing.Size(79, 17)
        Me.LDelegacion.TabIndex = 19
        Me.LDelegacion.Text = "Delegación"
        '
        'PictF4b
        '
        Me.PictF4b.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF4b.Image = CType(resources.GetObject("PictF4b.Image"), System.Drawing.Image)
        Me.PictF4b.Location = New System.Drawing.Point(495, 9)
        Me.PictF4b.Name = "PictF4b"
        Me.PictF4b.Size = New System.Drawing.Size(24, 24)
        Me.PictF4b.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF4b.TabIndex = 18
        Me.PictF4b.TabStop = False
        '
        'PictF4a
        '
        Me.PictF4a.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF4a.Image = CType(resources.GetObject("PictF4a.Image"), System.Drawing.Image)
        Me.PictF4a.Location = New System.Drawing.Point(269, 9)
        Me.PictF4a.Name = "PictF4a"
        Me.PictF4a.Size = New System.Drawing.Size(24, 24)
        Me.PictF4a.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF4a.TabIndex = 17
        Me.PictF4a.TabStop = False
        Me.PictF4a.Visible = False
        '
        'RaNoHayPedidoPrevio
        '
        Me.RaNoHayPedidoPrevio.AutoSize = True
        Me.RaNoHayPedidoPrevio.Location = New System.Drawing.Point(527, 11)
        Me.RaNoHayPedidoPrevio.Margin = New System.Windows.Forms.Padding(4)
        Me.RaNoHayPedidoPrevio.Name = "RaNoHayPedidoPrevio"
        Me.RaNoHayPedidoPrevio.Size = New System.Drawing.Size(161, 21)
        Me.RaNoHayPedidoPrevio.TabIndex = 2
        Me.RaNoHayPedidoPrevio.Text = "No hay pedido previo"
        Me.RaNoHayPedidoPrevio.UseVisualStyleBackColor = True
        '
        'RaPedidoPrevio
        '
        Me.RaPedidoPrevio.AutoSize = True
        Me.RaPedidoPrevio.Checked = True
        Me.RaPedidoPrevio.Location = New System.Drawing.Point(300, 11)
        Me.RaPedidoPrevio.Margin = New System.Windows.Forms.Padding(4)
        Me.RaPedidoPrevio.Name = "RaPedidoPrevio"
        Me.RaPedidoPrevio.Size = New System.Drawing.Size(141, 21)
        Me.RaPedidoPrevio.TabIndex = 0
        Me.RaPedidoPrevio.TabStop = True
        Me.RaPedidoPrevio.Text = "Hay pedido previo"
        Me.RaPedidoPrevio.UseVisualStyleBackColor = True
        '
        'TabC2
        '
        Me.TabC2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC2.Controls.Add(Me.TabPedido)
        Me.TabC2.Controls.Add(Me.TabProveedor)
        Me.TabC2.Location = New System.Drawing.Point(8, 41)
        Me.TabC2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabC2.Name = "TabC2"
        Me.TabC2.SelectedIndex = 0
        Me.TabC2.Size = New System.Drawing.Size(767, 374)
        Me.TabC2.TabIndex = 0
        Me.TabC2.TabStop = False
        '
        'TabPedido
        '
        Me.TabPedido.Controls.Add(Me.LPedidoProveedor)
        Me.TabPedido.Controls.Add(Me.GrListaPedidos)
        Me.TabPedido.Location = New System.Drawing.Point(4, 25)
        Me.TabPedido.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPedido.Name = "TabPedido"
        Me.TabPedido.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPedido.Size = New System.Drawing.Size(759, 345)
        Me.TabPedido.TabIndex = 0
        Me.TabPedido.Text = "CON PEDIDO PREVIO"
        Me.TabPedido.UseVisualStyleBackColor = True
        '
        'LPedidoProveedor
        '
        Me.LPedidoProveedor.AutoSize = True
        Me.LPedidoProveedor.BackColor = System.Drawing.Color.Transparent
        Me.LPedidoProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPedidoProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPedidoProveedor.ForeColor = System.Drawing.Color.Red
        Me.LPedidoProveedor.Location = New System.Drawing.Point(14, 313)
        Me.LPedidoProveedor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LPedidoProveedor.Name = "LPedidoProveedor"
        Me.LPedidoProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPedidoProveedor.Size = New System.Drawing.Size(284, 17)
        Me.LPedidoProveedor.TabIndex = 9
        Me.LPedidoProveedor.Text = "Seleccione el pedido a recepcionar...."
        '
        'GrListaPedidos
        '
        Me.GrListaPedidos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrListaPedidos.Controls.Add(Me.TSerie)
        Me.GrListaPedidos.Controls.Add(Me.Label1)
        Me.GrListaPedidos.Controls.Add(Me.GridPedidos)
        Me.GrListaPedidos.Controls.Add(Me.BProveedor)
        Me.GrListaPedidos.Controls.Add(Me.BTipoProv)
        Me.GrListaPedidos.Controls.Add(Me.TProveedor)
        Me.GrListaPedidos.Controls.Add(Me.TTipoProv)
        Me.GrListaPedidos.Controls.Add(Me.Label6)
        Me.GrListaPedidos.Controls.Add(Me.Label3)
        Me.GrListaPedidos.Controls.Add(Me.BRehacerLista)
        Me.GrListaPedidos.Location = New System.Drawing.Point(3, 3)
        Me.GrListaPedidos.Name = "GrListaPedidos"
        Me.GrListaPedidos.Size = New System.Drawing.Size(753, 310)
        Me.GrListaPedidos.TabIndex = 10
        Me.GrListaPedidos.TabStop = False
        Me.GrListaPedidos.Text = "Lista de pedidos pendientes de recepcionar"
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(679, 23)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(39, 23)
        Me.TSerie.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(636, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Serie"
        '
        'GridPedidos
        '
        Me.GridPedidos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridPedidos.Location = New System.Drawing.Point(1, 52)
        Me.GridPedidos.MainView = Me.GridView1
        Me.GridPedidos.Name = "GridPedidos"
        Me.GridPedidos.Size = New System.Drawing.Size(747, 252)
        Me.GridPedidos.TabIndex = 7
        Me.GridPedidos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridPedidos
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'BProveedor
        '
        Me.BProveedor.Location = New System.Drawing.Point(582, 23)
        Me.BProveedor.Name = "BProveedor"
        Me.BProveedor.Size = New System.Drawing.Size(42, 23)
        Me.BProveedor.TabIndex = 6
        Me.BProveedor.TabStop = False
        Me.BProveedor.Text = "..."
        Me.BProveedor.UseVisualStyleBackColor = True
        '
        'BTipoProv
        '
        Me.BTipoProv.Location = New System.Drawing.Point(361, 23)
        Me.BTipoProv.Name = "BTipoProv"
        Me.BTipoProv.Size = New System.Drawing.Size(42, 23)
        Me.BTipoProv.TabIndex = 3
        Me.BTipoProv.TabStop = False
        Me.BTipoProv.Text = "..."
        Me.BTipoProv.UseVisualStyleBackColor = True
        '
        'TProveedor
        '
        Me.TProveedor.AcceptsReturn = True
        Me.TProveedor.BackColor = System.Drawing.SystemColors.Window
        Me.TProveedor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TProveedor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TProveedor.Location = New System.Drawing.Point(492, 23)
        Me.TProveedor.MaxLength = 0
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TProveedor.Size = New System.Drawing.Size(89, 23)
        Me.TProveedor.TabIndex = 5
        '
        'TTipoProv
        '
        Me.TTipoProv.AcceptsReturn = True
        Me.TTipoProv.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoProv.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoProv.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoProv.Location = New System.Drawing.Point(295, 23)
        Me.TTipoProv.MaxLength = 0
        Me.TTipoProv.Name = "TTipoProv"
        Me.TTipoProv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoProv.Size = New System.Drawing.Size(65, 23)
        Me.TTipoProv.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(412, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(74, 17)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Proveedor"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(168, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(125, 17)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Tipo de proveedor"
        '
        'BRehacerLista
        '
        Me.BRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.BRehacerLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRehacerLista.Location = New System.Drawing.Point(9, 19)
        Me.BRehacerLista.Margin = New System.Windows.Forms.Padding(4)
        Me.BRehacerLista.Name = "BRehacerLista"
        Me.BRehacerLista.Size = New System.Drawing.Size(147, 28)
        Me.BRehacerLista.TabIndex = 0
        Me.BRehacerLista.TabStop = False
        Me.BRehacerLista.Text = "(F5) Rehacer lista"
        Me.BRehacerLista.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BRehacerLista.UseVisualStyleBackColor = True
        '
        'TabProveedor
        '
        Me.TabProveedor.Controls.Add(Me.LOrigenTipoTercero)
        Me.TabProveedor.Controls.Add(Me.LOrigenCentroNombre)
        Me.TabProveedor.Controls.Add(Me.BOrigenCentro)
        Me.TabProveedor.Controls.Add(Me.TOrigenCentro)
        Me.TabProveedor.Controls.Add(Me.Label12)
        Me.TabProveedor.Controls.Add(Me.LOrigenTipoTerceroNombre)
        Me.TabProveedor.Controls.Add(Me.BOrigenTipoTercero)
        Me.TabProveedor.Controls.Add(Me.Label10)
        Me.TabProveedor.Controls.Add(Me.LOrigenTerceroNombre)
        Me.TabProveedor.Controls.Add(Me.BOrigenTercero)
        Me.TabProveedor.Controls.Add(Me.TOrigenTercero)
        Me.TabProveedor.Controls.Add(Me.Label9)
        Me.TabProveedor.Location = New System.Drawing.Point(4, 25)
        Me.TabProveedor.Margin = New System.Windows.Forms.Padding(4)
        Me.TabProveedor.Name = "TabProveedor"
        Me.TabProveedor.Padding = New System.Windows.Forms.Padding(4)
        Me.TabProveedor.Size = New System.Drawing.Size(759, 345)
        Me.TabProveedor.TabIndex = 1
        Me.TabProveedor.Text = "SIN PEDIDO PREVIO"
        Me.TabProveedor.UseVisualStyleBackColor = True
        '
        'LOrigenTipoTercero
        '
        Me.LOrigenTipoTercero.BackColor = System.Drawing.Color.Transparent
        Me.LOrigenTipoTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LOrigenTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LOrigenTipoTercero.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOrigenTipoTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LOrigenTipoTercero.Location = New System.Drawing.Point(232, 32)
        Me.LOrigenTipoTercero.Name = "LOrigenTipoTercero"
        Me.LOrigenTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LOrigenTipoTercero.Size = New System.Drawing.Size(60, 23)
        Me.LOrigenTipoTercero.TabIndex = 37
        '
        'LOrigenCentroNombre
        '
        Me.LOrigenCentroNombre.AutoSize = True
        Me.LOrigenCentroNombre.BackColor = System.Drawing.Color.Transparent
        Me.LOrigenCentroNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LOrigenCentroNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LOrigenCentroNombre.Location = New System.Drawing.Point(342, 91)
        Me.LOrigenCentroNombre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LOrigenCentroNombre.Name = "LOrigenCentroNombre"
        Me.LOrigenCentroNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LOrigenCentroNombre.Size = New System.Drawing.Size(16, 17)
        Me.LOrigenCentroNombre.TabIndex = 36
        Me.LOrigenCentroNombre.Text = ".."
        '
        'BOrigenCentro
        '
        Me.BOrigenCentro.Location = New System.Drawing.Point(294, 88)
        Me.BOrigenCentro.Name = "BOrigenCentro"
        Me.BOrigenCentro.Size = New System.Drawing.Size(42, 23)
        Me.BOrigenCentro.TabIndex = 35
        Me.BOrigenCentro.TabStop = False
        Me.BOrigenCentro.Text = "..."
        Me.BOrigenCentro.UseVisualStyleBackColor = True
        '
        'TOrigenCentro
        '
        Me.TOrigenCentro.AcceptsReturn = True
        Me.TOrigenCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TOrigenCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TOrigenCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TOrigenCentro.Location = New System.Drawing.Point(232, 88)
        Me.TOrigenCentro.Margin = New System.Windows.Forms.Padding(4)
        Me.TOrigenCentro.MaxLength = 0
        Me.TOrigenCentro.Name = "TOrigenCentro"
        Me.TOrigenCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TOrigenCentro.Size = New System.Drawing.Size(60, 23)
        Me.TOrigenCentro.TabIndex = 33
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(50, 91)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(158, 17)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "CENTRO PROVEEDOR"
        '
        'LOrigenTipoTerceroNombre
        '
        Me.LOrigenTipoTerceroNombre.AutoSize = True
        Me.LOrigenTipoTerceroNombre.BackColor = System.Drawing.Color.Transparent
        Me.LOrigenTipoTerceroNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LOrigenTipoTerceroNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LOrigenTipoTerceroNombre.Location = New System.Drawing.Point(342, 35)
        Me.LOrigenTipoTerceroNombre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LOrigenTipoTerceroNombre.Name = "LOrigenTipoTerceroNombre"
        Me.LOrigenTipoTerceroNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LOrigenTipoTerceroNombre.Size = New System.Drawing.Size(16, 17)
        Me.LOrigenTipoTerceroNombre.TabIndex = 32
        Me.LOrigenTipoTerceroNombre.Text = ".."
        '
        'BOrigenTipoTercero
        '
        Me.BOrigenTipoTercero.Location = New System.Drawing.Point(294, 32)
        Me.BOrigenTipoTercero.Name = "BOrigenTipoTercero"
        Me.BOrigenTipoTercero.Size = New System.Drawing.Size(42, 23)
        Me.BOrigenTipoTercero.TabIndex = 31
        Me.BOrigenTipoTercero.TabStop = False
        Me.BOrigenTipoTercero.Text = "..."
        Me.BOrigenTipoTercero.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(50, 35)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(132, 17)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "TIPO PROVEEDOR"
        '
        'LOrigenTerceroNombre
        '
        Me.LOrigenTerceroNombre.AutoSize = True
        Me.LOrigenTerceroNombre.BackColor = System.Drawing.Color.Transparent
        Me.LOrigenTerceroNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LOrigenTerceroNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LOrigenTerceroNombre.Location = New System.Drawing.Point(342, 60)
        Me.LOrigenTerceroNombre.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LOrigenTerceroNombre.Name = "LOrigenTerceroNombre"
        Me.LOrigenTerceroNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LOrigenTerceroNombre.Size = New System.Drawing.Size(16, 17)
        Me.LOrigenTerceroNombre.TabIndex = 28
        Me.LOrigenTerceroNombre.Text = ".."
        '
        'BOrigenTercero
        '
        Me.BOrigenTercero.Location = New System.Drawing.Point(294, 60)
        Me.BOrigenTercero.Name = "BOrigenTercero"
        Me.BOrigenTercero.Size = New System.Drawing.Size(42, 23)
        Me.BOrigenTercero.TabIndex = 27
        Me.BOrigenTercero.TabStop = False
        Me.BOrigenTercero.Text = "..."
        Me.BOrigenTercero.UseVisualStyleBackColor = True
        '
        'TOrigenTercero
        '
        Me.TOrigenTercero.AcceptsReturn = True
        Me.TOrigenTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TOrigenTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TOrigenTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TOrigenTercero.Location = New System.Drawing.Point(191, 60)
        Me.TOrigenTercero.Margin = New System.Windows.Forms.Padding(4)
        Me.TOrigenTercero.MaxLength = 0
        Me.TOrigenTercero.Name = "TOrigenTercero"
        Me.TOrigenTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TOrigenTercero.Size = New System.Drawing.Size(101, 23)
        Me.TOrigenTercero.TabIndex = 25
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(50, 63)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(96, 17)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "PROVEEDOR"
        '
        'TabDatos
        '
        Me.TabDatos.Controls.Add(Me.GrEstado)
        Me.TabDatos.Controls.Add(Me.GroupBox7)
        Me.TabDatos.Controls.Add(Me.GrDepositoOrigen)
        Me.TabDatos.Controls.Add(Me.GroupBox5)
        Me.TabDatos.Controls.Add(Me.GrClienteInterno)
        Me.TabDatos.Controls.Add(Me.GroupBox3)
        Me.TabDatos.Controls.Add(Me.GroupBox2)
        Me.TabDatos.Controls.Add(Me.GroupBox1)
        Me.TabDatos.Controls.Add(Me.FrProd)
        Me.TabDatos.Controls.Add(Me.FrPartida)
        Me.TabDatos.Location = New System.Drawing.Point(4, 25)
        Me.TabDatos.Margin = New System.Windows.Forms.Padding(4)
        Me.TabDatos.Name = "TabDatos"
        Me.TabDatos.Padding = New System.Windows.Forms.Padding(4)
        Me.TabDatos.Size = New System.Drawing.Size(786, 423)
        Me.TabDatos.TabIndex = 1
        Me.TabDatos.Text = "DATOS"
        Me.TabDatos.UseVisualStyleBackColor = True
        '
        'GrEstado
        '
        Me.GrEstado.BackColor = System.Drawing.Color.Transparent
        Me.GrEstado.Controls.Add(Me.RaOtros)
        Me.GrEstado.Controls.Add(Me.RaCongelado)
        Me.GrEstado.Controls.Add(Me.RaFresco)
        Me.GrEstado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrEstado.Location = New System.Drawing.Point(430, 353)
        Me.GrEstado.Name = "GrEstado"
        Me.GrEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrEstado.Size = New System.Drawing.Size(346, 59)
        Me.GrEstado.TabIndex = 2
        Me.GrEstado.TabStop = False
        Me.GrEstado.Text = "ESTADO"
        '
        'RaOtros
        '
        Me.RaOtros.AutoSize = True
        Me.RaOtros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaOtros.Location = New System.Drawing.Point(229, 22)
        Me.RaOtros.Name = "RaOtros"
        Me.RaOtros.Size = New System.Drawing.Size(67, 21)
        Me.RaOtros.TabIndex = 2
        Me.RaOtros.Text = "OTRO"
        Me.RaOtros.UseVisualStyleBackColor = True
        '
        'RaCongelado
        '
        Me.RaCongelado.AutoSize = True
        Me.RaCongelado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaCongelado.Location = New System.Drawing.Point(109, 22)
        Me.RaCongelado.Name = "RaCongelado"
        Me.RaCongelado.Size = New System.Drawing.Size(114, 21)
        Me.RaCongelado.TabIndex = 1
        Me.RaCongelado.Text = "CONGELADO"
        Me.RaCongelado.UseVisualStyleBackColor = True
        '
        'RaFresco
        '
        Me.RaFresco.AutoSize = True
        Me.RaFresco.Checked = True
        Me.RaFresco.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaFresco.Location = New System.Drawing.Point(21, 22)
        Me.RaFresco.Name = "RaFresco"
        Me.RaFresco.Size = New System.Drawing.Size(82, 21)
        Me.RaFresco.TabIndex = 0
        Me.RaFresco.TabStop = True
        Me.RaFresco.Text = "FRESCO"
        Me.RaFresco.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.BReferencia)
        Me.GroupBox7.Controls.Add(Me.TReferencia)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.BFecha)
        Me.GroupBox7.Controls.Add(Me.TFecha)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox7.Location = New System.Drawing.Point(7, 7)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox7.Size = New System.Drawing.Size(417, 61)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "FECHA DE RECEPCION"
        '
        'BReferencia
        '
        Me.BReferencia.BackColor = System.Drawing.SystemColors.Control
        Me.BReferencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BReferencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BReferencia.Location = New System.Drawing.Point(367, 23)
        Me.BReferencia.Name = "BReferencia"
        Me.BReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BReferencia.Size = New System.Drawing.Size(42, 23)
        Me.BReferencia.TabIndex = 5
        Me.BReferencia.TabStop = False
        Me.BReferencia.Text = "..."
        Me.BReferencia.UseVisualStyleBackColor = False
        '
        'TReferencia
        '
        Me.TReferencia.AcceptsReturn = True
        Me.TReferencia.BackColor = System.Drawing.SystemColors.Window
        Me.TReferencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TReferencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TReferencia.Location = New System.Drawing.Point(273, 24)
        Me.TReferencia.MaxLength = 0
        Me.TReferencia.Name = "TReferencia"
        Me.TReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TReferencia.Size = New System.Drawing.Size(93, 23)
        Me.TReferencia.TabIndex = 4
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label22.Location = New System.Drawing.Point(199, 27)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(77, 17)
        Me.Label22.TabIndex = 3
        Me.Label22.Text = "Referencia"
        '
        'BFecha
        '
        Me.BFecha.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha.Location = New System.Drawing.Point(152, 22)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha.Size = New System.Drawing.Size(42, 23)
        Me.BFecha.TabIndex = 2
        Me.BFecha.TabStop = False
        Me.BFecha.Text = "..."
        Me.BFecha.UseVisualStyleBackColor = False
        '
        'TFecha
        '
        Me.TFecha.AcceptsReturn = True
        Me.TFecha.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha.Location = New System.Drawing.Point(56, 23)
        Me.TFecha.MaxLength = 0
        Me.TFecha.Name = "TFecha"
        Me.TFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha.Size = New System.Drawing.Size(94, 23)
        Me.TFecha.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(3, 27)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(47, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Fecha"
        '
        'GrDepositoOrigen
        '
        Me.GrDepositoOrigen.BackColor = System.Drawing.Color.Transparent
        Me.GrDepositoOrigen.Controls.Add(Me.BDepositoOrigen)
        Me.GrDepositoOrigen.Controls.Add(Me.LDepositoOrigenNombre)
        Me.GrDepositoOrigen.Controls.Add(Me.LDepositoOrigen)
        Me.GrDepositoOrigen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrDepositoOrigen.Location = New System.Drawing.Point(430, 284)
        Me.GrDepositoOrigen.Name = "GrDepositoOrigen"
        Me.GrDepositoOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrDepositoOrigen.Size = New System.Drawing.Size(349, 61)
        Me.GrDepositoOrigen.TabIndex = 8
        Me.GrDepositoOrigen.TabStop = False
        Me.GrDepositoOrigen.Text = "DEPOSITO ORIGEN"
        '
        'BDepositoOrigen
        '
        Me.BDepositoOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.BDepositoOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDepositoOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDepositoOrigen.Location = New System.Drawing.Point(92, 26)
        Me.BDepositoOrigen.Name = "BDepositoOrigen"
        Me.BDepositoOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDepositoOrigen.Size = New System.Drawing.Size(42, 23)
        Me.BDepositoOrigen.TabIndex = 1
        Me.BDepositoOrigen.TabStop = False
        Me.BDepositoOrigen.Text = "..."
        Me.BDepositoOrigen.UseVisualStyleBackColor = False
        '
        'LDepositoOrigenNombre
        '
        Me.LDepositoOrigenNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDepositoOrigenNombre.BackColor = System.Drawing.Color.Yellow
        Me.LDepositoOrigenNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDepositoOrigenNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDepositoOrigenNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDepositoOrigenNombre.Location = New System.Drawing.Point(136, 26)
        Me.LDepositoOrigenNombre.Name = "LDepositoOrigenNombre"
        Me.LDepositoOrigenNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDepositoOrigenNombre.Size = New System.Drawing.Size(207, 25)
        Me.LDepositoOrigenNombre.TabIndex = 2
        '
        'LDepositoOrigen
        '
        Me.LDepositoOrigen.BackColor = System.Drawing.Color.Yellow
        Me.LDepositoOrigen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDepositoOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDepositoOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDepositoOrigen.Location = New System.Drawing.Point(9, 26)
        Me.LDepositoOrigen.Name = "LDepositoOrigen"
        Me.LDepositoOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDepositoOrigen.Size = New System.Drawing.Size(81, 25)
        Me.LDepositoOrigen.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.BDepartamento)
        Me.GroupBox5.Controls.Add(Me.LDepartamentoNombre)
        Me.GroupBox5.Controls.Add(Me.LDepartamento)
        Me.GroupBox5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox5.Location = New System.Drawing.Point(430, 217)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(349, 61)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "DEPARTAMENTO / CENTRO DE COSTE"
        '
        'BDepartamento
        '
        Me.BDepartamento.BackColor = System.Drawing.SystemColors.Control
        Me.BDepartamento.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDepartamento.Location = New System.Drawing.Point(92, 26)
        Me.BDepartamento.Name = "BDepartamento"
        Me.BDepartamento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDepartamento.Size = New System.Drawing.Size(42, 23)
        Me.BDepartamento.TabIndex = 1
        Me.BDepartamento.TabStop = False
        Me.BDepartamento.Text = "..."
        Me.BDepartamento.UseVisualStyleBackColor = False
        '
        'LDepartamentoNombre
        '
        Me.LDepartamentoNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDepartamentoNombre.BackColor = System.Drawing.Color.Yellow
        Me.LDepartamentoNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDepartamentoNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDepartamentoNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDepartamentoNombre.Location = New System.Drawing.Point(136, 26)
        Me.LDepartamentoNombre.Name = "LDepartamentoNombre"
        Me.LDepartamentoNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDepartamentoNombre.Size = New System.Drawing.Size(207, 25)
        Me.LDepartamentoNombre.TabIndex = 2
        '
        'LDepartamento
        '
        Me.LDepartamento.BackColor = System.Drawing.Color.Yellow
        Me.LDepartamento.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDepartamento.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDepartamento.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDepartamento.Location = New System.Drawing.Point(9, 26)
        Me.LDepartamento.Name = "LDepartamento"
        Me.LDepartamento.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDepartamento.Size = New System.Drawing.Size(81, 25)
        Me.LDepartamento.TabIndex = 0
        '
        'GrClienteInterno
        '
        Me.GrClienteInterno.BackColor = System.Drawing.Color.Transparent
        Me.GrClienteInterno.Controls.Add(Me.BClienteInterno)
        Me.GrClienteInterno.Controls.Add(Me.LClienteInternoNombre)
        Me.GrClienteInterno.Controls.Add(Me.LClienteInterno)
        Me.GrClienteInterno.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GrClienteInterno.Location = New System.Drawing.Point(430, 150)
        Me.GrClienteInterno.Name = "GrClienteInterno"
        Me.GrClienteInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrClienteInterno.Size = New System.Drawing.Size(349, 61)
        Me.GrClienteInterno.TabIndex = 6
        Me.GrClienteInterno.TabStop = False
        Me.GrClienteInterno.Text = "CLIENTE INTERNO"
        '
        'BClienteInterno
        '
        Me.BClienteInterno.BackColor = System.Drawing.SystemColors.Control
        Me.BClienteInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.BClienteInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BClienteInterno.Location = New System.Drawing.Point(92, 26)
        Me.BClienteInterno.Name = "BClienteInterno"
        Me.BClienteInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BClienteInterno.Size = New System.Drawing.Size(42, 23)
        Me.BClienteInterno.TabIndex = 1
        Me.BClienteInterno.TabStop = False
        Me.BClienteInterno.Text = "..."
        Me.BClienteInterno.UseVisualStyleBackColor = False
        '
        'LClienteInternoNombre
        '
        Me.LClienteInternoNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LClienteInternoNombre.BackColor = System.Drawing.Color.Yellow
        Me.LClienteInternoNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LClienteInternoNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LClienteInternoNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LClienteInternoNombre.Location = New System.Drawing.Point(136, 26)
        Me.LClienteInternoNombre.Name = "LClienteInternoNombre"
        Me.LClienteInternoNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LClienteInternoNombre.Size = New System.Drawing.Size(207, 25)
        Me.LClienteInternoNombre.TabIndex = 2
        '
        'LClienteInterno
        '
        Me.LClienteInterno.BackColor = System.Drawing.Color.Yellow
        Me.LClienteInterno.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LClienteInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.LClienteInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LClienteInterno.Location = New System.Drawing.Point(9, 26)
        Me.LClienteInterno.Name = "LClienteInterno"
        Me.LClienteInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LClienteInterno.Size = New System.Drawing.Size(81, 25)
        Me.LClienteInterno.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.BObservacion)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.TObservacion)
        Me.GroupBox3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(430, 74)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(349, 61)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "OBSERVACION"
        '
        'BObservacion
        '
        Me.BObservacion.BackColor = System.Drawing.SystemColors.Control
        Me.BObservacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BObservacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObservacion.Location = New System.Drawing.Point(304, 24)
        Me.BObservacion.Name = "BObservacion"
        Me.BObservacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObservacion.Size = New System.Drawing.Size(42, 23)
        Me.BObservacion.TabIndex = 2
        Me.BObservacion.TabStop = False
        Me.BObservacion.Text = "..."
        Me.BObservacion.UseVisualStyleBackColor = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(6, 26)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(96, 17)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Obeservación"
        '
        'TObservacion
        '
        Me.TObservacion.AcceptsReturn = True
        Me.TObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservacion.BackColor = System.Drawing.SystemColors.Window
        Me.TObservacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObservacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObservacion.Location = New System.Drawing.Point(108, 24)
        Me.TObservacion.MaxLength = 0
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObservacion.Size = New System.Drawing.Size(194, 23)
        Me.TObservacion.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.CoUbica)
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(7, 217)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(417, 195)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "UBICACION"
        '
        'CoUbica
        '
        Me.CoUbica.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoUbica.BackColor = System.Drawing.SystemColors.Window
        Me.CoUbica.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoUbica.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.CoUbica.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoUbica.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoUbica.Location = New System.Drawing.Point(6, 21)
        Me.CoUbica.Name = "CoUbica"
        Me.CoUbica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoUbica.Size = New System.Drawing.Size(403, 167)
        Me.CoUbica.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.BParte)
        Me.GroupBox1.Controls.Add(Me.TParte)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(430, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(349, 61)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "PARTE"
        '
        'BParte
        '
        Me.BParte.BackColor = System.Drawing.SystemColors.Control
        Me.BParte.Cursor = System.Windows.Forms.Cursors.Default
        Me.BParte.Enabled = False
        Me.BParte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BParte.Location = New System.Drawing.Point(304, 23)
        Me.BParte.Name = "BParte"
        Me.BParte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BParte.Size = New System.Drawing.Size(42, 23)
        Me.BParte.TabIndex = 2
        Me.BParte.TabStop = False
        Me.BParte.Text = "..."
        Me.BParte.UseVisualStyleBackColor = False
        '
        'TParte
        '
        Me.TParte.AcceptsReturn = True
        Me.TParte.BackColor = System.Drawing.SystemColors.Window
        Me.TParte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TParte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TParte.Location = New System.Drawing.Point(108, 24)
        Me.TParte.MaxLength = 0
        Me.TParte.Name = "TParte"
        Me.TParte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TParte.Size = New System.Drawing.Size(194, 23)
        Me.TParte.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(6, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(45, 21)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Parte"
        '
        'FrProd
        '
        Me.FrProd.BackColor = System.Drawing.Color.Transparent
        Me.FrProd.Controls.Add(Me.LChDespiece)
        Me.FrProd.Controls.Add(Me.BLote)
        Me.FrProd.Controls.Add(Me.TLote)
        Me.FrProd.Controls.Add(Me.Label7)
        Me.FrProd.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrProd.Location = New System.Drawing.Point(7, 150)
        Me.FrProd.Name = "FrProd"
        Me.FrProd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrProd.Size = New System.Drawing.Size(417, 61)
        Me.FrProd.TabIndex = 2
        Me.FrProd.TabStop = False
        Me.FrProd.Text = "SOLO SI LA MERCANCIA DIRECTA A TRANSFORMACION:"
        '
        'LChDespiece
        '
        Me.LChDespiece.BackColor = System.Drawing.Color.Transparent
        Me.LChDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.LChDespiece.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LChDespiece.Location = New System.Drawing.Point(247, 26)
        Me.LChDespiece.Name = "LChDespiece"
        Me.LChDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LChDespiece.Size = New System.Drawing.Size(162, 21)
        Me.LChDespiece.TabIndex = 3
        Me.LChDespiece.Text = "Lote"
        '
        'BLote
        '
        Me.BLote.BackColor = System.Drawing.SystemColors.Control
        Me.BLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLote.Location = New System.Drawing.Point(204, 24)
        Me.BLote.Name = "BLote"
        Me.BLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLote.Size = New System.Drawing.Size(42, 23)
        Me.BLote.TabIndex = 2
        Me.BLote.TabStop = False
        Me.BLote.Text = "..."
        Me.BLote.UseVisualStyleBackColor = False
        '
        'TLote
        '
        Me.TLote.AcceptsReturn = True
        Me.TLote.BackColor = System.Drawing.SystemColors.Window
        Me.TLote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote.Location = New System.Drawing.Point(76, 24)
        Me.TLote.MaxLength = 0
        Me.TLote.Name = "TLote"
        Me.TLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote.Size = New System.Drawing.Size(125, 23)
        Me.TLote.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label7.Location = New System.Drawing.Point(25, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(45, 21)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Lote"
        '
        'FrPartida
        '
        Me.FrPartida.BackColor = System.Drawing.Color.Transparent
        Me.FrPartida.Controls.Add(Me.Label17)
        Me.FrPartida.Controls.Add(Me.CoPartida)
        Me.FrPartida.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrPartida.Location = New System.Drawing.Point(7, 74)
        Me.FrPartida.Name = "FrPartida"
        Me.FrPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrPartida.Size = New System.Drawing.Size(417, 61)
        Me.FrPartida.TabIndex = 1
        Me.FrPartida.TabStop = False
        Me.FrPartida.Text = "PARTIDA"
        Me.FrPartida.Visible = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.White
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 28)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(64, 25)
        Me.Label17.TabIndex = 0
        Me.Label17.Visible = False
        '
        'CoPartida
        '
        Me.CoPartida.BackColor = System.Drawing.SystemColors.Window
        Me.CoPartida.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoPartida.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoPartida.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoPartida.Location = New System.Drawing.Point(76, 28)
        Me.CoPartida.Name = "CoPartida"
        Me.CoPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoPartida.Size = New System.Drawing.Size(333, 26)
        Me.CoPartida.TabIndex = 1
        '
        'TabR
        '
        Me.TabR.Controls.Add(Me.TabPage1)
        Me.TabR.Controls.Add(Me.TabPage2)
        Me.TabR.Location = New System.Drawing.Point(532, 0)
        Me.TabR.Margin = New System.Windows.Forms.Padding(4)
        Me.TabR.Name = "TabR"
        Me.TabR.SelectedIndex = 0
        Me.TabR.Size = New System.Drawing.Size(199, 67)
        Me.TabR.TabIndex = 4
        Me.TabR.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage1.Size = New System.Drawing.Size(191, 38)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Margin = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(4)
        Me.TabPage2.Size = New System.Drawing.Size(191, 38)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LCodigoProveedor
        '
        Me.LCodigoProveedor.BackColor = System.Drawing.Color.Transparent
        Me.LCodigoProveedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodigoProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodigoProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodigoProveedor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCodigoProveedor.Location = New System.Drawing.Point(105, 10)
        Me.LCodigoProveedor.Name = "LCodigoProveedor"
        Me.LCodigoProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodigoProveedor.Size = New System.Drawing.Size(109, 27)
        Me.LCodigoProveedor.TabIndex = 27
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(5, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(99, 27)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Proveedor"
        '
        'LNombreProveedor
        '
        Me.LNombreProveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNombreProveedor.BackColor = System.Drawing.Color.Transparent
        Me.LNombreProveedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombreProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombreProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNombreProveedor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LNombreProveedor.Location = New System.Drawing.Point(305, 10)
        Me.LNombreProveedor.Name = "LNombreProveedor"
        Me.LNombreProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombreProveedor.Size = New System.Drawing.Size(493, 28)
        Me.LNombreProveedor.TabIndex = 29
        '
        'LTipoProveedor
        '
        Me.LTipoProveedor.BackColor = System.Drawing.Color.Transparent
        Me.LTipoProveedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTipoProveedor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipoProveedor.Location = New System.Drawing.Point(220, 10)
        Me.LTipoProveedor.Name = "LTipoProveedor"
        Me.LTipoProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoProveedor.Size = New System.Drawing.Size(37, 27)
        Me.LTipoProveedor.TabIndex = 30
        '
        'LCentroProveedor
        '
        Me.LCentroProveedor.BackColor = System.Drawing.Color.Transparent
        Me.LCentroProveedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCentroProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentroProveedor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCentroProveedor.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCentroProveedor.Location = New System.Drawing.Point(263, 10)
        Me.LCentroProveedor.Name = "LCentroProveedor"
        Me.LCentroProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentroProveedor.Size = New System.Drawing.Size(37, 27)
        Me.LCentroProveedor.TabIndex = 31
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_Info})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 559)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(806, 22)
        Me.StatusStrip1.TabIndex = 33
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSL_Info
        '
        Me.TSL_Info.Name = "TSL_Info"
        Me.TSL_Info.Size = New System.Drawing.Size(13, 17)
        Me.TSL_Info.Text = ".."
        '
        'BAnterior
        '
        Me.BAnterior.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAnterior.Image = My.Resources.Imagenes.FlechaIzquierda
        Me.BAnterior.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAnterior.Location = New System.Drawing.Point(469, 510)
        Me.BAnterior.Margin = New System.Windows.Forms.Padding(4)
        Me.BAnterior.Name = "BAnterior"
        Me.BAnterior.Size = New System.Drawing.Size(160, 42)
        Me.BAnterior.TabIndex = 2
        Me.BAnterior.TabStop = False
        Me.BAnterior.Text = "F2 - &ANTERIOR"
        Me.BAnterior.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAnterior.UseVisualStyleBackColor = True
        Me.BAnterior.Visible = False
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.Image = My.Resources.Imagenes.Cancelar
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(280, 510)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(101, 42)
        Me.BCancelar.TabIndex = 3
        Me.BCancelar.TabStop = False
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = True
        '
        'BSiguiente
        '
        Me.BSiguiente.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSiguiente.Image = My.Resources.Imagenes.FlechaDerecha
        Me.BSiguiente.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BSiguiente.Location = New System.Drawing.Point(637, 510)
        Me.BSiguiente.Margin = New System.Windows.Forms.Padding(4)
        Me.BSiguiente.Name = "BSiguiente"
        Me.BSiguiente.Size = New System.Drawing.Size(159, 42)
        Me.BSiguiente.TabIndex = 1
        Me.BSiguiente.TabStop = False
        Me.BSiguiente.Text = "F3 - &SIGUIENTE"
        Me.BSiguiente.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BSiguiente.UseVisualStyleBackColor = True
        '
        'FRecepcionar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 581)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.LCentroProveedor)
        Me.Controls.Add(Me.LTipoProveedor)
        Me.Controls.Add(Me.LNombreProveedor)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.LCodigoProveedor)
        Me.Controls.Add(Me.TabR)
        Me.Controls.Add(Me.BAnterior)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BSiguiente)
        Me.Controls.Add(Me.TabC)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "FRecepcionar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Recepción"
        Me.TabC.ResumeLayout(False)
        Me.TabOrigen.ResumeLayout(False)
        Me.TabOrigen.PerformLayout()
        CType(Me.PictF4b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF4a, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabC2.ResumeLayout(False)
        Me.TabPedido.ResumeLayout(False)
        Me.TabPedido.PerformLayout()
        Me.GrListaPedidos.ResumeLayout(False)
        Me.GrListaPedidos.PerformLayout()
        CType(Me.GridPedidos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabProveedor.ResumeLayout(False)
        Me.TabProveedor.PerformLayout()
        Me.TabDatos.ResumeLayout(False)
        Me.GrEstado.ResumeLayout(False)
        Me.GrEstado.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GrDepositoOrigen.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GrClienteInterno.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FrProd.ResumeLayout(False)
        Me.FrProd.PerformLayout()
        Me.FrPartida.ResumeLayout(False)
        Me.TabR.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabOrigen As System.Windows.Forms.TabPage
    Friend WithEvents TabDatos As System.Windows.Forms.TabPage
    Friend WithEvents TabC2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPedido As System.Windows.Forms.TabPage
    Friend WithEvents TabProveedor As System.Windows.Forms.TabPage
    Friend WithEvents BSiguiente As System.Windows.Forms.Button
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents BAnterior As System.Windows.Forms.Button
    Friend WithEvents TabR As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents RaNoHayPedidoPrevio As System.Windows.Forms.RadioButton
    Friend WithEvents RaPedidoPrevio As System.Windows.Forms.RadioButton
    Friend WithEvents GrListaPedidos As System.Windows.Forms.GroupBox
    Public WithEvents LPedidoProveedor As System.Windows.Forms.Label
    Friend WithEvents BProveedor As System.Windows.Forms.Button
    Friend WithEvents BTipoProv As System.Windows.Forms.Button
    Public WithEvents TProveedor As System.Windows.Forms.TextBox
    Public WithEvents TTipoProv As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BRehacerLista As System.Windows.Forms.Button
    Public WithEvents LCodigoProveedor As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents LNombreProveedor As System.Windows.Forms.Label
    Public WithEvents FrProd As System.Windows.Forms.GroupBox
    Public WithEvents BLote As System.Windows.Forms.Button
    Public WithEvents TLote As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents FrPartida As System.Windows.Forms.GroupBox
    Public WithEvents CoPartida As System.Windows.Forms.ComboBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents BParte As System.Windows.Forms.Button
    Public WithEvents TParte As System.Windows.Forms.TextBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents LOrigenTipoTerceroNombre As System.Windows.Forms.Label
    Friend WithEvents BOrigenTipoTercero As System.Windows.Forms.Button
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents LOrigenTerceroNombre As System.Windows.Forms.Label
    Friend WithEvents BOrigenTercero As System.Windows.Forms.Button
    Public WithEvents TOrigenTercero As System.Windows.Forms.TextBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents LOrigenCentroNombre As System.Windows.Forms.Label
    Friend WithEvents BOrigenCentro As System.Windows.Forms.Button
    Public WithEvents TOrigenCentro As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents LTipoProveedor As System.Windows.Forms.Label
    Public WithEvents LCentroProveedor As System.Windows.Forms.Label
    Public WithEvents LOrigenTipoTercero As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSL_Info As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents LChDespiece As System.Windows.Forms.Label
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents CoUbica As System.Windows.Forms.ComboBox
    Public WithEvents GrDepositoOrigen As System.Windows.Forms.GroupBox
    Public WithEvents BDepositoOrigen As System.Windows.Forms.Button
    Public WithEvents LDepositoOrigenNombre As System.Windows.Forms.Label
    Public WithEvents LDepositoOrigen As System.Windows.Forms.Label
    Public WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Public WithEvents BDepartamento As System.Windows.Forms.Button
    Public WithEvents LDepartamentoNombre As System.Windows.Forms.Label
    Public WithEvents LDepartamento As System.Windows.Forms.Label
    Public WithEvents GrClienteInterno As System.Windows.Forms.GroupBox
    Public WithEvents BClienteInterno As System.Windows.Forms.Button
    Public WithEvents LClienteInternoNombre As System.Windows.Forms.Label
    Public WithEvents LClienteInterno As System.Windows.Forms.Label
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents TObservacion As System.Windows.Forms.TextBox
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Public WithEvents BFecha As System.Windows.Forms.Button
    Public WithEvents TFecha As System.Windows.Forms.TextBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents BObservacion As System.Windows.Forms.Button
    Public WithEvents GrEstado As System.Windows.Forms.GroupBox
    Friend WithEvents RaCongelado As System.Windows.Forms.RadioButton
    Friend WithEvents RaFresco As System.Windows.Forms.RadioButton
    Public WithEvents TReferencia As System.Windows.Forms.TextBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents BReferencia As System.Windows.Forms.Button
    Friend WithEvents RaOtros As System.Windows.Forms.RadioButton
    Friend WithEvents PictF4b As System.Windows.Forms.PictureBox
    Friend WithEvents PictF4a As System.Windows.Forms.PictureBox
    Friend WithEvents GridPedidos As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Public WithEvents TSerie As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TDelegacion As System.Windows.Forms.TextBox
    Public WithEvents LDelegacion As System.Windows.Forms.Label
End Class
End Namespace
