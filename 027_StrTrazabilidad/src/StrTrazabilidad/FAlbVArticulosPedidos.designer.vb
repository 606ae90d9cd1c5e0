Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlbVArticulosPedidos
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Rellenar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSL_Info = New System.Windows.Forms.ToolStripLabel()
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.ChObs = New System.Windows.Forms.CheckBox()
        Me.FrFiltros = New System.Windows.Forms.GroupBox()
        Me.TLineaProduccion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TCadena = New System.Windows.Forms.TextBox()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.BRutas = New System.Windows.Forms.Button()
        Me.TRutas = New System.Windows.Forms.TextBox()
        Me.CoPorcionado = New System.Windows.Forms.ComboBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.TEstado = New System.Windows.Forms.TextBox()
        Me.BTipo = New System.Windows.Forms.Button()
        Me.TTipo = New System.Windows.Forms.TextBox()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.TFamilia = New System.Windows.Forms.TextBox()
        Me.BFamilia = New System.Windows.Forms.Button()
        Me.BAgente = New System.Windows.Forms.Button()
        Me.TAgente = New System.Windows.Forms.TextBox()
        Me.L_L_9 = New System.Windows.Forms.Label()
        Me.L_L_8 = New System.Windows.Forms.Label()
        Me.L_L_7 = New System.Windows.Forms.Label()
        Me.L_L_6 = New System.Windows.Forms.Label()
        Me.L_L_4 = New System.Windows.Forms.Label()
        Me.L_L_5 = New System.Windows.Forms.Label()
        Me.L_L_3 = New System.Windows.Forms.Label()
        Me.L_L_2 = New System.Windows.Forms.Label()
        Me.L_L_1 = New System.Windows.Forms.Label()
        Me.L_L_0 = New System.Windows.Forms.Label()
        Me.ChCentro = New System.Windows.Forms.CheckBox()
        Me.ChCliente = New System.Windows.Forms.CheckBox()
        Me.FrTipo = New System.Windows.Forms.GroupBox()
        Me.OTipo_1 = New System.Windows.Forms.RadioButton()
        Me.OTipo_0 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BFechaEntregaHasta = New System.Windows.Forms.Button()
        Me.TFechaEntregaHasta = New System.Windows.Forms.TextBox()
        Me.BFechaEntregaDesde = New System.Windows.Forms.Button()
        Me.TFechaEntregaDesde = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GrFechaPedido = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BFechaPedidoHasta = New System.Windows.Forms.Button()
        Me.TFechaPedidoHasta = New System.Windows.Forms.TextBox()
        Me.BFechaPedidoDesde = New System.Windows.Forms.Button()
        Me.TFechaPedidoDesde = New System.Windows.Forms.TextBox()
        Me.L1 = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.BPreparacionPrevFin = New System.Windows.Forms.Button()
        Me.TPreparacionPrevFin = New System.Windows.Forms.TextBox()
        Me.TPreparacionPrevIni = New System.Windows.Forms.TextBox()
        Me.BPreparacionPrevIni = New System.Windows.Forms.Button()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BCierrePrevFin = New System.Windows.Forms.Button()
        Me.TCierrePrevFin = New System.Windows.Forms.TextBox()
        Me.TCierrePrevIni = New System.Windows.Forms.TextBox()
        Me.BCierrePrevIni = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        Me.FrFiltros.SuspendLayout()
        Me.FrTipo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrFechaPedido.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Rellenar, Me.ToolStripSeparator8, Me.TSB_Copiar, Me.ToolStripSeparator1, Me.TSB_VistaPrevia, Me.TSB_Imprimir, Me.ToolStripSeparator7, Me.TSB_Cerrar, Me.ToolStripSeparator5, Me.TSL_Info})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(990, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Rellenar
        '
        Me.TSB_Rellenar.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Rellenar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Rellenar.Name = "TSB_Rellenar"
        Me.TSB_Rellenar.Size = New System.Drawing.Size(116, 22)
        Me.TSB_Rellenar.Text = "(F5) Rehacer lista"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_VistaPrevia
        '
        Me.TSB_VistaPrevia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_VistaPrevia.Image = My.Resources.Imagenes.PrintPreviewHS
        Me.TSB_VistaPrevia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VistaPrevia.Name = "TSB_VistaPrevia"
        Me.TSB_VistaPrevia.Size = New System.Drawing.Size(23, 22)
        Me.TSB_VistaPrevia.Text = "Vista previa"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Imprimir.Text = "Imprimir lista"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_Info
        '
        Me.TSL_Info.Name = "TSL_Info"
        Me.TSL_Info.Size = New System.Drawing.Size(10, 22)
        Me.TSL_Info.Text = "."
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitC.Location = New System.Drawing.Point(0, 25)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.GroupBox8)
        Me.SplitC.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitC.Panel1.Controls.Add(Me.ChObs)
        Me.SplitC.Panel1.Controls.Add(Me.FrFiltros)
        Me.SplitC.Panel1.Controls.Add(Me.ChCentro)
        Me.SplitC.Panel1.Controls.Add(Me.ChCliente)
        Me.SplitC.Panel1.Controls.Add(Me.FrTipo)
        Me.SplitC.Panel1.Controls.Add(Me.GroupBox1)
        Me.SplitC.Panel1.Controls.Add(Me.GrFechaPedido)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.L1)
        Me.SplitC.Size = New System.Drawing.Size(990, 537)
        Me.SplitC.SplitterDistance = 165
        Me.SplitC.TabIndex = 1
        '
        'ChObs
        '
        Me.ChObs.AutoSize = True
        Me.ChObs.BackColor = System.Drawing.SystemColors.Control
        Me.ChObs.Checked = True
        Me.ChObs.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChObs.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChObs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChObs.Location = New System.Drawing.Point(703, 54)
        Me.ChObs.Name = "ChObs"
        Me.ChObs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChObs.Size = New System.Drawing.Size(172, 17)
        Me.ChObs.TabIndex = 6
        Me.ChObs.Text = "Observaciones en línea aparte"
        Me.ChObs.UseVisualStyleBackColor = False
        '
        'FrFiltros
        '
        Me.FrFiltros.BackColor = System.Drawing.SystemColors.Control
        Me.FrFiltros.Controls.Add(Me.TLineaProduccion)
        Me.FrFiltros.Controls.Add(Me.Label5)
        Me.FrFiltros.Controls.Add(Me.TCadena)
        Me.FrFiltros.Controls.Add(Me.TCentro)
        Me.FrFiltros.Controls.Add(Me.BCentro)
        Me.FrFiltros.Controls.Add(Me.BRutas)
        Me.FrFiltros.Controls.Add(Me.TRutas)
        Me.FrFiltros.Controls.Add(Me.CoPorcionado)
        Me.FrFiltros.Controls.Add(Me.BTercero)
        Me.FrFiltros.Controls.Add(Me.TTercero)
        Me.FrFiltros.Controls.Add(Me.TEstado)
        Me.FrFiltros.Controls.Add(Me.BTipo)
        Me.FrFiltros.Controls.Add(Me.TTipo)
        Me.FrFiltros.Controls.Add(Me.BArticulo)
        Me.FrFiltros.Controls.Add(Me.TArticulo)
        Me.FrFiltros.Controls.Add(Me.TFamilia)
        Me.FrFiltros.Controls.Add(Me.BFamilia)
        Me.FrFiltros.Controls.Add(Me.BAgente)
        Me.FrFiltros.Controls.Add(Me.TAgente)
        Me.FrFiltros.Controls.Add(Me.L_L_9)
        Me.FrFiltros.Controls.Add(Me.L_L_8)
        Me.FrFiltros.Controls.Add(Me.L_L_7)
        Me.FrFiltros.Controls.Add(Me.L_L_6)
        Me.FrFiltros.Controls.Add(Me.L_L_4)
        Me.FrFiltros.Controls.Add(Me.L_L_5)
        Me.FrFiltros.Controls.Add(Me.L_L_3)
        Me.FrFiltros.Controls.Add(Me.L_L_2)
        Me.FrFiltros.Controls.Add(Me.L_L_1)
        Me.FrFiltros.Controls.Add(Me.L_L_0)
        Me.FrFiltros.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrFiltros.Location = New System.Drawing.Point(6, 80)
        Me.FrFiltros.Name = "FrFiltros"
        Me.FrFiltros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFiltros.Size = New System.Drawing.Size(774, 80)
        Me.FrFiltros.TabIndex = 0
        Me.FrFiltros.TabStop = False
        Me.FrFiltros.Text = "Filtros"
        '
        'TLineaProduccion
        '
        Me.TLineaProduccion.AcceptsReturn = True
        Me.TLineaProduccion.BackColor = System.Drawing.SystemColors.Window
        Me.TLineaProduccion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLineaProduccion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLineaProduccion.Location = New System.Drawing.Point(704, 33)
        Me.TLineaProduccion.MaxLength = 0
        Me.TLineaProduccion.Name = "TLineaProduccion"
        Me.TLineaProduccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLineaProduccion.Size = New System.Drawing.Size(53, 20)
        Me.TLineaProduccion.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(595, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(106, 13)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Línea de producción"
        '
        'TCadena
        '
        Me.TCadena.AcceptsReturn = True
        Me.TCadena.BackColor = System.Drawing.SystemColors.Window
        Me.TCadena.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCadena.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCadena.Location = New System.Drawing.Point(704, 12)
        Me.TCadena.MaxLength = 0
        Me.TCadena.Name = "TCadena"
        Me.TCadena.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCadena.Size = New System.Drawing.Size(53, 20)
        Me.TCadena.TabIndex = 26
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.Enabled = False
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(270, 54)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(85, 20)
        Me.TCentro.TabIndex = 15
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.Enabled = False
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(355, 54)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 16
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        '
        'BRutas
        '
        Me.BRutas.BackColor = System.Drawing.SystemColors.Control
        Me.BRutas.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRutas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRutas.Location = New System.Drawing.Point(541, 33)
        Me.BRutas.Name = "BRutas"
        Me.BRutas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRutas.Size = New System.Drawing.Size(33, 21)
        Me.BRutas.TabIndex = 22
        Me.BRutas.Text = "..."
        Me.BRutas.UseVisualStyleBackColor = False
        '
        'TRutas
        '
        Me.TRutas.AcceptsReturn = True
        Me.TRutas.BackColor = System.Drawing.SystemColors.Window
        Me.TRutas.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRutas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRutas.Location = New System.Drawing.Point(472, 33)
        Me.TRutas.MaxLength = 0
        Me.TRutas.Name = "TRutas"
        Me.TRutas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRutas.Size = New System.Drawing.Size(69, 20)
        Me.TRutas.TabIndex = 21
        '
        'CoPorcionado
        '
        Me.CoPorcionado.BackColor = System.Drawing.SystemColors.Window
        Me.CoPorcionado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoPorcionado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPorcionado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoPorcionado.Location = New System.Drawing.Point(472, 54)
        Me.CoPorcionado.Name = "CoPorcionado"
        Me.CoPorcionado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoPorcionado.Size = New System.Drawing.Size(102, 21)
        Me.CoPorcionado.TabIndex = 24
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(355, 33)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 13
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(270, 33)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(85, 20)
        Me.TTercero.TabIndex = 12
        '
        'TEstado
        '
        Me.TEstado.AcceptsReturn = True
        Me.TEstado.BackColor = System.Drawing.SystemColors.Window
        Me.TEstado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEstado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEstado.Location = New System.Drawing.Point(53, 54)
        Me.TEstado.MaxLength = 0
        Me.TEstado.Name = "TEstado"
        Me.TEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEstado.Size = New System.Drawing.Size(100, 20)
        Me.TEstado.TabIndex = 7
        '
        'BTipo
        '
        Me.BTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipo.Location = New System.Drawing.Point(355, 12)
        Me.BTipo.Name = "BTipo"
        Me.BTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipo.Size = New System.Drawing.Size(33, 21)
        Me.BTipo.TabIndex = 10
        Me.BTipo.Text = "..."
        Me.BTipo.UseVisualStyleBackColor = False
        '
        'TTipo
        '
        Me.TTipo.AcceptsReturn = True
        Me.TTipo.BackColor = System.Drawing.SystemColors.Window
        Me.TTipo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipo.Location = New System.Drawing.Point(270, 12)
        Me.TTipo.MaxLength = 0
        Me.TTipo.Name = "TTipo"
        Me.TTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipo.Size = New System.Drawing.Size(85, 20)
        Me.TTipo.TabIndex = 9
        '
        'BArticulo
        '
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(154, 33)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BArticulo.TabIndex = 5
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        '
        'TArticulo
        '
        Me.TArticulo.AcceptsReturn = True
        Me.TArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulo.Location = New System.Drawing.Point(53, 33)
        Me.TArticulo.MaxLength = 0
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticulo.Size = New System.Drawing.Size(100, 20)
        Me.TArticulo.TabIndex = 4
        '
        'TFamilia
        '
        Me.TFamilia.AcceptsReturn = True
        Me.TFamilia.BackColor = System.Drawing.SystemColors.Window
        Me.TFamilia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFamilia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFamilia.Location = New System.Drawing.Point(53, 12)
        Me.TFamilia.MaxLength = 0
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFamilia.Size = New System.Drawing.Size(100, 20)
        Me.TFamilia.TabIndex = 1
        '
        'BFamilia
        '
        Me.BFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.BFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFamilia.Location = New System.Drawing.Point(154, 12)
        Me.BFamilia.Name = "BFamilia"
        Me.BFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFamilia.Size = New System.Drawing.Size(33, 21)
        Me.BFamilia.TabIndex = 2
        Me.BFamilia.Text = "..."
        Me.BFamilia.UseVisualStyleBackColor = False
        '
        'BAgente
        '
        Me.BAgente.BackColor = System.Drawing.SystemColors.Control
        Me.BAgente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgente.Location = New System.Drawing.Point(541, 12)
        Me.BAgente.Name = "BAgente"
        Me.BAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgente.Size = New System.Drawing.Size(33, 21)
        Me.BAgente.TabIndex = 19
        Me.BAgente.Text = "..."
        Me.BAgente.UseVisualStyleBackColor = False
        '
        'TAgente
        '
        Me.TAgente.AcceptsReturn = True
        Me.TAgente.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente.Location = New System.Drawing.Point(472, 12)
        Me.TAgente.MaxLength = 0
        Me.TAgente.Name = "TAgente"
        Me.TAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente.Size = New System.Drawing.Size(69, 20)
        Me.TAgente.TabIndex = 18
        '
        'L_L_9
        '
        Me.L_L_9.AutoSize = True
        Me.L_L_9.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_9.Location = New System.Drawing.Point(595, 16)
        Me.L_L_9.Name = "L_L_9"
        Me.L_L_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_9.Size = New System.Drawing.Size(44, 13)
        Me.L_L_9.TabIndex = 25
        Me.L_L_9.Text = "Cadena"
        '
        'L_L_8
        '
        Me.L_L_8.AutoSize = True
        Me.L_L_8.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_8.Location = New System.Drawing.Point(230, 58)
        Me.L_L_8.Name = "L_L_8"
        Me.L_L_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_8.Size = New System.Drawing.Size(38, 13)
        Me.L_L_8.TabIndex = 14
        Me.L_L_8.Text = "Centro"
        '
        'L_L_7
        '
        Me.L_L_7.AutoSize = True
        Me.L_L_7.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_7.Location = New System.Drawing.Point(408, 57)
        Me.L_L_7.Name = "L_L_7"
        Me.L_L_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_7.Size = New System.Drawing.Size(61, 13)
        Me.L_L_7.TabIndex = 23
        Me.L_L_7.Text = "Porcionado"
        '
        'L_L_6
        '
        Me.L_L_6.AutoSize = True
        Me.L_L_6.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_6.Location = New System.Drawing.Point(4, 16)
        Me.L_L_6.Name = "L_L_6"
        Me.L_L_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_6.Size = New System.Drawing.Size(39, 13)
        Me.L_L_6.TabIndex = 0
        Me.L_L_6.Text = "Familia"
        '
        'L_L_4
        '
        Me.L_L_4.AutoSize = True
        Me.L_L_4.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_4.Location = New System.Drawing.Point(229, 37)
        Me.L_L_4.Name = "L_L_4"
        Me.L_L_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_4.Size = New System.Drawing.Size(39, 13)
        Me.L_L_4.TabIndex = 11
        Me.L_L_4.Text = "Cliente"
        '
        'L_L_5
        '
        Me.L_L_5.AutoSize = True
        Me.L_L_5.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_5.Location = New System.Drawing.Point(428, 16)
        Me.L_L_5.Name = "L_L_5"
        Me.L_L_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_5.Size = New System.Drawing.Size(41, 13)
        Me.L_L_5.TabIndex = 17
        Me.L_L_5.Text = "Agente"
        '
        'L_L_3
        '
        Me.L_L_3.AutoSize = True
        Me.L_L_3.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_3.Location = New System.Drawing.Point(4, 58)
        Me.L_L_3.Name = "L_L_3"
        Me.L_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_3.Size = New System.Drawing.Size(40, 13)
        Me.L_L_3.TabIndex = 6
        Me.L_L_3.Text = "Estado"
        '
        'L_L_2
        '
        Me.L_L_2.AutoSize = True
        Me.L_L_2.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_2.Location = New System.Drawing.Point(229, 16)
        Me.L_L_2.Name = "L_L_2"
        Me.L_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_2.Size = New System.Drawing.Size(42, 13)
        Me.L_L_2.TabIndex = 8
        Me.L_L_2.Text = "Tipo cl."
        '
        'L_L_1
        '
        Me.L_L_1.AutoSize = True
        Me.L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_1.Location = New System.Drawing.Point(431, 37)
        Me.L_L_1.Name = "L_L_1"
        Me.L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_1.Size = New System.Drawing.Size(35, 13)
        Me.L_L_1.TabIndex = 20
        Me.L_L_1.Text = "Rutas"
        '
        'L_L_0
        '
        Me.L_L_0.AutoSize = True
        Me.L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_0.Location = New System.Drawing.Point(4, 37)
        Me.L_L_0.Name = "L_L_0"
        Me.L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_0.Size = New System.Drawing.Size(49, 13)
        Me.L_L_0.TabIndex = 3
        Me.L_L_0.Text = "Artículos"
        '
        'ChCentro
        '
        Me.ChCentro.AutoSize = True
        Me.ChCentro.BackColor = System.Drawing.SystemColors.Control
        Me.ChCentro.Checked = True
        Me.ChCentro.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChCentro.Location = New System.Drawing.Point(703, 34)
        Me.ChCentro.Name = "ChCentro"
        Me.ChCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChCentro.Size = New System.Drawing.Size(87, 17)
        Me.ChCentro.TabIndex = 5
        Me.ChCentro.Text = "Poner centro"
        Me.ChCentro.UseVisualStyleBackColor = False
        '
        'ChCliente
        '
        Me.ChCliente.AutoSize = True
        Me.ChCliente.BackColor = System.Drawing.SystemColors.Control
        Me.ChCliente.Checked = True
        Me.ChCliente.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChCliente.Location = New System.Drawing.Point(703, 18)
        Me.ChCliente.Name = "ChCliente"
        Me.ChCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChCliente.Size = New System.Drawing.Size(88, 17)
        Me.ChCliente.TabIndex = 4
        Me.ChCliente.Text = "Poner cliente"
        Me.ChCliente.UseVisualStyleBackColor = False
        '
        'FrTipo
        '
        Me.FrTipo.BackColor = System.Drawing.SystemColors.Control
        Me.FrTipo.Controls.Add(Me.OTipo_1)
        Me.FrTipo.Controls.Add(Me.OTipo_0)
        Me.FrTipo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FrTipo.Location = New System.Drawing.Point(786, 85)
        Me.FrTipo.Name = "FrTipo"
        Me.FrTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipo.Size = New System.Drawing.Size(149, 69)
        Me.FrTipo.TabIndex = 3
        Me.FrTipo.TabStop = False
        Me.FrTipo.Text = "Líneas de pedido"
        '
        'OTipo_1
        '
        Me.OTipo_1.AutoSize = True
        Me.OTipo_1.BackColor = System.Drawing.SystemColors.Control
        Me.OTipo_1.Checked = True
        Me.OTipo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipo_1.Location = New System.Drawing.Point(7, 38)
        Me.OTipo_1.Name = "OTipo_1"
        Me.OTipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipo_1.Size = New System.Drawing.Size(117, 17)
        Me.OTipo_1.TabIndex = 1
        Me.OTipo_1.TabStop = True
        Me.OTipo_1.Text = "Sólo las pendientes"
        Me.OTipo_1.UseVisualStyleBackColor = False
        '
        'OTipo_0
        '
        Me.OTipo_0.AutoSize = True
        Me.OTipo_0.BackColor = System.Drawing.SystemColors.Control
        Me.OTipo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipo_0.Location = New System.Drawing.Point(7, 16)
        Me.OTipo_0.Name = "OTipo_0"
        Me.OTipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipo_0.Size = New System.Drawing.Size(138, 17)
        Me.OTipo_0.TabIndex = 0
        Me.OTipo_0.TabStop = True
        Me.OTipo_0.Text = "Todas, incluso cerradas"
        Me.OTipo_0.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BFechaEntregaHasta)
        Me.GroupBox1.Controls.Add(Me.TFechaEntregaHasta)
        Me.GroupBox1.Controls.Add(Me.BFechaEntregaDesde)
        Me.GroupBox1.Controls.Add(Me.TFechaEntregaDesde)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(207, 5)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(162, 69)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Fecha de entrega"
        '
        'BFechaEntregaHasta
        '
        Me.BFechaEntregaHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaEntregaHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEntregaHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEntregaHasta.Location = New System.Drawing.Point(121, 41)
        Me.BFechaEntregaHasta.Name = "BFechaEntregaHasta"
        Me.BFechaEntregaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEntregaHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaEntregaHasta.TabIndex = 5
        Me.BFechaEntregaHasta.TabStop = False
        Me.BFechaEntregaHasta.Text = "..."
        Me.BFechaEntregaHasta.UseVisualStyleBackColor = False
        '
        'TFechaEntregaHasta
        '
        Me.TFechaEntregaHasta.AcceptsReturn = True
        Me.TFechaEntregaHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaEntregaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaEntregaHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaEntregaHasta.Location = New System.Drawing.Point(49, 42)
        Me.TFechaEntregaHasta.MaxLength = 0
        Me.TFechaEntregaHasta.Name = "TFechaEntregaHasta"
        Me.TFechaEntregaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaEntregaHasta.Size = New System.Drawing.Size(71, 20)
        Me.TFechaEntregaHasta.TabIndex = 4
        '
        'BFechaEntregaDesde
        '
        Me.BFechaEntregaDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaEntregaDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEntregaDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEntregaDesde.Location = New System.Drawing.Point(121, 20)
        Me.BFechaEntregaDesde.Name = "BFechaEntregaDesde"
        Me.BFechaEntregaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEntregaDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaEntregaDesde.TabIndex = 2
        Me.BFechaEntregaDesde.TabStop = False
        Me.BFechaEntregaDesde.Text = "..."
        Me.BFechaEntregaDesde.UseVisualStyleBackColor = False
        '
        'TFechaEntregaDesde
        '
        Me.TFechaEntregaDesde.AcceptsReturn = True
        Me.TFechaEntregaDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaEntregaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaEntregaDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaEntregaDesde.Location = New System.Drawing.Point(49, 21)
        Me.TFechaEntregaDesde.MaxLength = 0
        Me.TFechaEntregaDesde.Name = "TFechaEntregaDesde"
        Me.TFechaEntregaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaEntregaDesde.Size = New System.Drawing.Size(71, 20)
        Me.TFechaEntregaDesde.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(5, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(35, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Hasta"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Desde"
        '
        'GrFechaPedido
        '
        Me.GrFechaPedido.Controls.Add(Me.Label3)
        Me.GrFechaPedido.Controls.Add(Me.Label4)
        Me.GrFechaPedido.Controls.Add(Me.BFechaPedidoHasta)
        Me.GrFechaPedido.Controls.Add(Me.TFechaPedidoHasta)
        Me.GrFechaPedido.Controls.Add(Me.BFechaPedidoDesde)
        Me.GrFechaPedido.Controls.Add(Me.TFechaPedidoDesde)
        Me.GrFechaPedido.Location = New System.Drawing.Point(6, 5)
        Me.GrFechaPedido.Name = "GrFechaPedido"
        Me.GrFechaPedido.Size = New System.Drawing.Size(195, 69)
        Me.GrFechaPedido.TabIndex = 1
        Me.GrFechaPedido.TabStop = False
        Me.GrFechaPedido.Text = "Fecha de pedido"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(6, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Hasta"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(6, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Desde"
        '
        'BFechaPedidoHasta
        '
        Me.BFechaPedidoHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaPedidoHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaPedidoHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaPedidoHasta.Location = New System.Drawing.Point(154, 41)
        Me.BFechaPedidoHasta.Name = "BFechaPedidoHasta"
        Me.BFechaPedidoHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaPedidoHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaPedidoHasta.TabIndex = 5
        Me.BFechaPedidoHasta.TabStop = False
        Me.BFechaPedidoHasta.Text = "..."
        Me.BFechaPedidoHasta.UseVisualStyleBackColor = False
        '
        'TFechaPedidoHasta
        '
        Me.TFechaPedidoHasta.AcceptsReturn = True
        Me.TFechaPedidoHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaPedidoHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaPedidoHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaPedidoHasta.Location = New System.Drawing.Point(49, 42)
        Me.TFechaPedidoHasta.MaxLength = 0
        Me.TFechaPedidoHasta.Name = "TFechaPedidoHasta"
        Me.TFechaPedidoHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaPedidoHasta.Size = New System.Drawing.Size(104, 20)
        Me.TFechaPedidoHasta.TabIndex = 4
        '
        'BFechaPedidoDesde
        '
        Me.BFechaPedidoDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaPedidoDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaPedidoDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaPedidoDesde.Location = New System.Drawing.Point(154, 20)
        Me.BFechaPedidoDesde.Name = "BFechaPedidoDesde"
        Me.BFechaPedidoDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaPedidoDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaPedidoDesde.TabIndex = 2
        Me.BFechaPedidoDesde.TabStop = False
        Me.BFechaPedidoDesde.Text = "..."
        Me.BFechaPedidoDesde.UseVisualStyleBackColor = False
        '
        'TFechaPedidoDesde
        '
        Me.TFechaPedidoDesde.AcceptsReturn = True
        Me.TFechaPedidoDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaPedidoDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaPedidoDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaPedidoDesde.Location = New System.Drawing.Point(49, 21)
        Me.TFechaPedidoDesde.MaxLength = 0
        Me.TFechaPedidoDesde.Name = "TFechaPedidoDesde"
        Me.TFechaPedidoDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaPedidoDesde.Size = New System.Drawing.Size(104, 20)
        Me.TFechaPedidoDesde.TabIndex = 1
        '
        'L1
        '
        Me.L1.BackColor = System.Drawing.SystemColors.Window
        Me.L1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.L1.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.L1.ItemHeight = 14
        Me.L1.Location = New System.Drawing.Point(0, 0)
        Me.L1.Name = "L1"
        Me.L1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L1.Size = New System.Drawing.Size(990, 368)
        Me.L1.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.BPreparacionPrevFin)
        Me.GroupBox8.Controls.Add(Me.TPreparacionPrevFin)
        Me.GroupBox8.Controls.Add(Me.TPreparacionPrevIni)
        Me.GroupBox8.Controls.Add(Me.BPreparacionPrevIni)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox8.Location = New System.Drawing.Point(530, 5)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox8.Size = New System.Drawing.Size(149, 71)
        Me.GroupBox8.TabIndex = 19
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "F. prevista FABRICACION"
        '
        'BPreparacionPrevFin
        '
        Me.BPreparacionPrevFin.BackColor = System.Drawing.SystemColors.Control
        Me.BPreparacionPrevFin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPreparacionPrevFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPreparacionPrevFin.Location = New System.Drawing.Point(111, 40)
        Me.BPreparacionPrevFin.Name = "BPreparacionPrevFin"
        Me.BPreparacionPrevFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPreparacionPrevFin.Size = New System.Drawing.Size(33, 21)
        Me.BPreparacionPrevFin.TabIndex = 5
        Me.BPreparacionPrevFin.TabStop = False
        Me.BPreparacionPrevFin.Text = "..."
        Me.BPreparacionPrevFin.UseVisualStyleBackColor = False
        '
        'TPreparacionPrevFin
        '
        Me.TPreparacionPrevFin.AcceptsReturn = True
        Me.TPreparacionPrevFin.BackColor = System.Drawing.SystemColors.Window
        Me.TPreparacionPrevFin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPreparacionPrevFin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPreparacionPrevFin.Location = New System.Drawing.Point(41, 40)
        Me.TPreparacionPrevFin.MaxLength = 0
        Me.TPreparacionPrevFin.Name = "TPreparacionPrevFin"
        Me.TPreparacionPrevFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPreparacionPrevFin.Size = New System.Drawing.Size(69, 20)
        Me.TPreparacionPrevFin.TabIndex = 4
        '
        'TPreparacionPrevIni
        '
        Me.TPreparacionPrevIni.AcceptsReturn = True
        Me.TPreparacionPrevIni.BackColor = System.Drawing.SystemColors.Window
        Me.TPreparacionPrevIni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPreparacionPrevIni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPreparacionPrevIni.Location = New System.Drawing.Point(41, 19)
        Me.TPreparacionPrevIni.MaxLength = 0
        Me.TPreparacionPrevIni.Name = "TPreparacionPrevIni"
        Me.TPreparacionPrevIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPreparacionPrevIni.Size = New System.Drawing.Size(69, 20)
        Me.TPreparacionPrevIni.TabIndex = 1
        '
        'BPreparacionPrevIni
        '
        Me.BPreparacionPrevIni.BackColor = System.Drawing.SystemColors.Control
        Me.BPreparacionPrevIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPreparacionPrevIni.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPreparacionPrevIni.Location = New System.Drawing.Point(111, 19)
        Me.BPreparacionPrevIni.Name = "BPreparacionPrevIni"
        Me.BPreparacionPrevIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPreparacionPrevIni.Size = New System.Drawing.Size(33, 21)
        Me.BPreparacionPrevIni.TabIndex = 2
        Me.BPreparacionPrevIni.TabStop = False
        Me.BPreparacionPrevIni.Text = "..."
        Me.BPreparacionPrevIni.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(4, 43)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(35, 13)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Hasta"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(4, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(38, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Desde"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.BCierrePrevFin)
        Me.GroupBox2.Controls.Add(Me.TCierrePrevFin)
        Me.GroupBox2.Controls.Add(Me.TCierrePrevIni)
        Me.GroupBox2.Controls.Add(Me.BCierrePrevIni)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(375, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(149, 71)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "F. prevista CIERRE"
        '
        'BCierrePrevFin
        '
        Me.BCierrePrevFin.BackColor = System.Drawing.SystemColors.Control
        Me.BCierrePrevFin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCierrePrevFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCierrePrevFin.Location = New System.Drawing.Point(111, 40)
        Me.BCierrePrevFin.Name = "BCierrePrevFin"
        Me.BCierrePrevFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCierrePrevFin.Size = New System.Drawing.Size(33, 21)
        Me.BCierrePrevFin.TabIndex = 5
        Me.BCierrePrevFin.TabStop = False
        Me.BCierrePrevFin.Text = "..."
        Me.BCierrePrevFin.UseVisualStyleBackColor = False
        '
        'TCierrePrevFin
        '
        Me.TCierrePrevFin.AcceptsReturn = True
        Me.TCierrePrevFin.BackColor = System.Drawing.SystemColors.Window
        Me.TCierrePrevFin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCierrePrevFin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCierrePrevFin.Location = New System.Drawing.Point(41, 40)
        Me.TCierrePrevFin.MaxLength = 0
        Me.TCierrePrevFin.Name = "TCierrePrevFin"
        Me.TCierrePrevFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCierrePrevFin.Size = New System.Drawing.Size(69, 20)
        Me.TCierrePrevFin.TabIndex = 4
        '
        'TCierrePrevIni
        '
        Me.TCierrePrevIni.AcceptsReturn = True
        Me.TCierrePrevIni.BackColor = System.Drawing.SystemColors.Window
        Me.TCierrePrevIni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCierrePrevIni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCierrePrevIni.Location = New System.Drawing.Point(41, 19)
        Me.TCierrePrevIni.MaxLength = 0
        Me.TCierrePrevIni.Name = "TCierrePrevIni"
        Me.TCierrePrevIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCierrePrevIni.Size = New System.Drawing.Size(69, 20)
        Me.TCierrePrevIni.TabIndex = 1
        '
        'BCierrePrevIni
        '
        Me.BCierrePrevIni.BackColor = System.Drawing.SystemColors.Control
        Me.BCierrePrevIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCierrePrevIni.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCierrePrevIni.Location = New System.Drawing.Point(111, 19)
        Me.BCierrePrevIni.Name = "BCierrePrevIni"
        Me.BCierrePrevIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCierrePrevIni.Size = New System.Drawing.Size(33, 21)
        Me.BCierrePrevIni.TabIndex = 2
        Me.BCierrePrevIni.TabStop = False
        Me.BCierrePrevIni.Text = "..."
        Me.BCierrePrevIni.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(4, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Hasta"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(4, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Desde"
        '
        'FAlbVArticulosPedidos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(990, 562)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FAlbVArticulosPedidos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Artículos de los pedidos pendientes"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel1.PerformLayout()
        Me.SplitC.Panel2.ResumeLayout(False)
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        Me.FrFiltros.ResumeLayout(False)
        Me.FrFiltros.PerformLayout()
        Me.FrTipo.ResumeLayout(False)
        Me.FrTipo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrFechaPedido.ResumeLayout(False)
        Me.GrFechaPedido.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Rellenar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSL_Info As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents SplitC As System.Windows.Forms.SplitContainer
    Friend WithEvents GrFechaPedido As System.Windows.Forms.GroupBox
    Public WithEvents BFechaPedidoHasta As System.Windows.Forms.Button
    Public WithEvents TFechaPedidoHasta As System.Windows.Forms.TextBox
    Public WithEvents BFechaPedidoDesde As System.Windows.Forms.Button
    Public WithEvents TFechaPedidoDesde As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents BFechaEntregaHasta As System.Windows.Forms.Button
    Public WithEvents TFechaEntregaHasta As System.Windows.Forms.TextBox
    Public WithEvents BFechaEntregaDesde As System.Windows.Forms.Button
    Public WithEvents TFechaEntregaDesde As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents FrFiltros As System.Windows.Forms.GroupBox
    Public WithEvents TCadena As System.Windows.Forms.TextBox
    Public WithEvents TCentro As System.Windows.Forms.TextBox
    Public WithEvents BCentro As System.Windows.Forms.Button
    Public WithEvents BRutas As System.Windows.Forms.Button
    Public WithEvents TRutas As System.Windows.Forms.TextBox
    Public WithEvents CoPorcionado As System.Windows.Forms.ComboBox
    Public WithEvents BTercero As System.Windows.Forms.Button
    Public WithEvents TTercero As System.Windows.Forms.TextBox
    Public WithEvents TEstado As System.Windows.Forms.TextBox
    Public WithEvents BTipo As System.Windows.Forms.Button
    Public WithEvents TTipo As System.Windows.Forms.TextBox
    Public WithEvents BArticulo As System.Windows.Forms.Button
    Public WithEvents TArticulo As System.Windows.Forms.TextBox
    Public WithEvents TFamilia As System.Windows.Forms.TextBox
    Public WithEvents BFamilia As System.Windows.Forms.Button
    Public WithEvents BAgente As System.Windows.Forms.Button
    Public WithEvents TAgente As System.Windows.Forms.TextBox
    Public WithEvents L_L_9 As System.Windows.Forms.Label
    Public WithEvents L_L_8 As System.Windows.Forms.Label
    Public WithEvents L_L_7 As System.Windows.Forms.Label
    Public WithEvents L_L_6 As System.Windows.Forms.Label
    Public WithEvents L_L_4 As System.Windows.Forms.Label
    Public WithEvents L_L_5 As System.Windows.Forms.Label
    Public WithEvents L_L_3 As System.Windows.Forms.Label
    Public WithEvents L_L_2 As System.Windows.Forms.Label
    Public WithEvents L_L_1 As System.Windows.Forms.Label
    Public WithEvents L_L_0 As System.Windows.Forms.Label
    Public WithEvents ChCentro As System.Windows.Forms.CheckBox
    Public WithEvents ChCliente As System.Windows.Forms.CheckBox
    Public WithEvents FrTipo As System.Windows.Forms.GroupBox
    Public WithEvents OTipo_1 As System.Windows.Forms.RadioButton
    Public WithEvents OTipo_0 As System.Windows.Forms.RadioButton
    Public WithEvents L1 As System.Windows.Forms.ListBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_VistaPrevia As System.Windows.Forms.ToolStripButton
    Public WithEvents ChObs As System.Windows.Forms.CheckBox
    Public WithEvents TLineaProduccion As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Public WithEvents BPreparacionPrevFin As System.Windows.Forms.Button
    Public WithEvents TPreparacionPrevFin As System.Windows.Forms.TextBox
    Public WithEvents TPreparacionPrevIni As System.Windows.Forms.TextBox
    Public WithEvents BPreparacionPrevIni As System.Windows.Forms.Button
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents BCierrePrevFin As System.Windows.Forms.Button
    Public WithEvents TCierrePrevFin As System.Windows.Forms.TextBox
    Public WithEvents TCierrePrevIni As System.Windows.Forms.TextBox
    Public WithEvents BCierrePrevIni As System.Windows.Forms.Button
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
End Class
End Namespace
