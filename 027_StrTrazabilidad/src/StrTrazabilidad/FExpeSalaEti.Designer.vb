Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FExpeSalaEti
#Region "Código generado por el Diseñador de Windows Forms "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'El Diseñador de Windows Forms requiere esta llamada.
		InitializeComponent()
	End Sub
	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents RaOrdenArticulos As System.Windows.Forms.RadioButton
    Public WithEvents RaOrdenPedido As System.Windows.Forms.RadioButton
    Public WithEvents TFechaFin As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents TFechaIni As System.Windows.Forms.TextBox
    Public WithEvents TFamilia As System.Windows.Forms.TextBox
    Public WithEvents TTipoArt As System.Windows.Forms.TextBox
    Public WithEvents TCliente As System.Windows.Forms.TextBox
    Public WithEvents TTipoCliente As System.Windows.Forms.TextBox
    Public WithEvents LImpr As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TCodPedido As System.Windows.Forms.TextBox
    Public WithEvents L_L As System.Windows.Forms.Label
    Friend WithEvents BFechaIni As System.Windows.Forms.Button
    Friend WithEvents BFechaFin As System.Windows.Forms.Button
    Friend WithEvents BCliente As System.Windows.Forms.Button
    Friend WithEvents BFamilia As System.Windows.Forms.Button
    Friend WithEvents BTipoArt As System.Windows.Forms.Button
    Friend WithEvents BTipoCliente As System.Windows.Forms.Button
    Friend WithEvents StrPanelEti As StrControles.StrPanel
    Friend WithEvents CoEtiquetadora As System.Windows.Forms.ComboBox
    Friend WithEvents LKJ As System.Windows.Forms.Label
    Friend WithEvents BVerEtiqueta As System.Windows.Forms.Button
    Friend WithEvents LEtiqueta As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents CoEtiqueta As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_SacarEtiquetas As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ChComprobarSaldoKJ As System.Windows.Forms.CheckBox
    Friend WithEvents ChNoSolicitarKj As System.Windows.Forms.CheckBox
    Friend WithEvents CoLote As System.Windows.Forms.ComboBox
    Friend WithEvents LLote As System.Windows.Forms.Label
    Friend WithEvents ChMostrarLog As System.Windows.Forms.CheckBox
    Friend WithEvents ChPausa As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents RaOrdenAgente As System.Windows.Forms.RadioButton
    Public WithEvents RaOrdenRuta As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents TPedidoHasta As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents TPedidoDesde As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FExpeSalaEti))
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TPedidoHasta = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TPedidoDesde = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RaOrdenAgente = New System.Windows.Forms.RadioButton()
        Me.RaOrdenPedido = New System.Windows.Forms.RadioButton()
        Me.RaOrdenRuta = New System.Windows.Forms.RadioButton()
        Me.RaOrdenArticulos = New System.Windows.Forms.RadioButton()
        Me.BTipoArt = New System.Windows.Forms.Button()
        Me.BTipoCliente = New System.Windows.Forms.Button()
        Me.BFamilia = New System.Windows.Forms.Button()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.BFechaFin = New System.Windows.Forms.Button()
        Me.BFechaIni = New System.Windows.Forms.Button()
        Me.TFechaFin = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TFechaIni = New System.Windows.Forms.TextBox()
        Me.TFamilia = New System.Windows.Forms.TextBox()
        Me.TTipoArt = New System.Windows.Forms.TextBox()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.TTipoCliente = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LImpr = New System.Windows.Forms.Label()
        Me.TCodPedido = New System.Windows.Forms.TextBox()
        Me.L_L = New System.Windows.Forms.Label()
        Me.StrPanelEti = New StrControles.StrPanel()
        Me.CoEtiquetadora = New System.Windows.Forms.ComboBox()
        Me.LKJ = New System.Windows.Forms.Label()
        Me.BVerEtiqueta = New System.Windows.Forms.Button()
        Me.LEtiqueta = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.CoEtiqueta = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_SacarEtiquetas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.LInfo = New System.Windows.Forms.ToolStripLabel()
        Me.ChComprobarSaldoKJ = New System.Windows.Forms.CheckBox()
        Me.ChNoSolicitarKj = New System.Windows.Forms.CheckBox()
        Me.CoLote = New System.Windows.Forms.ComboBox()
        Me.LLote = New System.Windows.Forms.Label()
        Me.ChMostrarLog = New System.Windows.Forms.CheckBox()
        Me.ChPausa = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Frame1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StrPanelEti.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.GroupBox2)
        Me.Frame1.Controls.Add(Me.GroupBox1)
        Me.Frame1.Controls.Add(Me.BTipoCliente)
        Me.Frame1.Controls.Add(Me.BCliente)
        Me.Frame1.Controls.Add(Me.BFechaFin)
        Me.Frame1.Controls.Add(Me.BFechaIni)
        Me.Frame1.Controls.Add(Me.TFechaFin)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.TFechaIni)
        Me.Frame1.Controls.Add(Me.TCliente)
        Me.Frame1.Controls.Add(Me.TTipoCliente)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(6, 6)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(583, 292)
        Me.Frame1.TabIndex = 7
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "FILTRO DE PEDIDOS PARA LA IMPRESION DE ETIQUETAS"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TPedidoHasta)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.TPedidoDesde)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Location = New System.Drawing.Point(313, 50)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 91)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Código de pedido"
        '
        'TPedidoHasta
        '
        Me.TPedidoHasta.AcceptsReturn = True
        Me.TPedidoHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TPedidoHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPedidoHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPedidoHasta.Location = New System.Drawing.Point(50, 52)
        Me.TPedidoHasta.MaxLength = 0
        Me.TPedidoHasta.Name = "TPedidoHasta"
        Me.TPedidoHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPedidoHasta.Size = New System.Drawing.Size(144, 20)
        Me.TPedidoHasta.TabIndex = 17
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 55)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(35, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Hasta"
        '
        'TPedidoDesde
        '
        Me.TPedidoDesde.AcceptsReturn = True
        Me.TPedidoDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TPedidoDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPedidoDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPedidoDesde.Location = New System.Drawing.Point(50, 26)
        Me.TPedidoDesde.MaxLength = 0
        Me.TPedidoDesde.Name = "TPedidoDesde"
        Me.TPedidoDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPedidoDesde.Size = New System.Drawing.Size(144, 20)
        Me.TPedidoDesde.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(38, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Desde"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RaOrdenAgente)
        Me.GroupBox1.Controls.Add(Me.RaOrdenPedido)
        Me.GroupBox1.Controls.Add(Me.RaOrdenRuta)
        Me.GroupBox1.Controls.Add(Me.RaOrdenArticulos)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 147)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(318, 146)
        Me.GroupBox1.TabIndex = 27
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ordenar por"
        '
        'RaOrdenAgente
        '
        Me.RaOrdenAgente.AutoSize = True
        Me.RaOrdenAgente.BackColor = System.Drawing.Color.Transparent
        Me.RaOrdenAgente.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaOrdenAgente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaOrdenAgente.Location = New System.Drawing.Point(25, 88)
        Me.RaOrdenAgente.Name = "RaOrdenAgente"
        Me.RaOrdenAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaOrdenAgente.Size = New System.Drawing.Size(59, 17)
        Me.RaOrdenAgente.TabIndex = 27
        Me.RaOrdenAgente.Text = "Agente"
        Me.RaOrdenAgente.UseVisualStyleBackColor = False
        '
        'RaOrdenPedido
        '
        Me.RaOrdenPedido.AutoSize = True
        Me.RaOrdenPedido.BackColor = System.Drawing.Color.Transparent
        Me.RaOrdenPedido.Checked = True
        Me.RaOrdenPedido.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaOrdenPedido.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaOrdenPedido.Location = New System.Drawing.Point(25, 19)
        Me.RaOrdenPedido.Name = "RaOrdenPedido"
        Me.RaOrdenPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaOrdenPedido.Size = New System.Drawing.Size(132, 17)
        Me.RaOrdenPedido.TabIndex = 17
        Me.RaOrdenPedido.TabStop = True
        Me.RaOrdenPedido.Text = "F8  - Código de pedido"
        Me.RaOrdenPedido.UseVisualStyleBackColor = False
        '
        'RaOrdenRuta
        '
        Me.RaOrdenRuta.AutoSize = True
        Me.RaOrdenRuta.BackColor = System.Drawing.Color.Transparent
        Me.RaOrdenRuta.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaOrdenRuta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaOrdenRuta.Location = New System.Drawing.Point(25, 65)
        Me.RaOrdenRuta.Name = "RaOrdenRuta"
        Me.RaOrdenRuta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaOrdenRuta.Size = New System.Drawing.Size(122, 17)
        Me.RaOrdenRuta.TabIndex = 26
        Me.RaOrdenRuta.Text = "Ruta y orden de ruta"
        Me.RaOrdenRuta.UseVisualStyleBackColor = False
        '
        'RaOrdenArticulos
        '
        Me.RaOrdenArticulos.AutoSize = True
        Me.RaOrdenArticulos.BackColor = System.Drawing.Color.Transparent
        Me.RaOrdenArticulos.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaOrdenArticulos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaOrdenArticulos.Location = New System.Drawing.Point(25, 42)
        Me.RaOrdenArticulos.Name = "RaOrdenArticulos"
        Me.RaOrdenArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaOrdenArticulos.Size = New System.Drawing.Size(179, 17)
        Me.RaOrdenArticulos.TabIndex = 18
        Me.RaOrdenArticulos.Text = "F9  - Tipos de artículos y familias"
        Me.RaOrdenArticulos.UseVisualStyleBackColor = False
        '
        'BTipoArt
        '
        Me.BTipoArt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoArt.Location = New System.Drawing.Point(203, 26)
        Me.BTipoArt.Name = "BTipoArt"
        Me.BTipoArt.Size = New System.Drawing.Size(33, 20)
        Me.BTipoArt.TabIndex = 25
        Me.BTipoArt.TabStop = False
        Me.BTipoArt.Text = "..."
        Me.BTipoArt.UseVisualStyleBackColor = True
        '
        'BTipoCliente
        '
        Me.BTipoCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoCliente.Location = New System.Drawing.Point(198, 24)
        Me.BTipoCliente.Name = "BTipoCliente"
        Me.BTipoCliente.Size = New System.Drawing.Size(33, 20)
        Me.BTipoCliente.TabIndex = 24
        Me.BTipoCliente.TabStop = False
        Me.BTipoCliente.Text = "..."
        Me.BTipoCliente.UseVisualStyleBackColor = True
        '
        'BFamilia
        '
        Me.BFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFamilia.Location = New System.Drawing.Point(414, 26)
        Me.BFamilia.Name = "BFamilia"
        Me.BFamilia.Size = New System.Drawing.Size(33, 20)
        Me.BFamilia.TabIndex = 23
        Me.BFamilia.TabStop = False
        Me.BFamilia.Text = "..."
        Me.BFamilia.UseVisualStyleBackColor = True
        '
        'BCliente
        '
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(409, 24)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.Size = New System.Drawing.Size(33, 20)
        Me.BCliente.TabIndex = 22
        Me.BCliente.TabStop = False
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = True
        '
        'BFechaFin
        '
        Me.BFechaFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaFin.Location = New System.Drawing.Point(246, 88)
        Me.BFechaFin.Name = "BFechaFin"
        Me.BFechaFin.Size = New System.Drawing.Size(33, 20)
        Me.BFechaFin.TabIndex = 21
        Me.BFechaFin.TabStop = False
        Me.BFechaFin.Text = "..."
        Me.BFechaFin.UseVisualStyleBackColor = True
        '
        'BFechaIni
        '
        Me.BFechaIni.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaIni.Location = New System.Drawing.Point(246, 60)
        Me.BFechaIni.Name = "BFechaIni"
        Me.BFechaIni.Size = New System.Drawing.Size(33, 20)
        Me.BFechaIni.TabIndex = 20
        Me.BFechaIni.TabStop = False
        Me.BFechaIni.Text = "..."
        Me.BFechaIni.UseVisualStyleBackColor = True
        '
        'TFechaFin
        '
        Me.TFechaFin.AcceptsReturn = True
        Me.TFechaFin.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaFin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaFin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaFin.Location = New System.Drawing.Point(136, 88)
        Me.TFechaFin.MaxLength = 0
        Me.TFechaFin.Name = "TFechaFin"
        Me.TFechaFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaFin.Size = New System.Drawing.Size(109, 20)
        Me.TFechaFin.TabIndex = 15
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, -24)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(145, 21)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = " F1- Código pedido"
        '
        'TFechaIni
        '
        Me.TFechaIni.AcceptsReturn = True
        Me.TFechaIni.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaIni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaIni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaIni.Location = New System.Drawing.Point(136, 60)
        Me.TFechaIni.MaxLength = 0
        Me.TFechaIni.Name = "TFechaIni"
        Me.TFechaIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaIni.Size = New System.Drawing.Size(109, 20)
        Me.TFechaIni.TabIndex = 13
        '
        'TFamilia
        '
        Me.TFamilia.AcceptsReturn = True
        Me.TFamilia.BackColor = System.Drawing.SystemColors.Window
        Me.TFamilia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFamilia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFamilia.Location = New System.Drawing.Point(323, 26)
        Me.TFamilia.MaxLength = 0
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFamilia.Size = New System.Drawing.Size(91, 20)
        Me.TFamilia.TabIndex = 11
        Me.TFamilia.Text = "*"
        '
        'TTipoArt
        '
        Me.TTipoArt.AcceptsReturn = True
        Me.TTipoArt.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoArt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoArt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoArt.Location = New System.Drawing.Point(141, 26)
        Me.TTipoArt.MaxLength = 0
        Me.TTipoArt.Name = "TTipoArt"
        Me.TTipoArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoArt.Size = New System.Drawing.Size(61, 20)
        Me.TTipoArt.TabIndex = 9
        Me.TTipoArt.Text = "*"
        '
        'TCliente
        '
        Me.TCliente.AcceptsReturn = True
        Me.TCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCliente.Location = New System.Drawing.Point(318, 24)
        Me.TCliente.MaxLength = 0
        Me.TCliente.Name = "TCliente"
        Me.TCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCliente.Size = New System.Drawing.Size(91, 20)
        Me.TCliente.TabIndex = 7
        Me.TCliente.Text = "*"
        '
        'TTipoCliente
        '
        Me.TTipoCliente.AcceptsReturn = True
        Me.TTipoCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoCliente.Location = New System.Drawing.Point(136, 24)
        Me.TTipoCliente.MaxLength = 0
        Me.TTipoCliente.Name = "TTipoCliente"
        Me.TTipoCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoCliente.Size = New System.Drawing.Size(61, 20)
        Me.TTipoCliente.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(12, 91)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(112, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = " F7- Fecha entrega <="
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(12, 63)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(112, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = " F6- Fecha entrega >="
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(257, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = " F5- Familia"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(17, 30)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(103, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = " F4- Tipo de artículo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(252, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(60, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = " F3- Cliente"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = " F2- Tipo de cliente"
        '
        'LImpr
        '
        Me.LImpr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LImpr.AutoSize = True
        Me.LImpr.BackColor = System.Drawing.SystemColors.Control
        Me.LImpr.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImpr.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LImpr.Location = New System.Drawing.Point(29, 504)
        Me.LImpr.Name = "LImpr"
        Me.LImpr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImpr.Size = New System.Drawing.Size(79, 13)
        Me.LImpr.TabIndex = 19
        Me.LImpr.Text = "F1-CANCELAR"
        Me.LImpr.Visible = False
        '
        'TCodPedido
        '
        Me.TCodPedido.AcceptsReturn = True
        Me.TCodPedido.BackColor = System.Drawing.SystemColors.Window
        Me.TCodPedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodPedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodPedido.Location = New System.Drawing.Point(119, 22)
        Me.TCodPedido.MaxLength = 0
        Me.TCodPedido.Name = "TCodPedido"
        Me.TCodPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodPedido.Size = New System.Drawing.Size(205, 20)
        Me.TCodPedido.TabIndex = 5
        '
        'L_L
        '
        Me.L_L.AutoSize = True
        Me.L_L.BackColor = System.Drawing.Color.Transparent
        Me.L_L.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L.Location = New System.Drawing.Point(17, 25)
        Me.L_L.Name = "L_L"
        Me.L_L.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L.Size = New System.Drawing.Size(96, 13)
        Me.L_L.TabIndex = 6
        Me.L_L.Text = " F1- Código pedido"
        '
        'StrPanelEti
        '
        Me.StrPanelEti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StrPanelEti.BordeTexto = StrControles.StrPanel.StrBorderStyle.Raised
        Me.StrPanelEti.CentrarTitulo = False
        Me.StrPanelEti.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanelEti.Controls.Add(Me.CoEtiquetadora)
        Me.StrPanelEti.Controls.Add(Me.LKJ)
        Me.StrPanelEti.Controls.Add(Me.BVerEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.LEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.Label8)
        Me.StrPanelEti.Controls.Add(Me.PictureBox10)
        Me.StrPanelEti.Controls.Add(Me.CoEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.Label9)
        Me.StrPanelEti.Grosor = 1.0!
        Me.StrPanelEti.Location = New System.Drawing.Point(176, 470)
        Me.StrPanelEti.MargenDerecha = 1.0!
        Me.StrPanelEti.MargenInferior = 1.0!
        Me.StrPanelEti.MargenIzquierda = 1.0!
        Me.StrPanelEti.MargenSuperior = 1.0!
        Me.StrPanelEti.Name = "StrPanelEti"
        Me.StrPanelEti.Radio = 10.0!
        Me.StrPanelEti.RellenarFondo = True
        Me.StrPanelEti.Size = New System.Drawing.Size(320, 64)
        Me.StrPanelEti.TabIndex = 8
        Me.StrPanelEti.Text = Nothing
        '
        'CoEtiquetadora
        '
        Me.CoEtiquetadora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiquetadora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiquetadora.Location = New System.Drawing.Point(84, 34)
        Me.CoEtiquetadora.Name = "CoEtiquetadora"
        Me.CoEtiquetadora.Size = New System.Drawing.Size(105, 21)
        Me.CoEtiquetadora.TabIndex = 5
        '
        'LKJ
        '
        Me.LKJ.AutoSize = True
        Me.LKJ.BackColor = System.Drawing.SystemColors.Control
        Me.LKJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LKJ.Location = New System.Drawing.Point(195, 12)
        Me.LKJ.Name = "LKJ"
        Me.LKJ.Size = New System.Drawing.Size(19, 13)
        Me.LKJ.TabIndex = 2
        Me.LKJ.Text = "KJ"
        Me.LKJ.Visible = False
        '
        'BVerEtiqueta
        '
        Me.BVerEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.BVerEtiqueta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BVerEtiqueta.Image = CType(resources.GetObject("BVerEtiqueta.Image"), System.Drawing.Image)
        Me.BVerEtiqueta.Location = New System.Drawing.Point(268, 5)
        Me.BVerEtiqueta.Name = "BVerEtiqueta"
        Me.BVerEtiqueta.Size = New System.Drawing.Size(36, 24)
        Me.BVerEtiqueta.TabIndex = 3
        Me.BVerEtiqueta.UseVisualStyleBackColor = False
        '
        'LEtiqueta
        '
        Me.LEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.LEtiqueta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LEtiqueta.Location = New System.Drawing.Point(195, 32)
        Me.LEtiqueta.Name = "LEtiqueta"
        Me.LEtiqueta.Size = New System.Drawing.Size(121, 21)
        Me.LEtiqueta.TabIndex = 6
        Me.LEtiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(11, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Etiquetadora"
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(-120, 44)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 16
        Me.PictureBox10.TabStop = False
        '
        'CoEtiqueta
        '
        Me.CoEtiqueta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiqueta.Location = New System.Drawing.Point(84, 9)
        Me.CoEtiqueta.Name = "CoEtiqueta"
        Me.CoEtiqueta.Size = New System.Drawing.Size(105, 24)
        Me.CoEtiqueta.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Location = New System.Drawing.Point(11, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Etiqueta prep."
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Location = New System.Drawing.Point(8, 129)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(603, 335)
        Me.TabC.TabIndex = 26
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.L_L)
        Me.TabPage1.Controls.Add(Me.TCodPedido)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(595, 309)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Por pedido"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Frame1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(595, 309)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Grupo de pedidos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_SacarEtiquetas, Me.ToolStripSeparator1, Me.TSB_Cerrar, Me.LInfo})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(623, 25)
        Me.ToolStrip1.TabIndex = 27
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_SacarEtiquetas
        '
        Me.TSB_SacarEtiquetas.Image = My.Resources.Imagenes.Etiquetas
        Me.TSB_SacarEtiquetas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SacarEtiquetas.Name = "TSB_SacarEtiquetas"
        Me.TSB_SacarEtiquetas.Size = New System.Drawing.Size(135, 22)
        Me.TSB_SacarEtiquetas.Text = "(F10) Sacar etiquetas"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(13, 22)
        Me.LInfo.Text = ".."
        '
        'ChComprobarSaldoKJ
        '
        Me.ChComprobarSaldoKJ.AutoSize = True
        Me.ChComprobarSaldoKJ.Location = New System.Drawing.Point(12, 28)
        Me.ChComprobarSaldoKJ.Name = "ChComprobarSaldoKJ"
        Me.ChComprobarSaldoKJ.Size = New System.Drawing.Size(163, 17)
        Me.ChComprobarSaldoKJ.TabIndex = 28
        Me.ChComprobarSaldoKJ.Text = "Comprobar saldo almacén KJ"
        Me.ChComprobarSaldoKJ.UseVisualStyleBackColor = True
        Me.ChComprobarSaldoKJ.Visible = False
        '
        'ChNoSolicitarKj
        '
        Me.ChNoSolicitarKj.AutoSize = True
        Me.ChNoSolicitarKj.Location = New System.Drawing.Point(189, 28)
        Me.ChNoSolicitarKj.Name = "ChNoSolicitarKj"
        Me.ChNoSolicitarKj.Size = New System.Drawing.Size(147, 17)
        Me.ChNoSolicitarKj.TabIndex = 29
        Me.ChNoSolicitarKj.Text = "No solicitar expedición KJ"
        Me.ChNoSolicitarKj.UseVisualStyleBackColor = True
        Me.ChNoSolicitarKj.Visible = False
        '
        'CoLote
        '
        Me.CoLote.FormattingEnabled = True
        Me.CoLote.Location = New System.Drawing.Point(396, 37)
        Me.CoLote.Name = "CoLote"
        Me.CoLote.Size = New System.Drawing.Size(109, 21)
        Me.CoLote.TabIndex = 31
        '
        'LLote
        '
        Me.LLote.AutoSize = True
        Me.LLote.Location = New System.Drawing.Point(362, 40)
        Me.LLote.Name = "LLote"
        Me.LLote.Size = New System.Drawing.Size(28, 13)
        Me.LLote.TabIndex = 30
        Me.LLote.Text = "Lote"
        '
        'ChMostrarLog
        '
        Me.ChMostrarLog.AutoSize = True
        Me.ChMostrarLog.Location = New System.Drawing.Point(12, 45)
        Me.ChMostrarLog.Name = "ChMostrarLog"
        Me.ChMostrarLog.Size = New System.Drawing.Size(78, 17)
        Me.ChMostrarLog.TabIndex = 32
        Me.ChMostrarLog.Text = "Mostrar log"
        Me.ChMostrarLog.UseVisualStyleBackColor = True
        '
        'ChPausa
        '
        Me.ChPausa.AutoSize = True
        Me.ChPausa.Location = New System.Drawing.Point(96, 45)
        Me.ChPausa.Name = "ChPausa"
        Me.ChPausa.Size = New System.Drawing.Size(139, 17)
        Me.ChPausa.TabIndex = 33
        Me.ChPausa.Text = "Pausa en cada etiqueta"
        Me.ChPausa.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.BTipoArt)
        Me.GroupBox3.Controls.Add(Me.TTipoArt)
        Me.GroupBox3.Controls.Add(Me.TFamilia)
        Me.GroupBox3.Controls.Add(Me.BFamilia)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 68)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(599, 55)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Filtros"
        '
        'FExpeSalaEti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(623, 546)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.ChPausa)
        Me.Controls.Add(Me.ChMostrarLog)
        Me.Controls.Add(Me.CoLote)
        Me.Controls.Add(Me.LLote)
        Me.Controls.Add(Me.ChNoSolicitarKj)
        Me.Controls.Add(Me.ChComprobarSaldoKJ)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.StrPanelEti)
        Me.Controls.Add(Me.LImpr)
        Me.KeyPreview = True
        Me.Name = "FExpeSalaEti"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Etiquetas de preparación de pedidos:"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StrPanelEti.ResumeLayout(False)
        Me.StrPanelEti.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
End Namespace
