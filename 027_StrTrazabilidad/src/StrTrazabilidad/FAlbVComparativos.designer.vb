Namespace StrTrazabilidad
Partial Class FAlbVComparativos
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.FrFechasProd_0 = New System.Windows.Forms.GroupBox()
        Me.CoBlanco_0 = New System.Windows.Forms.ComboBox()
        Me.TEje_0 = New System.Windows.Forms.TextBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.LFecha_6 = New System.Windows.Forms.Label()
        Me.LFecha_4 = New System.Windows.Forms.Label()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.FrFechasProd_1 = New System.Windows.Forms.GroupBox()
        Me.CoBlanco_1 = New System.Windows.Forms.ComboBox()
        Me.TEje_1 = New System.Windows.Forms.TextBox()
        Me.BFecha_3 = New System.Windows.Forms.Button()
        Me.TFecha_3 = New System.Windows.Forms.TextBox()
        Me.TFecha_2 = New System.Windows.Forms.TextBox()
        Me.BFecha_2 = New System.Windows.Forms.Button()
        Me.LFecha_7 = New System.Windows.Forms.Label()
        Me.LFecha_5 = New System.Windows.Forms.Label()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GrPeriodo = New System.Windows.Forms.GroupBox()
        Me.GrCampos = New System.Windows.Forms.GroupBox()
        Me.RaCampoImporte = New System.Windows.Forms.RadioButton()
        Me.RaCampoKg = New System.Windows.Forms.RadioButton()
        Me.CoPeriodo = New System.Windows.Forms.ComboBox()
        Me.TEjercicio = New System.Windows.Forms.TextBox()
        Me.BHasta = New System.Windows.Forms.Button()
        Me.BDesde = New System.Windows.Forms.Button()
        Me.THasta = New System.Windows.Forms.TextBox()
        Me.TDesde = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GrNuevos = New System.Windows.Forms.GroupBox()
        Me.RaPerdidos = New System.Windows.Forms.RadioButton()
        Me.RaNuevosTodos = New System.Windows.Forms.RadioButton()
        Me.RaNuevos = New System.Windows.Forms.RadioButton()
        Me.FrClientes = New System.Windows.Forms.GroupBox()
        Me.LTotalPer_1 = New System.Windows.Forms.Label()
        Me.LTotalPer_0 = New System.Windows.Forms.Label()
        Me.LPeriodo_1 = New System.Windows.Forms.Label()
        Me.LPeriodo_0 = New System.Windows.Forms.Label()
        Me.FrDivisa = New System.Windows.Forms.GroupBox()
        Me.ODivisa_1 = New System.Windows.Forms.RadioButton()
        Me.ODivisa_0 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.OFecha_0 = New System.Windows.Forms.RadioButton()
        Me.OFecha_1 = New System.Windows.Forms.RadioButton()
        Me.CoValidos = New System.Windows.Forms.ComboBox()
        Me.FrFiltros = New System.Windows.Forms.GroupBox()
        Me.CoTipoMarca = New System.Windows.Forms.ComboBox()
        Me.CoMarcados = New System.Windows.Forms.ComboBox()
        Me.L_L_19 = New System.Windows.Forms.Label()
        Me.BComercialInterno = New System.Windows.Forms.Button()
        Me.TComercialInterno = New System.Windows.Forms.TextBox()
        Me.BAgente3 = New System.Windows.Forms.Button()
        Me.TAgente3 = New System.Windows.Forms.TextBox()
        Me.TCadena = New System.Windows.Forms.TextBox()
        Me.TCodCanal = New System.Windows.Forms.TextBox()
        Me.TAgente2 = New System.Windows.Forms.TextBox()
        Me.BAgente2 = New System.Windows.Forms.Button()
        Me.BAgente = New System.Windows.Forms.Button()
        Me.TAgente = New System.Windows.Forms.TextBox()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.TTipoTercero = New System.Windows.Forms.TextBox()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.l_l = New System.Windows.Forms.Label()
        Me.FrTipoLista = New System.Windows.Forms.GroupBox()
        Me.GrAgente = New System.Windows.Forms.GroupBox()
        Me.RaAgente3 = New System.Windows.Forms.RadioButton()
        Me.RaAgente2 = New System.Windows.Forms.RadioButton()
        Me.RaAgente1 = New System.Windows.Forms.RadioButton()
        Me.ChCentros = New System.Windows.Forms.CheckBox()
        Me.OTipoLista_2 = New System.Windows.Forms.RadioButton()
        Me.OTipoLista_1 = New System.Windows.Forms.RadioButton()
        Me.OTipoLista_0 = New System.Windows.Forms.RadioButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TS1.SuspendLayout()
        Me.FrFechasProd_0.SuspendLayout()
        Me.FrFechasProd_1.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GrPeriodo.SuspendLayout()
        Me.GrCampos.SuspendLayout()
        Me.GrNuevos.SuspendLayout()
        Me.FrClientes.SuspendLayout()
        Me.FrDivisa.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FrFiltros.SuspendLayout()
        Me.FrTipoLista.SuspendLayout()
        Me.GrAgente.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.TSB_RehacerLista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 0)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(803, 25)
        Me.TS1.TabIndex = 2
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.DarkGreen
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(227, 22)
        Me.ToolStripLabel1.Text = "Comparativos albaranes de venta"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar listado"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(104, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'FrFechasProd_0
        '
        Me.FrFechasProd_0.BackColor = System.Drawing.Color.Transparent
        Me.FrFechasProd_0.Controls.Add(Me.CoBlanco_0)
        Me.FrFechasProd_0.Controls.Add(Me.TEje_0)
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_6)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_4)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_0)
        Me.FrFechasProd_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechasProd_0.Location = New System.Drawing.Point(6, 6)
        Me.FrFechasProd_0.Name = "FrFechasProd_0"
        Me.FrFechasProd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechasProd_0.Size = New System.Drawing.Size(164, 101)
        Me.FrFechasProd_0.TabIndex = 9
        Me.FrFechasProd_0.TabStop = False
        Me.FrFechasProd_0.Text = "Periodo ACTUAL"
        '
        'CoBlanco_0
        '
        Me.CoBlanco_0.BackColor = System.Drawing.SystemColors.Window
        Me.CoBlanco_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoBlanco_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBlanco_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoBlanco_0.Location = New System.Drawing.Point(66, 76)
        Me.CoBlanco_0.Name = "CoBlanco_0"
        Me.CoBlanco_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoBlanco_0.Size = New System.Drawing.Size(87, 21)
        Me.CoBlanco_0.TabIndex = 53
        '
        'TEje_0
        '
        Me.TEje_0.AcceptsReturn = True
        Me.TEje_0.BackColor = System.Drawing.SystemColors.Window
        Me.TEje_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEje_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEje_0.Location = New System.Drawing.Point(66, 55)
        Me.TEje_0.MaxLength = 0
        Me.TEje_0.Name = "TEje_0"
        Me.TEje_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEje_0.Size = New System.Drawing.Size(87, 20)
        Me.TEje_0.TabIndex = 43
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(120, 34)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_1.TabIndex = 11
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(120, 13)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_0.TabIndex = 10
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(50, 34)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_1.TabIndex = 9
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(50, 13)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_0.TabIndex = 8
        '
        'LFecha_6
        '
        Me.LFecha_6.AutoSize = True
        Me.LFecha_6.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_6.Location = New System.Drawing.Point(6, 80)
        Me.LFecha_6.Name = "LFecha_6"
        Me.LFecha_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_6.Size = New System.Drawing.Size(55, 13)
        Me.LFecha_6.TabIndex = 55
        Me.LFecha_6.Text = "Productos"
        '
        'LFecha_4
        '
        Me.LFecha_4.AutoSize = True
        Me.LFecha_4.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_4.Location = New System.Drawing.Point(6, 59)
        Me.LFecha_4.Name = "LFecha_4"
        Me.LFecha_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_4.Size = New System.Drawing.Size(47, 13)
        Me.LFecha_4.TabIndex = 44
        Me.LFecha_4.Text = "Ejercicio"
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(6, 38)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_1.TabIndex = 13
        Me.LFecha_1.Text = "Hasta"
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(6, 17)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_0.TabIndex = 12
        Me.LFecha_0.Text = "Desde"
        '
        'FrFechasProd_1
        '
        Me.FrFechasProd_1.BackColor = System.Drawing.Color.Transparent
        Me.FrFechasProd_1.Controls.Add(Me.CoBlanco_1)
        Me.FrFechasProd_1.Controls.Add(Me.TEje_1)
        Me.FrFechasProd_1.Controls.Add(Me.BFecha_3)
        Me.FrFechasProd_1.Controls.Add(Me.TFecha_3)
        Me.FrFechasProd_1.Controls.Add(Me.TFecha_2)
        Me.FrFechasProd_1.Controls.Add(Me.BFecha_2)
        Me.FrFechasProd_1.Controls.Add(Me.LFecha_7)
        Me.FrFechasProd_1.Controls.Add(Me.LFecha_5)
        Me.FrFechasProd_1.Controls.Add(Me.LFecha_3)
        Me.FrFechasProd_1.Controls.Add(Me.LFecha_2)
        Me.FrFechasProd_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechasProd_1.Location = New System.Drawing.Point(175, 6)
        Me.FrFechasProd_1.Name = "FrFechasProd_1"
        Me.FrFechasProd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechasProd_1.Size = New System.Drawing.Size(161, 101)
        Me.FrFechasProd_1.TabIndex = 8
        Me.FrFechasProd_1.TabStop = False
        Me.FrFechasProd_1.Text = "Periodo ANTERIOR"
        '
        'CoBlanco_1
        '
        Me.CoBlanco_1.BackColor = System.Drawing.SystemColors.Window
        Me.CoBlanco_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoBlanco_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBlanco_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoBlanco_1.Location = New System.Drawing.Point(64, 76)
        Me.CoBlanco_1.Name = "CoBlanco_1"
        Me.CoBlanco_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoBlanco_1.Size = New System.Drawing.Size(86, 21)
        Me.CoBlanco_1.TabIndex = 54
        '
        'TEje_1
        '
        Me.TEje_1.AcceptsReturn = True
        Me.TEje_1.BackColor = System.Drawing.SystemColors.Window
        Me.TEje_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEje_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEje_1.Location = New System.Drawing.Point(64, 55)
        Me.TEje_1.MaxLength = 0
        Me.TEje_1.Name = "TEje_1"
        Me.TEje_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEje_1.Size = New System.Drawing.Size(86, 20)
        Me.TEje_1.TabIndex = 45
        '
        'BFecha_3
        '
        Me.BFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_3.Location = New System.Drawing.Point(117, 34)
        Me.BFecha_3.Name = "BFecha_3"
        Me.BFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_3.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_3.TabIndex = 1
        Me.BFecha_3.Text = "..."
        Me.BFecha_3.UseVisualStyleBackColor = False
        '
        'TFecha_3
        '
        Me.TFecha_3.AcceptsReturn = True
        Me.TFecha_3.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_3.Location = New System.Drawing.Point(48, 34)
        Me.TFecha_3.MaxLength = 0
        Me.TFecha_3.Name = "TFecha_3"
        Me.TFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_3.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_3.TabIndex = 3
        '
        'TFecha_2
        '
        Me.TFecha_2.AcceptsReturn = True
        Me.TFecha_2.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_2.Location = New System.Drawing.Point(48, 13)
        Me.TFecha_2.MaxLength = 0
        Me.TFecha_2.Name = "TFecha_2"
        Me.TFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_2.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_2.TabIndex = 4
        '
        'BFecha_2
        '
        Me.BFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_2.Location = New System.Drawing.Point(117, 13)
        Me.BFecha_2.Name = "BFecha_2"
        Me.BFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_2.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_2.TabIndex = 2
        Me.BFecha_2.Text = "..."
        Me.BFecha_2.UseVisualStyleBackColor = False
        '
        'LFecha_7
        '
        Me.LFecha_7.AutoSize = True
        Me.LFecha_7.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_7.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_7.Location = New System.Drawing.Point(4, 80)
        Me.LFecha_7.Name = "LFecha_7"
        Me.LFecha_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_7.Size = New System.Drawing.Size(55, 13)
        Me.LFecha_7.TabIndex = 56
        Me.LFecha_7.Text = "Productos"
        '
        'LFecha_5
        '
        Me.LFecha_5.AutoSize = True
        Me.LFecha_5.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_5.Location = New System.Drawing.Point(4, 59)
        Me.LFecha_5.Name = "LFecha_5"
        Me.LFecha_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_5.Size = New System.Drawing.Size(47, 13)
        Me.LFecha_5.TabIndex = 46
        Me.LFecha_5.Text = "Ejercicio"
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(4, 16)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_3.TabIndex = 6
        Me.LFecha_3.Text = "Desde"
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(4, 38)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_2.TabIndex = 5
        Me.LFecha_2.Text = "Hasta"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.TabC)
        Me.PanelTop.Controls.Add(Me.GrNuevos)
        Me.PanelTop.Controls.Add(Me.FrClientes)
        Me.PanelTop.Controls.Add(Me.FrDivisa)
        Me.PanelTop.Controls.Add(Me.Frame1)
        Me.PanelTop.Controls.Add(Me.CoValidos)
        Me.PanelTop.Controls.Add(Me.FrFiltros)
        Me.PanelTop.Controls.Add(Me.FrTipoLista)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 25)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(803, 226)
        Me.PanelTop.TabIndex = 10
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Location = New System.Drawing.Point(3, 7)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(350, 140)
        Me.TabC.TabIndex = 51
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.FrFechasProd_0)
        Me.TabPage1.Controls.Add(Me.FrFechasProd_1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(342, 114)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Comparativo entre dos periodos"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GrPeriodo)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(342, 114)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Comparativo periódico"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GrPeriodo
        '
        Me.GrPeriodo.BackColor = System.Drawing.Color.Transparent
        Me.GrPeriodo.Controls.Add(Me.GrCampos)
        Me.GrPeriodo.Controls.Add(Me.CoPeriodo)
        Me.GrPeriodo.Controls.Add(Me.TEjercicio)
        Me.GrPeriodo.Controls.Add(Me.BHasta)
        Me.GrPeriodo.Controls.Add(Me.BDesde)
        Me.GrPeriodo.Controls.Add(Me.THasta)
        Me.GrPeriodo.Controls.Add(Me.TDesde)
        Me.GrPeriodo.Controls.Add(Me.Label8)
        Me.GrPeriodo.Controls.Add(Me.Label9)
        Me.GrPeriodo.Controls.Add(Me.Label10)
        Me.GrPeriodo.Controls.Add(Me.Label11)
        Me.GrPeriodo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrPeriodo.Location = New System.Drawing.Point(6, 6)
        Me.GrPeriodo.Name = "GrPeriodo"
        Me.GrPeriodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrPeriodo.Size = New System.Drawing.Size(330, 101)
        Me.GrPeriodo.TabIndex = 10
        Me.GrPeriodo.TabStop = False
        Me.GrPeriodo.Text = "Periodo"
        '
        'GrCampos
        '
        Me.GrCampos.Controls.Add(Me.RaCampoImporte)
        Me.GrCampos.Controls.Add(Me.RaCampoKg)
        Me.GrCampos.Location = New System.Drawing.Point(180, 13)
        Me.GrCampos.Name = "GrCampos"
        Me.GrCampos.Size = New System.Drawing.Size(144, 64)
        Me.GrCampos.TabIndex = 56
        Me.GrCampos.TabStop = False
        Me.GrCampos.Text = "Campo"
        '
        'RaCampoImporte
        '
        Me.RaCampoImporte.AutoSize = True
        Me.RaCampoImporte.BackColor = System.Drawing.Color.Transparent
        Me.RaCampoImporte.Checked = True
        Me.RaCampoImporte.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaCampoImporte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaCampoImporte.Location = New System.Drawing.Point(18, 16)
        Me.RaCampoImporte.Name = "RaCampoImporte"
        Me.RaCampoImporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaCampoImporte.Size = New System.Drawing.Size(96, 17)
        Me.RaCampoImporte.TabIndex = 44
        Me.RaCampoImporte.TabStop = True
        Me.RaCampoImporte.Text = "Base imponible"
        Me.RaCampoImporte.UseVisualStyleBackColor = False
        '
        'RaCampoKg
        '
        Me.RaCampoKg.AutoSize = True
        Me.RaCampoKg.BackColor = System.Drawing.Color.Transparent
        Me.RaCampoKg.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaCampoKg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaCampoKg.Location = New System.Drawing.Point(18, 35)
        Me.RaCampoKg.Name = "RaCampoKg"
        Me.RaCampoKg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaCampoKg.Size = New System.Drawing.Size(38, 17)
        Me.RaCampoKg.TabIndex = 43
        Me.RaCampoKg.TabStop = True
        Me.RaCampoKg.Text = "Kg"
        Me.RaCampoKg.UseVisualStyleBackColor = False
        '
        'CoPeriodo
        '
        Me.CoPeriodo.BackColor = System.Drawing.SystemColors.Window
        Me.CoPeriodo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPeriodo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoPeriodo.Location = New System.Drawing.Point(66, 57)
        Me.CoPeriodo.Name = "CoPeriodo"
        Me.CoPeriodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoPeriodo.Size = New System.Drawing.Size(87, 21)
        Me.CoPeriodo.TabIndex = 53
        '
        'TEjercicio
        '
        Me.TEjercicio.AcceptsReturn = True
        Me.TEjercicio.BackColor = System.Drawing.SystemColors.Window
        Me.TEjercicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjercicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjercicio.Location = New System.Drawing.Point(66, 81)
        Me.TEjercicio.MaxLength = 0
        Me.TEjercicio.Name = "TEjercicio"
        Me.TEjercicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjercicio.Size = New System.Drawing.Size(87, 20)
        Me.TEjercicio.TabIndex = 43
        Me.TEjercicio.Visible = False
        '
        'BHasta
        '
        Me.BHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BHasta.Location = New System.Drawing.Point(120, 34)
        Me.BHasta.Name = "BHasta"
        Me.BHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BHasta.Size = New System.Drawing.Size(33, 21)
        Me.BHasta.TabIndex = 11
        Me.BHasta.Text = "..."
        Me.BHasta.UseVisualStyleBackColor = False
        '
        'BDesde
        '
        Me.BDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDesde.Location = New System.Drawing.Point(120, 13)
        Me.BDesde.Name = "BDesde"
        Me.BDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDesde.Size = New System.Drawing.Size(33, 21)
        Me.BDesde.TabIndex = 10
        Me.BDesde.Text = "..."
        Me.BDesde.UseVisualStyleBackColor = False
        '
        'THasta
        '
        Me.THasta.AcceptsReturn = True
        Me.THasta.BackColor = System.Drawing.SystemColors.Window
        Me.THasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.THasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.THasta.Location = New System.Drawing.Point(50, 34)
        Me.THasta.MaxLength = 0
        Me.THasta.Name = "THasta"
        Me.THasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.THasta.Size = New System.Drawing.Size(69, 20)
        Me.THasta.TabIndex = 9
        '
        'TDesde
        '
        Me.TDesde.AcceptsReturn = True
        Me.TDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDesde.Location = New System.Drawing.Point(50, 13)
        Me.TDesde.MaxLength = 0
        Me.TDesde.Name = "TDesde"
        Me.TDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDesde.Size = New System.Drawing.Size(69, 20)
        Me.TDesde.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Periodo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 44
        Me.Label9.Text = "Ejercicio"
        Me.Label9.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(35, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Hasta"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(38, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Desde"
        '
        'GrNuevos
        '
        Me.GrNuevos.BackColor = System.Drawing.SystemColors.Control
        Me.GrNuevos.Controls.Add(Me.RaPerdidos)
        Me.GrNuevos.Controls.Add(Me.RaNuevosTodos)
        Me.GrNuevos.Controls.Add(Me.RaNuevos)
        Me.GrNuevos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrNuevos.Location = New System.Drawing.Point(466, 151)
        Me.GrNuevos.Name = "GrNuevos"
        Me.GrNuevos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrNuevos.Size = New System.Drawing.Size(106, 69)
        Me.GrNuevos.TabIndex = 57
        Me.GrNuevos.TabStop = False
        '
        'RaPerdidos
        '
        Me.RaPerdidos.AutoSize = True
        Me.RaPerdidos.BackColor = System.Drawing.SystemColors.Control
        Me.RaPerdidos.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaPerdidos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaPerdidos.Location = New System.Drawing.Point(4, 48)
        Me.RaPerdidos.Name = "RaPerdidos"
        Me.RaPerdidos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaPerdidos.Size = New System.Drawing.Size(89, 17)
        Me.RaPerdidos.TabIndex = 43
        Me.RaPerdidos.TabStop = True
        Me.RaPerdidos.Text = "Sólo perdidos"
        Me.ToolTip1.SetToolTip(Me.RaPerdidos, "Sólo cuando hay venta en el periodo anterior, y no en el actual")
        Me.RaPerdidos.UseVisualStyleBackColor = False
        '
        'RaNuevosTodos
        '
        Me.RaNuevosTodos.AutoSize = True
        Me.RaNuevosTodos.BackColor = System.Drawing.SystemColors.Control
        Me.RaNuevosTodos.Checked = True
        Me.RaNuevosTodos.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaNuevosTodos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaNuevosTodos.Location = New System.Drawing.Point(4, 12)
        Me.RaNuevosTodos.Name = "RaNuevosTodos"
        Me.RaNuevosTodos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaNuevosTodos.Size = New System.Drawing.Size(55, 17)
        Me.RaNuevosTodos.TabIndex = 42
        Me.RaNuevosTodos.TabStop = True
        Me.RaNuevosTodos.Text = "Todos"
        Me.RaNuevosTodos.UseVisualStyleBackColor = False
        '
        'RaNuevos
        '
        Me.RaNuevos.AutoSize = True
        Me.RaNuevos.BackColor = System.Drawing.SystemColors.Control
        Me.RaNuevos.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaNuevos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaNuevos.Location = New System.Drawing.Point(4, 30)
        Me.RaNuevos.Name = "RaNuevos"
        Me.RaNuevos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaNuevos.Size = New System.Drawing.Size(84, 17)
        Me.RaNuevos.TabIndex = 41
        Me.RaNuevos.TabStop = True
        Me.RaNuevos.Text = "Sólo nuevos"
        Me.ToolTip1.SetToolTip(Me.RaNuevos, "Sólo cuando hay venta en el periodo actual, y no en el anterior ")
        Me.RaNuevos.UseVisualStyleBackColor = False
        '
        'FrClientes
        '
        Me.FrClientes.BackColor = System.Drawing.SystemColors.Control
        Me.FrClientes.Controls.Add(Me.LTotalPer_1)
        Me.FrClientes.Controls.Add(Me.LTotalPer_0)
        Me.FrClientes.Controls.Add(Me.LPeriodo_1)
        Me.FrClientes.Controls.Add(Me.LPeriodo_0)
        Me.FrClientes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrClientes.Location = New System.Drawing.Point(578, 151)
        Me.FrClientes.Name = "FrClientes"
        Me.FrClientes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrClientes.Size = New System.Drawing.Size(144, 53)
        Me.FrClientes.TabIndex = 56
        Me.FrClientes.TabStop = False
        '
        'LTotalPer_1
        '
        Me.LTotalPer_1.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalPer_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalPer_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTotalPer_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTotalPer_1.Location = New System.Drawing.Point(91, 29)
        Me.LTotalPer_1.Name = "LTotalPer_1"
        Me.LTotalPer_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTotalPer_1.Size = New System.Drawing.Size(45, 21)
        Me.LTotalPer_1.TabIndex = 51
        Me.LTotalPer_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTotalPer_0
        '
        Me.LTotalPer_0.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalPer_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalPer_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTotalPer_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTotalPer_0.Location = New System.Drawing.Point(91, 9)
        Me.LTotalPer_0.Name = "LTotalPer_0"
        Me.LTotalPer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTotalPer_0.Size = New System.Drawing.Size(45, 21)
        Me.LTotalPer_0.TabIndex = 50
        Me.LTotalPer_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LPeriodo_1
        '
        Me.LPeriodo_1.AutoSize = True
        Me.LPeriodo_1.BackColor = System.Drawing.SystemColors.Control
        Me.LPeriodo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPeriodo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPeriodo_1.Location = New System.Drawing.Point(4, 33)
        Me.LPeriodo_1.Name = "LPeriodo_1"
        Me.LPeriodo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPeriodo_1.Size = New System.Drawing.Size(81, 13)
        Me.LPeriodo_1.TabIndex = 49
        Me.LPeriodo_1.Text = "Periodo anterior"
        '
        'LPeriodo_0
        '
        Me.LPeriodo_0.AutoSize = True
        Me.LPeriodo_0.BackColor = System.Drawing.SystemColors.Control
        Me.LPeriodo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPeriodo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPeriodo_0.Location = New System.Drawing.Point(4, 13)
        Me.LPeriodo_0.Name = "LPeriodo_0"
        Me.LPeriodo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPeriodo_0.Size = New System.Drawing.Size(75, 13)
        Me.LPeriodo_0.TabIndex = 48
        Me.LPeriodo_0.Text = "Periodo actual"
        '
        'FrDivisa
        '
        Me.FrDivisa.BackColor = System.Drawing.SystemColors.Control
        Me.FrDivisa.Controls.Add(Me.ODivisa_1)
        Me.FrDivisa.Controls.Add(Me.ODivisa_0)
        Me.FrDivisa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDivisa.Location = New System.Drawing.Point(729, 151)
        Me.FrDivisa.Name = "FrDivisa"
        Me.FrDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDivisa.Size = New System.Drawing.Size(53, 53)
        Me.FrDivisa.TabIndex = 55
        Me.FrDivisa.TabStop = False
        '
        'ODivisa_1
        '
        Me.ODivisa_1.AutoSize = True
        Me.ODivisa_1.BackColor = System.Drawing.SystemColors.Control
        Me.ODivisa_1.Checked = True
        Me.ODivisa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODivisa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODivisa_1.Location = New System.Drawing.Point(4, 28)
        Me.ODivisa_1.Name = "ODivisa_1"
        Me.ODivisa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODivisa_1.Size = New System.Drawing.Size(48, 17)
        Me.ODivisa_1.TabIndex = 39
        Me.ODivisa_1.TabStop = True
        Me.ODivisa_1.Text = "EUR"
        Me.ODivisa_1.UseVisualStyleBackColor = False
        '
        'ODivisa_0
        '
        Me.ODivisa_0.AutoSize = True
        Me.ODivisa_0.BackColor = System.Drawing.SystemColors.Control
        Me.ODivisa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODivisa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODivisa_0.Location = New System.Drawing.Point(4, 12)
        Me.ODivisa_0.Name = "ODivisa_0"
        Me.ODivisa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODivisa_0.Size = New System.Drawing.Size(46, 17)
        Me.ODivisa_0.TabIndex = 38
        Me.ODivisa_0.TabStop = True
        Me.ODivisa_0.Text = "PTS"
        Me.ODivisa_0.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.OFecha_0)
        Me.Frame1.Controls.Add(Me.OFecha_1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(331, 150)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(129, 49)
        Me.Frame1.TabIndex = 54
        Me.Frame1.TabStop = False
        '
        'OFecha_0
        '
        Me.OFecha_0.AutoSize = True
        Me.OFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.OFecha_0.Checked = True
        Me.OFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OFecha_0.Location = New System.Drawing.Point(4, 12)
        Me.OFecha_0.Name = "OFecha_0"
        Me.OFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OFecha_0.Size = New System.Drawing.Size(109, 17)
        Me.OFecha_0.TabIndex = 42
        Me.OFecha_0.TabStop = True
        Me.OFecha_0.Text = "Fecha de entrega"
        Me.OFecha_0.UseVisualStyleBackColor = False
        '
        'OFecha_1
        '
        Me.OFecha_1.AutoSize = True
        Me.OFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.OFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OFecha_1.Location = New System.Drawing.Point(4, 28)
        Me.OFecha_1.Name = "OFecha_1"
        Me.OFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OFecha_1.Size = New System.Drawing.Size(99, 17)
        Me.OFecha_1.TabIndex = 41
        Me.OFecha_1.TabStop = True
        Me.OFecha_1.Text = "Fecha de cierre"
        Me.OFecha_1.UseVisualStyleBackColor = False
        '
        'CoValidos
        '
        Me.CoValidos.BackColor = System.Drawing.SystemColors.Window
        Me.CoValidos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoValidos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoValidos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoValidos.Location = New System.Drawing.Point(332, 202)
        Me.CoValidos.Name = "CoValidos"
        Me.CoValidos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoValidos.Size = New System.Drawing.Size(128, 21)
        Me.CoValidos.TabIndex = 53
        '
        'FrFiltros
        '
        Me.FrFiltros.BackColor = System.Drawing.SystemColors.Control
        Me.FrFiltros.Controls.Add(Me.CoTipoMarca)
        Me.FrFiltros.Controls.Add(Me.CoMarcados)
        Me.FrFiltros.Controls.Add(Me.L_L_19)
        Me.FrFiltros.Controls.Add(Me.BComercialInterno)
        Me.FrFiltros.Controls.Add(Me.TComercialInterno)
        Me.FrFiltros.Controls.Add(Me.BAgente3)
        Me.FrFiltros.Controls.Add(Me.TAgente3)
        Me.FrFiltros.Controls.Add(Me.TCadena)
        Me.FrFiltros.Controls.Add(Me.TCodCanal)
        Me.FrFiltros.Controls.Add(Me.TAgente2)
        Me.FrFiltros.Controls.Add(Me.BAgente2)
        Me.FrFiltros.Controls.Add(Me.BAgente)
        Me.FrFiltros.Controls.Add(Me.TAgente)
        Me.FrFiltros.Controls.Add(Me.BTipoTercero)
        Me.FrFiltros.Controls.Add(Me.TTipoTercero)
        Me.FrFiltros.Controls.Add(Me.BCentro)
        Me.FrFiltros.Controls.Add(Me.TCentro)
        Me.FrFiltros.Controls.Add(Me.BTercero)
        Me.FrFiltros.Controls.Add(Me.TTercero)
        Me.FrFiltros.Controls.Add(Me.Label7)
        Me.FrFiltros.Controls.Add(Me.Label6)
        Me.FrFiltros.Controls.Add(Me.Label5)
        Me.FrFiltros.Controls.Add(Me.Label4)
        Me.FrFiltros.Controls.Add(Me.Label3)
        Me.FrFiltros.Controls.Add(Me.Label2)
        Me.FrFiltros.Controls.Add(Me.Label1)
        Me.FrFiltros.Controls.Add(Me.l_l)
        Me.FrFiltros.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFiltros.Location = New System.Drawing.Point(359, 27)
        Me.FrFiltros.Name = "FrFiltros"
        Me.FrFiltros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFiltros.Size = New System.Drawing.Size(426, 120)
        Me.FrFiltros.TabIndex = 17
        Me.FrFiltros.TabStop = False
        Me.FrFiltros.Text = "Filtros"
        '
        'CoTipoMarca
        '
        Me.CoTipoMarca.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipoMarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipoMarca.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoMarca.DropDownWidth = 120
        Me.CoTipoMarca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipoMarca.Location = New System.Drawing.Point(43, 98)
        Me.CoTipoMarca.Name = "CoTipoMarca"
        Me.CoTipoMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipoMarca.Size = New System.Drawing.Size(40, 21)
        Me.CoTipoMarca.TabIndex = 72
        Me.CoTipoMarca.Visible = False
        '
        'CoMarcados
        '
        Me.CoMarcados.BackColor = System.Drawing.SystemColors.Window
        Me.CoMarcados.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoMarcados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoMarcados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoMarcados.Location = New System.Drawing.Point(84, 98)
        Me.CoMarcados.Name = "CoMarcados"
        Me.CoMarcados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoMarcados.Size = New System.Drawing.Size(95, 21)
        Me.CoMarcados.TabIndex = 71
        '
        'L_L_19
        '
        Me.L_L_19.AutoSize = True
        Me.L_L_19.BackColor = System.Drawing.Color.Transparent
        Me.L_L_19.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_19.Location = New System.Drawing.Point(6, 101)
        Me.L_L_19.Name = "L_L_19"
        Me.L_L_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_19.Size = New System.Drawing.Size(37, 13)
        Me.L_L_19.TabIndex = 70
        Me.L_L_19.Text = "Marca"
        '
        'BComercialInterno
        '
        Me.BComercialInterno.BackColor = System.Drawing.SystemColors.Control
        Me.BComercialInterno.Cursor = System.Windows.Forms.Cursors.Default
        Me.BComercialInterno.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BComercialInterno.Location = New System.Drawing.Point(389, 77)
        Me.BComercialInterno.Name = "BComercialInterno"
        Me.BComercialInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BComercialInterno.Size = New System.Drawing.Size(33, 21)
        Me.BComercialInterno.TabIndex = 63
        Me.BComercialInterno.Text = "..."
        Me.BComercialInterno.UseVisualStyleBackColor = False
        '
        'TComercialInterno
        '
        Me.TComercialInterno.AcceptsReturn = True
        Me.TComercialInterno.BackColor = System.Drawing.SystemColors.Window
        Me.TComercialInterno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TComercialInterno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TComercialInterno.Location = New System.Drawing.Point(296, 77)
        Me.TComercialInterno.MaxLength = 0
        Me.TComercialInterno.Name = "TComercialInterno"
        Me.TComercialInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TComercialInterno.Size = New System.Drawing.Size(93, 20)
        Me.TComercialInterno.TabIndex = 64
        '
        'BAgente3
        '
        Me.BAgente3.BackColor = System.Drawing.SystemColors.Control
        Me.BAgente3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgente3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgente3.Location = New System.Drawing.Point(389, 56)
        Me.BAgente3.Name = "BAgente3"
        Me.BAgente3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgente3.Size = New System.Drawing.Size(33, 21)
        Me.BAgente3.TabIndex = 60
        Me.BAgente3.Text = "..."
        Me.BAgente3.UseVisualStyleBackColor = False
        '
        'TAgente3
        '
        Me.TAgente3.AcceptsReturn = True
        Me.TAgente3.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente3.Location = New System.Drawing.Point(296, 56)
        Me.TAgente3.MaxLength = 0
        Me.TAgente3.Name = "TAgente3"
        Me.TAgente3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente3.Size = New System.Drawing.Size(93, 20)
        Me.TAgente3.TabIndex = 61
        '
        'TCadena
        '
        Me.TCadena.AcceptsReturn = True
        Me.TCadena.BackColor = System.Drawing.SystemColors.Window
        Me.TCadena.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCadena.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCadena.Location = New System.Drawing.Point(84, 77)
        Me.TCadena.MaxLength = 0
        Me.TCadena.Name = "TCadena"
        Me.TCadena.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCadena.Size = New System.Drawing.Size(95, 20)
        Me.TCadena.TabIndex = 68
        '
        'TCodCanal
        '
        Me.TCodCanal.AcceptsReturn = True
        Me.TCodCanal.BackColor = System.Drawing.SystemColors.Window
        Me.TCodCanal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodCanal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodCanal.Location = New System.Drawing.Point(84, 56)
        Me.TCodCanal.MaxLength = 0
        Me.TCodCanal.Name = "TCodCanal"
        Me.TCodCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodCanal.Size = New System.Drawing.Size(95, 20)
        Me.TCodCanal.TabIndex = 66
        '
        'TAgente2
        '
        Me.TAgente2.AcceptsReturn = True
        Me.TAgente2.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente2.Location = New System.Drawing.Point(296, 35)
        Me.TAgente2.MaxLength = 0
        Me.TAgente2.Name = "TAgente2"
        Me.TAgente2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente2.Size = New System.Drawing.Size(93, 20)
        Me.TAgente2.TabIndex = 58
        '
        'BAgente2
        '
        Me.BAgente2.BackColor = System.Drawing.SystemColors.Control
        Me.BAgente2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgente2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgente2.Location = New System.Drawing.Point(389, 35)
        Me.BAgente2.Name = "BAgente2"
        Me.BAgente2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgente2.Size = New System.Drawing.Size(33, 21)
        Me.BAgente2.TabIndex = 57
        Me.BAgente2.Text = "..."
        Me.BAgente2.UseVisualStyleBackColor = False
        '
        'BAgente
        '
        Me.BAgente.BackColor = System.Drawing.SystemColors.Control
        Me.BAgente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAgente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAgente.Location = New System.Drawing.Point(389, 14)
        Me.BAgente.Name = "BAgente"
        Me.BAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAgente.Size = New System.Drawing.Size(33, 21)
        Me.BAgente.TabIndex = 32
        Me.BAgente.Text = "..."
        Me.BAgente.UseVisualStyleBackColor = False
        '
        'TAgente
        '
        Me.TAgente.AcceptsReturn = True
        Me.TAgente.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente.Location = New System.Drawing.Point(296, 14)
        Me.TAgente.MaxLength = 0
        Me.TAgente.Name = "TAgente"
        Me.TAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente.Size = New System.Drawing.Size(93, 20)
        Me.TAgente.TabIndex = 29
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(179, 35)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTipoTercero.TabIndex = 31
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'TTipoTercero
        '
        Me.TTipoTercero.AcceptsReturn = True
        Me.TTipoTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoTercero.Location = New System.Drawing.Point(84, 35)
        Me.TTipoTercero.MaxLength = 0
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoTercero.Size = New System.Drawing.Size(95, 20)
        Me.TTipoTercero.TabIndex = 27
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(179, 14)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 25
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        Me.BCentro.Visible = False
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(142, 14)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(37, 20)
        Me.TCentro.TabIndex = 24
        Me.TCentro.Visible = False
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(109, 14)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 23
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(48, 14)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(61, 20)
        Me.TTercero.TabIndex = 22
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 80)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(44, 13)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "Cadena"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 60)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "Cod canal"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(228, 81)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 65
        Me.Label5.Text = "Com.interno"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(228, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "Agente 3"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(228, 38)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 59
        Me.Label3.Text = "Agente 2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(228, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 30
        Me.Label2.Text = "Agente"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Tipo cliente"
        '
        'l_l
        '
        Me.l_l.AutoSize = True
        Me.l_l.BackColor = System.Drawing.SystemColors.Control
        Me.l_l.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l.Location = New System.Drawing.Point(6, 18)
        Me.l_l.Name = "l_l"
        Me.l_l.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l.Size = New System.Drawing.Size(39, 13)
        Me.l_l.TabIndex = 26
        Me.l_l.Text = "Cliente"
        '
        'FrTipoLista
        '
        Me.FrTipoLista.BackColor = System.Drawing.SystemColors.Control
        Me.FrTipoLista.Controls.Add(Me.GrAgente)
        Me.FrTipoLista.Controls.Add(Me.ChCentros)
        Me.FrTipoLista.Controls.Add(Me.OTipoLista_2)
        Me.FrTipoLista.Controls.Add(Me.OTipoLista_1)
        Me.FrTipoLista.Controls.Add(Me.OTipoLista_0)
        Me.FrTipoLista.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTipoLista.Location = New System.Drawing.Point(6, 150)
        Me.FrTipoLista.Name = "FrTipoLista"
        Me.FrTipoLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipoLista.Size = New System.Drawing.Size(319, 69)
        Me.FrTipoLista.TabIndex = 16
        Me.FrTipoLista.TabStop = False
        Me.FrTipoLista.Text = "Tipo de listado"
        '
        'GrAgente
        '
        Me.GrAgente.BackColor = System.Drawing.SystemColors.Control
        Me.GrAgente.Controls.Add(Me.RaAgente3)
        Me.GrAgente.Controls.Add(Me.RaAgente2)
        Me.GrAgente.Controls.Add(Me.RaAgente1)
        Me.GrAgente.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GrAgente.Location = New System.Drawing.Point(220, 11)
        Me.GrAgente.Name = "GrAgente"
        Me.GrAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrAgente.Size = New System.Drawing.Size(96, 36)
        Me.GrAgente.TabIndex = 55
        Me.GrAgente.TabStop = False
        Me.GrAgente.Text = "Agente:"
        Me.GrAgente.Visible = False
        '
        'RaAgente3
        '
        Me.RaAgente3.AutoSize = True
        Me.RaAgente3.BackColor = System.Drawing.SystemColors.Control
        Me.RaAgente3.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaAgente3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaAgente3.Location = New System.Drawing.Point(63, 15)
        Me.RaAgente3.Name = "RaAgente3"
        Me.RaAgente3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaAgente3.Size = New System.Drawing.Size(31, 17)
        Me.RaAgente3.TabIndex = 43
        Me.RaAgente3.TabStop = True
        Me.RaAgente3.Text = "3"
        Me.RaAgente3.UseVisualStyleBackColor = False
        '
        'RaAgente2
        '
        Me.RaAgente2.AutoSize = True
        Me.RaAgente2.BackColor = System.Drawing.SystemColors.Control
        Me.RaAgente2.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaAgente2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaAgente2.Location = New System.Drawing.Point(33, 15)
        Me.RaAgente2.Name = "RaAgente2"
        Me.RaAgente2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaAgente2.Size = New System.Drawing.Size(31, 17)
        Me.RaAgente2.TabIndex = 41
        Me.RaAgente2.TabStop = True
        Me.RaAgente2.Text = "2"
        Me.RaAgente2.UseVisualStyleBackColor = False
        '
        'RaAgente1
        '
        Me.RaAgente1.AutoSize = True
        Me.RaAgente1.BackColor = System.Drawing.SystemColors.Control
        Me.RaAgente1.Checked = True
        Me.RaAgente1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RaAgente1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaAgente1.Location = New System.Drawing.Point(4, 15)
        Me.RaAgente1.Name = "RaAgente1"
        Me.RaAgente1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RaAgente1.Size = New System.Drawing.Size(31, 17)
        Me.RaAgente1.TabIndex = 42
        Me.RaAgente1.TabStop = True
        Me.RaAgente1.Text = "1"
        Me.RaAgente1.UseVisualStyleBackColor = False
        '
        'ChCentros
        '
        Me.ChCentros.AutoSize = True
        Me.ChCentros.Location = New System.Drawing.Point(245, 48)
        Me.ChCentros.Name = "ChCentros"
        Me.ChCentros.Size = New System.Drawing.Size(62, 17)
        Me.ChCentros.TabIndex = 22
        Me.ChCentros.Text = "Centros"
        Me.ChCentros.UseVisualStyleBackColor = True
        Me.ChCentros.Visible = False
        '
        'OTipoLista_2
        '
        Me.OTipoLista_2.AutoSize = True
        Me.OTipoLista_2.BackColor = System.Drawing.SystemColors.Control
        Me.OTipoLista_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoLista_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoLista_2.Location = New System.Drawing.Point(12, 48)
        Me.OTipoLista_2.Name = "OTipoLista_2"
        Me.OTipoLista_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoLista_2.Size = New System.Drawing.Size(227, 17)
        Me.OTipoLista_2.TabIndex = 21
        Me.OTipoLista_2.TabStop = True
        Me.OTipoLista_2.Text = "Clientes   (Nº pedidos, KG, Precio, Importe)"
        Me.OTipoLista_2.UseVisualStyleBackColor = False
        '
        'OTipoLista_1
        '
        Me.OTipoLista_1.AutoSize = True
        Me.OTipoLista_1.BackColor = System.Drawing.SystemColors.Control
        Me.OTipoLista_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoLista_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoLista_1.Location = New System.Drawing.Point(12, 32)
        Me.OTipoLista_1.Name = "OTipoLista_1"
        Me.OTipoLista_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoLista_1.Size = New System.Drawing.Size(211, 17)
        Me.OTipoLista_1.TabIndex = 20
        Me.OTipoLista_1.TabStop = True
        Me.OTipoLista_1.Text = "Agentes   (Nº pedidos, KG, KG/Pedido)"
        Me.OTipoLista_1.UseVisualStyleBackColor = False
        '
        'OTipoLista_0
        '
        Me.OTipoLista_0.AutoSize = True
        Me.OTipoLista_0.BackColor = System.Drawing.SystemColors.Control
        Me.OTipoLista_0.Checked = True
        Me.OTipoLista_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoLista_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoLista_0.Location = New System.Drawing.Point(12, 16)
        Me.OTipoLista_0.Name = "OTipoLista_0"
        Me.OTipoLista_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoLista_0.Size = New System.Drawing.Size(190, 17)
        Me.OTipoLista_0.TabIndex = 19
        Me.OTipoLista_0.TabStop = True
        Me.OTipoLista_0.Text = "Articulos   (Ud, Kg, Precio, Importe)"
        Me.OTipoLista_0.UseVisualStyleBackColor = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 464)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(803, 22)
        Me.StatusStrip1.TabIndex = 49
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(16, 17)
        Me.LInfo.Text = "..."
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 251)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(803, 213)
        Me.LV.TabIndex = 50
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'FAlbVComparativos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(803, 486)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.TS1)
        Me.KeyPreview = True
        Me.Name = "FAlbVComparativos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comparativos entre periodos"
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.FrFechasProd_0.ResumeLayout(False)
        Me.FrFechasProd_0.PerformLayout()
        Me.FrFechasProd_1.ResumeLayout(False)
        Me.FrFechasProd_1.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.TabC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GrPeriodo.ResumeLayout(False)
        Me.GrPeriodo.PerformLayout()
        Me.GrCampos.ResumeLayout(False)
        Me.GrCampos.PerformLayout()
        Me.GrNuevos.ResumeLayout(False)
        Me.GrNuevos.PerformLayout()
        Me.FrClientes.ResumeLayout(False)
        Me.FrClientes.PerformLayout()
        Me.FrDivisa.ResumeLayout(False)
        Me.FrDivisa.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrFiltros.ResumeLayout(False)
        Me.FrFiltros.PerformLayout()
        Me.FrTipoLista.ResumeLayout(False)
        Me.FrTipoLista.PerformLayout()
        Me.GrAgente.ResumeLayout(False)
        Me.GrAgente.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
