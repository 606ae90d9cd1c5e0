Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FArtCalculoStock
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FArtCalculoStock))
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.CoIgnorar = New System.Windows.Forms.ComboBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.BCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BBorrarSeleccion = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualizarSeleccion = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TFactor = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TTolerancia = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.BFamilia = New System.Windows.Forms.Button()
        Me.TFamilia = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GrP4 = New System.Windows.Forms.GroupBox()
        Me.BFP4Fin = New System.Windows.Forms.Button()
        Me.BFP4Ini = New System.Windows.Forms.Button()
        Me.TFP4Fin = New System.Windows.Forms.TextBox()
        Me.TFP4Ini = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrP3 = New System.Windows.Forms.GroupBox()
        Me.BFP3Fin = New System.Windows.Forms.Button()
        Me.BFP3Ini = New System.Windows.Forms.Button()
        Me.TFP3Fin = New System.Windows.Forms.TextBox()
        Me.TFP3Ini = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GrP2 = New System.Windows.Forms.GroupBox()
        Me.BFP2Fin = New System.Windows.Forms.Button()
        Me.BFP2Ini = New System.Windows.Forms.Button()
        Me.TFP2Fin = New System.Windows.Forms.TextBox()
        Me.TFP2Ini = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GrP1 = New System.Windows.Forms.GroupBox()
        Me.BFP1Fin = New System.Windows.Forms.Button()
        Me.BFP1Ini = New System.Windows.Forms.Button()
        Me.TFP1Fin = New System.Windows.Forms.TextBox()
        Me.TFP1Ini = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CoNPeriodos = New System.Windows.Forms.ComboBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LV = New System.Windows.Forms.ListView()
        Me.PanelTop.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrP4.SuspendLayout()
        Me.GrP3.SuspendLayout()
        Me.GrP2.SuspendLayout()
        Me.GrP1.SuspendLayout()
        Me.SuspendLayout()
        'PanelTop
        Me.PanelTop.Controls.Add(Me.Label16)
        Me.PanelTop.Controls.Add(Me.Label14)
        Me.PanelTop.Controls.Add(Me.CoIgnorar)
        Me.PanelTop.Controls.Add(Me.ToolStrip1)
        Me.PanelTop.Controls.Add(Me.GroupBox1)
        Me.PanelTop.Controls.Add(Me.GrP4)
        Me.PanelTop.Controls.Add(Me.GrP3)
        Me.PanelTop.Controls.Add(Me.GrP2)
        Me.PanelTop.Controls.Add(Me.GrP1)
        Me.PanelTop.Controls.Add(Me.Label1)
        Me.PanelTop.Controls.Add(Me.CoNPeriodos)
        Me.PanelTop.Controls.Add(Me.MenuStrip1)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(924, 216)
        Me.PanelTop.TabIndex = 0
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(520, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 14
        Me.Label16.Text = "o más periodos"
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(270, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(169, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Ignorar los que no tienen venta en"
        'CoIgnorar
        Me.CoIgnorar.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoIgnorar.FormattingEnabled = True
        Me.CoIgnorar.Location = New System.Drawing.Point(449, 36)
        Me.CoIgnorar.Name = "CoIgnorar"
        Me.CoIgnorar.Size = New System.Drawing.Size(65, 21)
        Me.CoIgnorar.TabIndex = 12
        'ToolStrip1
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BRehacerLista, Me.BCopiar, Me.ToolStripSeparator1, Me.BBorrarSeleccion, Me.ToolStripSeparator2, Me.ActualizarSeleccion})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(924, 25)
        Me.ToolStrip1.TabIndex = 11
        Me.ToolStrip1.Text = "ToolStrip1"
        'BRehacerLista
        Me.BRehacerLista.Image = CType(resources.GetObject("BRehacerLista.Image"), System.Drawing.Image)
        Me.BRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BRehacerLista.Name = "BRehacerLista"
        Me.BRehacerLista.Size = New System.Drawing.Size(89, 22)
        Me.BRehacerLista.Text = "Rehacer lista"
        'BCopiar
        Me.BCopiar.Image = CType(resources.GetObject("BCopiar.Image"), System.Drawing.Image)
        Me.BCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.Size = New System.Drawing.Size(58, 22)
        Me.BCopiar.Text = "Copiar"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        'BBorrarSeleccion
        Me.BBorrarSeleccion.Image = CType(resources.GetObject("BBorrarSeleccion.Image"), System.Drawing.Image)
        Me.BBorrarSeleccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BBorrarSeleccion.Name = "BBorrarSeleccion"
        Me.BBorrarSeleccion.Size = New System.Drawing.Size(156, 22)
        Me.BBorrarSeleccion.Text = "Borrar líneas seleccionadas"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'ActualizarSeleccion
        Me.ActualizarSeleccion.Image = CType(resources.GetObject("ActualizarSeleccion.Image"), System.Drawing.Image)
        Me.ActualizarSeleccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ActualizarSeleccion.Name = "ActualizarSeleccion"
        Me.ActualizarSeleccion.Size = New System.Drawing.Size(186, 22)
        Me.ActualizarSeleccion.Text = "Actualizar artículos seleccionados"
        'GroupBox1
        Me.GroupBox1.Controls.Add(Me.TFactor)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TTolerancia)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.BArticulo)
        Me.GroupBox1.Controls.Add(Me.TArticulo)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.BFamilia)
        Me.GroupBox1.Controls.Add(Me.TFamilia)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Location = New System.Drawing.Point(317, 63)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(296, 141)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtros"
        'TFactor
        Me.TFactor.AcceptsReturn = True
        Me.TFactor.BackColor = System.Drawing.SystemColors.Window
        Me.TFactor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFactor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFactor.Location = New System.Drawing.Point(163, 94)
        Me.TFactor.MaxLength = 0
        Me.TFactor.Name = "TFactor"
        Me.TFactor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFactor.Size = New System.Drawing.Size(63, 20)
        Me.TFactor.TabIndex = 13
        Me.TFactor.Text = "1"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(9, 97)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(148, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Factor corrector de resultados"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(227, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(15, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "%"
        'TTolerancia
        Me.TTolerancia.AcceptsReturn = True
        Me.TTolerancia.BackColor = System.Drawing.SystemColors.Window
        Me.TTolerancia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTolerancia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTolerancia.Location = New System.Drawing.Point(163, 73)
        Me.TTolerancia.MaxLength = 0
        Me.TTolerancia.Name = "TTolerancia"
        Me.TTolerancia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTolerancia.Size = New System.Drawing.Size(63, 20)
        Me.TTolerancia.TabIndex = 10
        Me.TTolerancia.Text = "20"
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(9, 76)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(86, 13)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Tolerancia stock"
        'BArticulo
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(260, 39)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BArticulo.TabIndex = 8
        Me.BArticulo.TabStop = False
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        'TArticulo
        Me.TArticulo.AcceptsReturn = True
        Me.TArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulo.Location = New System.Drawing.Point(65, 40)
        Me.TArticulo.MaxLength = 0
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticulo.Size = New System.Drawing.Size(194, 20)
        Me.TArticulo.TabIndex = 7
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(9, 43)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Artículo"
        'BFamilia
        Me.BFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.BFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFamilia.Location = New System.Drawing.Point(260, 18)
        Me.BFamilia.Name = "BFamilia"
        Me.BFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFamilia.Size = New System.Drawing.Size(33, 21)
        Me.BFamilia.TabIndex = 5
        Me.BFamilia.TabStop = False
        Me.BFamilia.Text = "..."
        Me.BFamilia.UseVisualStyleBackColor = False
        'TFamilia
        Me.TFamilia.AcceptsReturn = True
        Me.TFamilia.BackColor = System.Drawing.SystemColors.Window
        Me.TFamilia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFamilia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFamilia.Location = New System.Drawing.Point(65, 19)
        Me.TFamilia.MaxLength = 0
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFamilia.Size = New System.Drawing.Size(194, 20)
        Me.TFamilia.TabIndex = 4
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(9, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 3
        Me.Label10.Text = "Familia"
        'GrP4
        Me.GrP4.BackColor = System.Drawing.Color.Transparent
        Me.GrP4.Controls.Add(Me.BFP4Fin)
        Me.GrP4.Controls.Add(Me.BFP4Ini)
        Me.GrP4.Controls.Add(Me.TFP4Fin)
        Me.GrP4.Controls.Add(Me.TFP4Ini)
        Me.GrP4.Controls.Add(Me.Label8)
        Me.GrP4.Controls.Add(Me.Label9)
        Me.GrP4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrP4.Location = New System.Drawing.Point(162, 136)
        Me.GrP4.Name = "GrP4"
        Me.GrP4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrP4.Size = New System.Drawing.Size(149, 68)
        Me.GrP4.TabIndex = 9
        Me.GrP4.TabStop = False
        Me.GrP4.Text = "Periodo 4"
        'BFP4Fin
        Me.BFP4Fin.BackColor = System.Drawing.SystemColors.Control
        Me.BFP4Fin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFP4Fin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFP4Fin.Location = New System.Drawing.Point(111, 40)
        Me.BFP4Fin.Name = "BFP4Fin"
        Me.BFP4Fin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFP4Fin.Size = New System.Drawing.Size(25, 21)
        Me.BFP4Fin.TabIndex = 6
        Me.BFP4Fin.TabStop = False
        Me.BFP4Fin.Text = "..."
        Me.BFP4Fin.UseVisualStyleBackColor = False
        'BFP4Ini
        Me.BFP4Ini.BackColor = System.Drawing.SystemColors.Control
        Me.BFP4Ini.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFP4Ini.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFP4Ini.Location = New System.Drawing.Point(111, 19)
        Me.BFP4Ini.Name = "BFP4Ini"
        Me.BFP4Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFP4Ini.Size = New System.Drawing.Size(25, 21)
        Me.BFP4Ini.TabIndex = 3
        Me.BFP4Ini.TabStop = False
        Me.BFP4Ini.Text = "..."
        Me.BFP4Ini.UseVisualStyleBackColor = False
        'TFP4Fin
        Me.TFP4Fin.AcceptsReturn = True
        Me.TFP4Fin.BackColor = System.Drawing.SystemColors.Window
        Me.TFP4Fin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFP4Fin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFP4Fin.Location = New System.Drawing.Point(41, 40)
        Me.TFP4Fin.MaxLength = 0
        Me.TFP4Fin.Name = "TFP4Fin"
        Me.TFP4Fin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFP4Fin.Size = New System.Drawing.Size(69, 20)
        Me.TFP4Fin.TabIndex = 5
        'TFP4Ini
        Me.TFP4Ini.AcceptsReturn = True
        Me.TFP4Ini.BackColor = System.Drawing.SystemColors.Window
        Me.TFP4Ini.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFP4Ini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFP4Ini.Location = New System.Drawing.Point(41, 19)
        Me.TFP4Ini.MaxLength = 0
        Me.TFP4Ini.Name = "TFP4Ini"
        Me.TFP4Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFP4Ini.Size = New System.Drawing.Size(69, 20)
        Me.TFP4Ini.TabIndex = 2
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(4, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(35, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Hasta"
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(4, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(38, 13)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Desde"
        'GrP3
        Me.GrP3.BackColor = System.Drawing.Color.Transparent
        Me.GrP3.Controls.Add(Me.BFP3Fin)
        Me.GrP3.Controls.Add(Me.BFP3Ini)
        Me.GrP3.Controls.Add(Me.TFP3Fin)
        Me.GrP3.Controls.Add(Me.TFP3Ini)
        Me.GrP3.Controls.Add(Me.Label4)
        Me.GrP3.Controls.Add(Me.Label5)
        Me.GrP3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrP3.Location = New System.Drawing.Point(162, 63)
        Me.GrP3.Name = "GrP3"
        Me.GrP3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrP3.Size = New System.Drawing.Size(149, 68)
        Me.GrP3.TabIndex = 8
        Me.GrP3.TabStop = False
        Me.GrP3.Text = "Periodo 3"
        'BFP3Fin
        Me.BFP3Fin.BackColor = System.Drawing.SystemColors.Control
        Me.BFP3Fin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFP3Fin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFP3Fin.Location = New System.Drawing.Point(111, 40)
        Me.BFP3Fin.Name = "BFP3Fin"
        Me.BFP3Fin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFP3Fin.Size = New System.Drawing.Size(25, 21)
        Me.BFP3Fin.TabIndex = 6
        Me.BFP3Fin.TabStop = False
        Me.BFP3Fin.Text = "..."
        Me.BFP3Fin.UseVisualStyleBackColor = False
        'BFP3Ini
        Me.BFP3Ini.BackColor = System.Drawing.SystemColors.Control
        Me.BFP3Ini.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFP3Ini.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFP3Ini.Location = New System.Drawing.Point(111, 19)
        Me.BFP3Ini.Name = "BFP3Ini"
        Me.BFP3Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFP3Ini.Size = New System.Drawing.Size(25, 21)
        Me.BFP3Ini.TabIndex = 3
        Me.BFP3Ini.TabStop = False
        Me.BFP3Ini.Text = "..."
        Me.BFP3Ini.UseVisualStyleBackColor = False
        'TFP3Fin
        Me.TFP3Fin.AcceptsReturn = True
        Me.TFP3Fin.BackColor = System.Drawing.SystemColors.Window
        Me.TFP3Fin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFP3Fin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFP3Fin.Location = New System.Drawing.Point(41, 40)
        Me.TFP3Fin.MaxLength = 0
        Me.TFP3Fin.Name = "TFP3Fin"
        Me.TFP3Fin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFP3Fin.Size = New System.Drawing.Size(69, 20)
        Me.TFP3Fin.TabIndex = 5
        'TFP3Ini
        Me.TFP3Ini.AcceptsReturn = True
        Me.TFP3Ini.BackColor = System.Drawing.SystemColors.Window
        Me.TFP3Ini.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFP3Ini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFP3Ini.Location = New System.Drawing.Point(41, 19)
        Me.TFP3Ini.MaxLength = 0
        Me.TFP3Ini.Name = "TFP3Ini"
        Me.TFP3Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFP3Ini.Size = New System.Drawing.Size(69, 20)
        Me.TFP3Ini.TabIndex = 2
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(4, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Hasta"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(38, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Desde"
        'GrP2
        Me.GrP2.BackColor = System.Drawing.Color.Transparent
        Me.GrP2.Controls.Add(Me.BFP2Fin)
        Me.GrP2.Controls.Add(Me.BFP2Ini)
        Me.GrP2.Controls.Add(Me.TFP2Fin)
        Me.GrP2.Controls.Add(Me.TFP2Ini)
        Me.GrP2.Controls.Add(Me.Label2)
        Me.GrP2.Controls.Add(Me.Label3)
        Me.GrP2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrP2.Location = New System.Drawing.Point(9, 136)
        Me.GrP2.Name = "GrP2"
        Me.GrP2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrP2.Size = New System.Drawing.Size(147, 68)
        Me.GrP2.TabIndex = 7
        Me.GrP2.TabStop = False
        Me.GrP2.Text = "Periodo 2"
        'BFP2Fin
        Me.BFP2Fin.BackColor = System.Drawing.SystemColors.Control
        Me.BFP2Fin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFP2Fin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFP2Fin.Location = New System.Drawing.Point(111, 40)
        Me.BFP2Fin.Name = "BFP2Fin"
        Me.BFP2Fin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFP2Fin.Size = New System.Drawing.Size(25, 21)
        Me.BFP2Fin.TabIndex = 6
        Me.BFP2Fin.TabStop = False
        Me.BFP2Fin.Text = "..."
        Me.BFP2Fin.UseVisualStyleBackColor = False
        'BFP2Ini
        Me.BFP2Ini.BackColor = System.Drawing.SystemColors.Control
        Me.BFP2Ini.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFP2Ini.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFP2Ini.Location = New System.Drawing.Point(111, 19)
        Me.BFP2Ini.Name = "BFP2Ini"
        Me.BFP2Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFP2Ini.Size = New System.Drawing.Size(25, 21)
        Me.BFP2Ini.TabIndex = 3
        Me.BFP2Ini.TabStop = False
        Me.BFP2Ini.Text = "..."
        Me.BFP2Ini.UseVisualStyleBackColor = False
        'TFP2Fin
        Me.TFP2Fin.AcceptsReturn = True
        Me.TFP2Fin.BackColor = System.Drawing.SystemColors.Window
        Me.TFP2Fin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFP2Fin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFP2Fin.Location = New System.Drawing.Point(41, 40)
        Me.TFP2Fin.MaxLength = 0
        Me.TFP2Fin.Name = "TFP2Fin"
        Me.TFP2Fin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFP2Fin.Size = New System.Drawing.Size(69, 20)
        Me.TFP2Fin.TabIndex = 5
        'TFP2Ini
        Me.TFP2Ini.AcceptsReturn = True
        Me.TFP2Ini.BackColor = System.Drawing.SystemColors.Window
        Me.TFP2Ini.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFP2Ini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFP2Ini.Location = New System.Drawing.Point(41, 19)
        Me.TFP2Ini.MaxLength = 0
        Me.TFP2Ini.Name = "TFP2Ini"
        Me.TFP2Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFP2Ini.Size = New System.Drawing.Size(69, 20)
        Me.TFP2Ini.TabIndex = 2
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Hasta"
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(4, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Desde"
        'GrP1
        Me.GrP1.Controls.Add(Me.BFP1Fin)
        Me.GrP1.Controls.Add(Me.BFP1Ini)
        Me.GrP1.Controls.Add(Me.TFP1Fin)
        Me.GrP1.Controls.Add(Me.TFP1Ini)
        Me.GrP1.Controls.Add(Me.Label6)
        Me.GrP1.Controls.Add(Me.Label7)
        Me.GrP1.Location = New System.Drawing.Point(9, 63)
        Me.GrP1.Name = "GrP1"
        Me.GrP1.Size = New System.Drawing.Size(147, 67)
        Me.GrP1.TabIndex = 2
        Me.GrP1.TabStop = False
        Me.GrP1.Text = "Periodo 1"
        'BFP1Fin
        Me.BFP1Fin.BackColor = System.Drawing.SystemColors.Control
        Me.BFP1Fin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFP1Fin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFP1Fin.Location = New System.Drawing.Point(113, 40)
        Me.BFP1Fin.Name = "BFP1Fin"
        Me.BFP1Fin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFP1Fin.Size = New System.Drawing.Size(25, 21)
        Me.BFP1Fin.TabIndex = 12
        Me.BFP1Fin.TabStop = False
        Me.BFP1Fin.Text = "..."
        Me.BFP1Fin.UseVisualStyleBackColor = False
        'BFP1Ini
        Me.BFP1Ini.BackColor = System.Drawing.SystemColors.Control
        Me.BFP1Ini.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFP1Ini.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFP1Ini.Location = New System.Drawing.Point(113, 19)
        Me.BFP1Ini.Name = "BFP1Ini"
        Me.BFP1Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFP1Ini.Size = New System.Drawing.Size(25, 21)
        Me.BFP1Ini.TabIndex = 9
        Me.BFP1Ini.TabStop = False
        Me.BFP1Ini.Text = "..."
        Me.BFP1Ini.UseVisualStyleBackColor = False
        'TFP1Fin
        Me.TFP1Fin.AcceptsReturn = True
        Me.TFP1Fin.BackColor = System.Drawing.SystemColors.Window
        Me.TFP1Fin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFP1Fin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFP1Fin.Location = New System.Drawing.Point(43, 40)
        Me.TFP1Fin.MaxLength = 0
        Me.TFP1Fin.Name = "TFP1Fin"
        Me.TFP1Fin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFP1Fin.Size = New System.Drawing.Size(69, 20)
        Me.TFP1Fin.TabIndex = 11
        'TFP1Ini
        Me.TFP1Ini.AcceptsReturn = True
        Me.TFP1Ini.BackColor = System.Drawing.SystemColors.Window
        Me.TFP1Ini.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFP1Ini.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFP1Ini.Location = New System.Drawing.Point(43, 19)
        Me.TFP1Ini.MaxLength = 0
        Me.TFP1Ini.Name = "TFP1Ini"
        Me.TFP1Ini.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFP1Ini.Size = New System.Drawing.Size(69, 20)
        Me.TFP1Ini.TabIndex = 8
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(6, 43)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(35, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Hasta"
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(38, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Desde"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Nº periodos"
        'CoNPeriodos
        Me.CoNPeriodos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoNPeriodos.FormattingEnabled = True
        Me.CoNPeriodos.Location = New System.Drawing.Point(80, 36)
        Me.CoNPeriodos.Name = "CoNPeriodos"
        Me.CoNPeriodos.Size = New System.Drawing.Size(65, 21)
        Me.CoNPeriodos.TabIndex = 0
        'MenuStrip1
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(924, 24)
        Me.MenuStrip1.TabIndex = 10
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        'StatusStrip1
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 570)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(924, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        'LV
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 216)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(924, 354)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        'FArtCalculoStock
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(924, 592)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelTop)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FArtCalculoStock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cálculo de stock máximo y mínimo en función de las ventas"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrP4.ResumeLayout(False)
        Me.GrP4.PerformLayout()
        Me.GrP3.ResumeLayout(False)
        Me.GrP3.PerformLayout()
        Me.GrP2.ResumeLayout(False)
        Me.GrP2.PerformLayout()
        Me.GrP1.ResumeLayout(False)
        Me.GrP1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PanelTop As Panel
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents GrP1 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents CoNPeriodos As ComboBox
    Friend WithEvents LV As ListView
    Public WithEvents BFP1Fin As Button
    Public WithEvents BFP1Ini As Button
    Public WithEvents TFP1Fin As TextBox
    Public WithEvents TFP1Ini As TextBox
    Public WithEvents Label6 As Label
    Public WithEvents Label7 As Label
    Public WithEvents GrP2 As GroupBox
    Public WithEvents BFP2Fin As Button
    Public WithEvents BFP2Ini As Button
    Public WithEvents TFP2Fin As TextBox
    Public WithEvents TFP2Ini As TextBox
    Public WithEvents Label2 As Label
    Public WithEvents Label3 As Label
    Public WithEvents GrP4 As GroupBox
    Public WithEvents BFP4Fin As Button
    Public WithEvents BFP4Ini As Button
    Public WithEvents TFP4Fin As TextBox
    Public WithEvents TFP4Ini As TextBox
    Public WithEvents Label8 As Label
    Public WithEvents Label9 As Label
    Public WithEvents GrP3 As GroupBox
    Public WithEvents BFP3Fin As Button
    Public WithEvents BFP3Ini As Button
    Public WithEvents TFP3Fin As TextBox
    Public WithEvents TFP3Ini As TextBox
    Public WithEvents Label4 As Label
    Public WithEvents Label5 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Public WithEvents BArticulo As Button
    Public WithEvents TArticulo As TextBox
    Public WithEvents Label11 As Label
    Public WithEvents BFamilia As Button
    Public WithEvents TFamilia As TextBox
    Public WithEvents Label10 As Label
    Public WithEvents TFactor As TextBox
    Public WithEvents Label15 As Label
    Public WithEvents Label13 As Label
    Public WithEvents TTolerancia As TextBox
    Public WithEvents Label12 As Label
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents BRehacerLista As ToolStripButton
    Friend WithEvents BCopiar As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ActualizarSeleccion As ToolStripButton
    Friend WithEvents BBorrarSeleccion As ToolStripButton
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents Label16 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents CoIgnorar As ComboBox
End Class
End Namespace
