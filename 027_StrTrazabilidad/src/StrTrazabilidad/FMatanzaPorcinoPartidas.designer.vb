Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FMatanzaPorcinoPartidas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatanzaPorcinoPartidas))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.LInfoLista = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CopiarLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.LiquidaciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncidenciasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSplitButton2 = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BIncid = New System.Windows.Forms.Button()
        Me.TIncid = New System.Windows.Forms.TextBox()
        Me.L_L_3 = New System.Windows.Forms.Label()
        Me.FrFechas_0 = New System.Windows.Forms.GroupBox()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.FrSeleccion = New System.Windows.Forms.GroupBox()
        Me.BNRS = New System.Windows.Forms.Button()
        Me.TNrs = New System.Windows.Forms.TextBox()
        Me.TPartida = New System.Windows.Forms.TextBox()
        Me.BPartida = New System.Windows.Forms.Button()
        Me.TCodTercero = New System.Windows.Forms.TextBox()
        Me.BCodTercero = New System.Windows.Forms.Button()
        Me.L_L_1 = New System.Windows.Forms.Label()
        Me.L_L_0 = New System.Windows.Forms.Label()
        Me.L_L_2 = New System.Windows.Forms.Label()
        Me.LTercero = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.FrFechas_0.SuspendLayout()
        Me.FrSeleccion.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfoLista, Me.ToolStripSeparator24, Me.TSB_RehacerLista, Me.TSB_CopiarLista, Me.TSB_Imprimir, Me.ToolStripSeparator26, Me.ToolStripSplitButton1, Me.ToolStripSplitButton2, Me.ToolStripSeparator1, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(759, 25)
        Me.ToolStrip1.TabIndex = 48
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'LInfoLista
        '
        Me.LInfoLista.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LInfoLista.Name = "LInfoLista"
        Me.LInfoLista.Size = New System.Drawing.Size(161, 22)
        Me.LInfoLista.Text = "PARTIDAS DE MATANZA"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(112, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_CopiarLista
        '
        Me.TSB_CopiarLista.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_CopiarLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CopiarLista.Name = "TSB_CopiarLista"
        Me.TSB_CopiarLista.Size = New System.Drawing.Size(80, 22)
        Me.TSB_CopiarLista.Text = "Copiar lista"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(87, 22)
        Me.TSB_Imprimir.Text = "Imprimir lista"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarToolStripMenuItem, Me.BorrarToolStripMenuItem, Me.ToolStripSeparator2, Me.LiquidaciónToolStripMenuItem, Me.IncidenciasToolStripMenuItem})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(53, 22)
        Me.ToolStripSplitButton1.Text = "Actual"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.BorrarToolStripMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(149, 6)
        '
        'LiquidaciónToolStripMenuItem
        '
        Me.LiquidaciónToolStripMenuItem.Name = "LiquidaciónToolStripMenuItem"
        Me.LiquidaciónToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LiquidaciónToolStripMenuItem.Text = "Liquidación"
        '
        'IncidenciasToolStripMenuItem
        '
        Me.IncidenciasToolStripMenuItem.Name = "IncidenciasToolStripMenuItem"
        Me.IncidenciasToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.IncidenciasToolStripMenuItem.Text = "Incidencias"
        '
        'ToolStripSplitButton2
        '
        Me.ToolStripSplitButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirToolStripMenuItem})
        Me.ToolStripSplitButton2.Image = CType(resources.GetObject("ToolStripSplitButton2.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton2.Name = "ToolStripSplitButton2"
        Me.ToolStripSplitButton2.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripSplitButton2.Text = "Selección"
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ImprimirToolStripMenuItem.Text = "Imprimir"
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
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.GroupBox1)
        Me.PanelTop.Controls.Add(Me.FrFechas_0)
        Me.PanelTop.Controls.Add(Me.FrSeleccion)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 25)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(759, 121)
        Me.PanelTop.TabIndex = 49
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BIncid)
        Me.GroupBox1.Controls.Add(Me.TIncid)
        Me.GroupBox1.Controls.Add(Me.L_L_3)
        Me.GroupBox1.Location = New System.Drawing.Point(390, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(220, 104)
        Me.GroupBox1.TabIndex = 16
        Me.GroupBox1.TabStop = False
        '
        'BIncid
        '
        Me.BIncid.BackColor = System.Drawing.SystemColors.Control
        Me.BIncid.Cursor = System.Windows.Forms.Cursors.Default
        Me.BIncid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BIncid.Location = New System.Drawing.Point(181, 17)
        Me.BIncid.Name = "BIncid"
        Me.BIncid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BIncid.Size = New System.Drawing.Size(33, 21)
        Me.BIncid.TabIndex = 33
        Me.BIncid.Text = "..."
        Me.BIncid.UseVisualStyleBackColor = False
        '
        'TIncid
        '
        Me.TIncid.AcceptsReturn = True
        Me.TIncid.BackColor = System.Drawing.SystemColors.Window
        Me.TIncid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIncid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIncid.Location = New System.Drawing.Point(70, 17)
        Me.TIncid.MaxLength = 0
        Me.TIncid.Name = "TIncid"
        Me.TIncid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIncid.Size = New System.Drawing.Size(109, 20)
        Me.TIncid.TabIndex = 31
        '
        'L_L_3
        '
        Me.L_L_3.AutoSize = True
        Me.L_L_3.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_3.Location = New System.Drawing.Point(6, 19)
        Me.L_L_3.Name = "L_L_3"
        Me.L_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_3.Size = New System.Drawing.Size(61, 13)
        Me.L_L_3.TabIndex = 32
        Me.L_L_3.Text = "Incidencias"
        '
        'FrFechas_0
        '
        Me.FrFechas_0.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechas_0.Controls.Add(Me.TFecha_1)
        Me.FrFechas_0.Controls.Add(Me.TFecha_0)
        Me.FrFechas_0.Controls.Add(Me.BFecha_1)
        Me.FrFechas_0.Controls.Add(Me.BFecha_0)
        Me.FrFechas_0.Controls.Add(Me.LFecha_3)
        Me.FrFechas_0.Controls.Add(Me.LFecha_2)
        Me.FrFechas_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechas_0.Location = New System.Drawing.Point(225, 8)
        Me.FrFechas_0.Name = "FrFechas_0"
        Me.FrFechas_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechas_0.Size = New System.Drawing.Size(159, 105)
        Me.FrFechas_0.TabIndex = 15
        Me.FrFechas_0.TabStop = False
        Me.FrFechas_0.Text = "Fecha"
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(48, 38)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_1.TabIndex = 17
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(48, 16)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_0.TabIndex = 14
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(119, 38)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_1.TabIndex = 19
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(119, 16)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_0.TabIndex = 15
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(4, 20)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_3.TabIndex = 18
        Me.LFecha_3.Text = "Desde"
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(4, 42)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_2.TabIndex = 16
        Me.LFecha_2.Text = "Hasta"
        '
        'FrSeleccion
        '
        Me.FrSeleccion.BackColor = System.Drawing.SystemColors.Control
        Me.FrSeleccion.Controls.Add(Me.BNRS)
        Me.FrSeleccion.Controls.Add(Me.TNrs)
        Me.FrSeleccion.Controls.Add(Me.TPartida)
        Me.FrSeleccion.Controls.Add(Me.BPartida)
        Me.FrSeleccion.Controls.Add(Me.TCodTercero)
        Me.FrSeleccion.Controls.Add(Me.BCodTercero)
        Me.FrSeleccion.Controls.Add(Me.L_L_1)
        Me.FrSeleccion.Controls.Add(Me.L_L_0)
        Me.FrSeleccion.Controls.Add(Me.L_L_2)
        Me.FrSeleccion.Controls.Add(Me.LTercero)
        Me.FrSeleccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrSeleccion.Location = New System.Drawing.Point(12, 8)
        Me.FrSeleccion.Name = "FrSeleccion"
        Me.FrSeleccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrSeleccion.Size = New System.Drawing.Size(207, 105)
        Me.FrSeleccion.TabIndex = 14
        Me.FrSeleccion.TabStop = False
        '
        'BNRS
        '
        Me.BNRS.BackColor = System.Drawing.SystemColors.Control
        Me.BNRS.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNRS.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNRS.Location = New System.Drawing.Point(163, 80)
        Me.BNRS.Name = "BNRS"
        Me.BNRS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNRS.Size = New System.Drawing.Size(33, 21)
        Me.BNRS.TabIndex = 12
        Me.BNRS.Text = "..."
        Me.BNRS.UseVisualStyleBackColor = False
        '
        'TNrs
        '
        Me.TNrs.AcceptsReturn = True
        Me.TNrs.BackColor = System.Drawing.SystemColors.Window
        Me.TNrs.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNrs.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNrs.Location = New System.Drawing.Point(68, 80)
        Me.TNrs.MaxLength = 0
        Me.TNrs.Name = "TNrs"
        Me.TNrs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNrs.Size = New System.Drawing.Size(93, 20)
        Me.TNrs.TabIndex = 11
        '
        'TPartida
        '
        Me.TPartida.AcceptsReturn = True
        Me.TPartida.BackColor = System.Drawing.SystemColors.Window
        Me.TPartida.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPartida.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPartida.Location = New System.Drawing.Point(68, 56)
        Me.TPartida.MaxLength = 0
        Me.TPartida.Name = "TPartida"
        Me.TPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPartida.Size = New System.Drawing.Size(93, 20)
        Me.TPartida.TabIndex = 8
        '
        'BPartida
        '
        Me.BPartida.BackColor = System.Drawing.SystemColors.Control
        Me.BPartida.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPartida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPartida.Location = New System.Drawing.Point(163, 56)
        Me.BPartida.Name = "BPartida"
        Me.BPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPartida.Size = New System.Drawing.Size(33, 21)
        Me.BPartida.TabIndex = 9
        Me.BPartida.Text = "..."
        Me.BPartida.UseVisualStyleBackColor = False
        '
        'TCodTercero
        '
        Me.TCodTercero.AcceptsReturn = True
        Me.TCodTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TCodTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodTercero.Location = New System.Drawing.Point(68, 16)
        Me.TCodTercero.MaxLength = 0
        Me.TCodTercero.Name = "TCodTercero"
        Me.TCodTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodTercero.Size = New System.Drawing.Size(93, 20)
        Me.TCodTercero.TabIndex = 3
        '
        'BCodTercero
        '
        Me.BCodTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BCodTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodTercero.Location = New System.Drawing.Point(163, 16)
        Me.BCodTercero.Name = "BCodTercero"
        Me.BCodTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodTercero.Size = New System.Drawing.Size(33, 21)
        Me.BCodTercero.TabIndex = 4
        Me.BCodTercero.Text = "..."
        Me.BCodTercero.UseVisualStyleBackColor = False
        '
        'L_L_1
        '
        Me.L_L_1.AutoSize = True
        Me.L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_1.Location = New System.Drawing.Point(4, 82)
        Me.L_L_1.Name = "L_L_1"
        Me.L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_1.Size = New System.Drawing.Size(57, 13)
        Me.L_L_1.TabIndex = 10
        Me.L_L_1.Text = "NR Granja"
        '
        'L_L_0
        '
        Me.L_L_0.AutoSize = True
        Me.L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_0.Location = New System.Drawing.Point(4, 58)
        Me.L_L_0.Name = "L_L_0"
        Me.L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_0.Size = New System.Drawing.Size(40, 13)
        Me.L_L_0.TabIndex = 6
        Me.L_L_0.Text = "Partida"
        '
        'L_L_2
        '
        Me.L_L_2.AutoSize = True
        Me.L_L_2.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_2.Location = New System.Drawing.Point(4, 18)
        Me.L_L_2.Name = "L_L_2"
        Me.L_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_2.Size = New System.Drawing.Size(56, 13)
        Me.L_L_2.TabIndex = 2
        Me.L_L_2.Text = "Proveedor"
        '
        'LTercero
        '
        Me.LTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTercero.Location = New System.Drawing.Point(4, 38)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTercero.Size = New System.Drawing.Size(192, 17)
        Me.LTercero.TabIndex = 5
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 425)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(759, 22)
        Me.StatusStrip1.TabIndex = 50
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(15, 17)
        Me.LInfo.Text = ".."
        '
        'LV
        '
        Me.LV.AllowColumnReorder = True
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 146)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(759, 279)
        Me.LV.TabIndex = 51
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'FMatanzaPorcinoPartidas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(759, 447)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FMatanzaPorcinoPartidas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Partidas de matanza"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.FrFechas_0.ResumeLayout(False)
        Me.FrFechas_0.PerformLayout()
        Me.FrSeleccion.ResumeLayout(False)
        Me.FrSeleccion.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As Windows.Forms.ToolStrip
    Friend WithEvents LInfoLista As Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator24 As Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RehacerLista As Windows.Forms.ToolStripButton
    Friend WithEvents TSB_CopiarLista As Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator26 As Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As Windows.Forms.ToolStripButton
    Friend WithEvents PanelTop As Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As Windows.Forms.StatusStrip
    Friend WithEvents LV As Windows.Forms.ListView
    Public WithEvents FrFechas_0 As Windows.Forms.GroupBox
    Public WithEvents TFecha_1 As Windows.Forms.TextBox
    Public WithEvents TFecha_0 As Windows.Forms.TextBox
    Public WithEvents BFecha_1 As Windows.Forms.Button
    Public WithEvents BFecha_0 As Windows.Forms.Button
    Public WithEvents LFecha_3 As Windows.Forms.Label
    Public WithEvents LFecha_2 As Windows.Forms.Label
    Public WithEvents FrSeleccion As Windows.Forms.GroupBox
    Public WithEvents BNRS As Windows.Forms.Button
    Public WithEvents TNrs As Windows.Forms.TextBox
    Public WithEvents TPartida As Windows.Forms.TextBox
    Public WithEvents BPartida As Windows.Forms.Button
    Public WithEvents TCodTercero As Windows.Forms.TextBox
    Public WithEvents BCodTercero As Windows.Forms.Button
    Public WithEvents L_L_1 As Windows.Forms.Label
    Public WithEvents L_L_0 As Windows.Forms.Label
    Public WithEvents L_L_2 As Windows.Forms.Label
    Public WithEvents LTercero As Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As Windows.Forms.ToolStripSeparator
    Public WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As Windows.Forms.GroupBox
    Public WithEvents BIncid As Windows.Forms.Button
    Public WithEvents TIncid As Windows.Forms.TextBox
    Public WithEvents L_L_3 As Windows.Forms.Label
    Friend WithEvents LInfo As Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSplitButton1 As Windows.Forms.ToolStripSplitButton
    Friend WithEvents EditarToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As Windows.Forms.ToolStripSeparator
    Friend WithEvents LiquidaciónToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncidenciasToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSplitButton2 As Windows.Forms.ToolStripSplitButton
    Friend WithEvents ImprimirToolStripMenuItem As Windows.Forms.ToolStripMenuItem
End Class
End Namespace
