Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMatPPreciosPrimera
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatPPreciosPrimera))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.MeLista = New System.Windows.Forms.ToolStripMenuItem
        Me.MeRehacerLista = New System.Windows.Forms.ToolStripMenuItem
        Me.MeImprimir = New System.Windows.Forms.ToolStripMenuItem
        Me.MeImpTodo = New System.Windows.Forms.ToolStripMenuItem
        Me.MeImprTerceros = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.InformesStrInformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton
        Me.PanelTop = New System.Windows.Forms.Panel
        Me.FrFechasProd_0 = New System.Windows.Forms.GroupBox
        Me.TFecha_0 = New System.Windows.Forms.TextBox
        Me.TFecha_1 = New System.Windows.Forms.TextBox
        Me.BFecha_0 = New System.Windows.Forms.Button
        Me.BFecha_1 = New System.Windows.Forms.Button
        Me.LFecha_0 = New System.Windows.Forms.Label
        Me.LFecha_1 = New System.Windows.Forms.Label
        Me.FrFechasProd_1 = New System.Windows.Forms.GroupBox
        Me.BFecha_3 = New System.Windows.Forms.Button
        Me.BFecha_2 = New System.Windows.Forms.Button
        Me.TFecha_3 = New System.Windows.Forms.TextBox
        Me.TFecha_2 = New System.Windows.Forms.TextBox
        Me.LFecha_2 = New System.Windows.Forms.Label
        Me.LFecha_3 = New System.Windows.Forms.Label
        Me.FrOrden = New System.Windows.Forms.GroupBox
        Me.BCliente = New System.Windows.Forms.Button
        Me.TCliente = New System.Windows.Forms.TextBox
        Me.TId = New System.Windows.Forms.TextBox
        Me.OOrden_1 = New System.Windows.Forms.RadioButton
        Me.OOrden_0 = New System.Windows.Forms.RadioButton
        Me.LV = New System.Windows.Forms.ListView
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.TSL_Info = New System.Windows.Forms.ToolStripStatusLabel
        TSB_PreciosTestigo = New System.Windows.Forms.ToolStripButton
        ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        TSB_DifPRecios = New System.Windows.Forms.ToolStripButton
        ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.MainMenu1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.FrFechasProd_0.SuspendLayout()
        Me.FrFechasProd_1.SuspendLayout()
        Me.FrOrden.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeLista, Me.MeImprimir})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(817, 24)
        Me.MainMenu1.TabIndex = 30
        '
        'MeLista
        '
        Me.MeLista.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeRehacerLista})
        Me.MeLista.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeLista.Name = "MeLista"
        Me.MeLista.Size = New System.Drawing.Size(41, 20)
        Me.MeLista.Text = "Lista"
        '
        'MeRehacerLista
        '
        Me.MeRehacerLista.Name = "MeRehacerLista"
        Me.MeRehacerLista.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.MeRehacerLista.Size = New System.Drawing.Size(166, 22)
        Me.MeRehacerLista.Text = "Rehacer lista"
        '
        'MeImprimir
        '
        Me.MeImprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeImpTodo, Me.MeImprTerceros, Me.ToolStripSeparator1, Me.InformesStrInformesToolStripMenuItem})
        Me.MeImprimir.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeImprimir.Name = "MeImprimir"
        Me.MeImprimir.Size = New System.Drawing.Size(57, 20)
        Me.MeImprimir.Text = "Imprimir"
        '
        'MeImpTodo
        '
        Me.MeImpTodo.Name = "MeImpTodo"
        Me.MeImpTodo.Size = New System.Drawing.Size(268, 22)
        Me.MeImpTodo.Text = "Imprimir listado"
        '
        'MeImprTerceros
        '
        Me.MeImprTerceros.Name = "MeImprTerceros"
        Me.MeImprTerceros.Size = New System.Drawing.Size(268, 22)
        Me.MeImprTerceros.Text = "Imprimir listado agrupado por terceros"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(265, 6)
        '
        'InformesStrInformesToolStripMenuItem
        '
        Me.InformesStrInformesToolStripMenuItem.Name = "InformesStrInformesToolStripMenuItem"
        Me.InformesStrInformesToolStripMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.InformesStrInformesToolStripMenuItem.Text = "Listados definidos con StrInformes"
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.TSB_RehacerLista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator5, Me.TSB_Editar, Me.TSB_Borrar, Me.ToolStripSeparator3, TSB_PreciosTestigo, ToolStripSeparator4, TSB_DifPRecios, ToolStripSeparator6, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 24)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(817, 25)
        Me.TS1.TabIndex = 51
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripLabel1.Text = "Precios de la primera"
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
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(112, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "ToolStripButton1"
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(55, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Borrar.Text = "Borrar"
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
        Me.TSB_Cerrar.Size = New System.Drawing.Size(99, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.FrFechasProd_0)
        Me.PanelTop.Controls.Add(Me.FrFechasProd_1)
        Me.PanelTop.Controls.Add(Me.FrOrden)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 49)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(817, 72)
        Me.PanelTop.TabIndex = 52
        '
        'FrFechasProd_0
        '
        Me.FrFechasProd_0.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_1)
        Me.FrFechasProd_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechasProd_0.Location = New System.Drawing.Point(3, 3)
        Me.FrFechasProd_0.Name = "FrFechasProd_0"
        Me.FrFechasProd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechasProd_0.Size = New System.Drawing.Size(179, 65)
        Me.FrFechasProd_0.TabIndex = 19
        Me.FrFechasProd_0.TabStop = False
        Me.FrFechasProd_0.Text = "Filtro por fechas de COMPRA"
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(60, 16)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(80, 20)
        Me.TFecha_0.TabIndex = 20
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(60, 40)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(80, 20)
        Me.TFecha_1.TabIndex = 19
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(141, 16)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_0.TabIndex = 18
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(141, 40)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_1.TabIndex = 17
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(17, 20)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_0.TabIndex = 22
        Me.LFecha_0.Text = "Desde"
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(17, 44)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_1.TabIndex = 21
        Me.LFecha_1.Text = "Hasta"
        '
        'FrFechasProd_1
        '
        Me.FrFechasProd_1.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechasProd_1.Controls.Add(Me.BFecha_3)
        Me.FrFechasProd_1.Controls.Add(Me.BFecha_2)
        Me.FrFechasProd_1.Controls.Add(Me.TFecha_3)
        Me.FrFechasProd_1.Controls.Add(Me.TFecha_2)
        Me.FrFechasProd_1.Controls.Add(Me.LFecha_2)
        Me.FrFechasProd_1.Controls.Add(Me.LFecha_3)
        Me.FrFechasProd_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechasProd_1.Location = New System.Drawing.Point(188, 3)
        Me.FrFechasProd_1.Name = "FrFechasProd_1"
        Me.FrFechasProd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechasProd_1.Size = New System.Drawing.Size(179, 65)
        Me.FrFechasProd_1.TabIndex = 18
        Me.FrFechasProd_1.TabStop = False
        Me.FrFechasProd_1.Text = "Filtro por fechas de MATANZA"
        '
        'BFecha_3
        '
        Me.BFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_3.Location = New System.Drawing.Point(141, 40)
        Me.BFecha_3.Name = "BFecha_3"
        Me.BFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_3.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_3.TabIndex = 13
        Me.BFecha_3.Text = "..."
        Me.BFecha_3.UseVisualStyleBackColor = False
        '
        'BFecha_2
        '
        Me.BFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_2.Location = New System.Drawing.Point(141, 16)
        Me.BFecha_2.Name = "BFecha_2"
        Me.BFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_2.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_2.TabIndex = 12
        Me.BFecha_2.Text = "..."
        Me.BFecha_2.UseVisualStyleBackColor = False
        '
        'TFecha_3
        '
        Me.TFecha_3.AcceptsReturn = True
        Me.TFecha_3.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_3.Location = New System.Drawing.Point(59, 40)
        Me.TFecha_3.MaxLength = 0
        Me.TFecha_3.Name = "TFecha_3"
        Me.TFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_3.Size = New System.Drawing.Size(81, 20)
        Me.TFecha_3.TabIndex = 11
        '
        'TFecha_2
        '
        Me.TFecha_2.AcceptsReturn = True
        Me.TFecha_2.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_2.Location = New System.Drawing.Point(59, 16)
        Me.TFecha_2.MaxLength = 0
        Me.TFecha_2.Name = "TFecha_2"
        Me.TFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_2.Size = New System.Drawing.Size(81, 20)
        Me.TFecha_2.TabIndex = 10
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(16, 44)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_2.TabIndex = 15
        Me.LFecha_2.Text = "Hasta"
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(16, 20)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_3.TabIndex = 14
        Me.LFecha_3.Text = "Desde"
        '
        'FrOrden
        '
        Me.FrOrden.BackColor = System.Drawing.SystemColors.Control
        Me.FrOrden.Controls.Add(Me.BCliente)
        Me.FrOrden.Controls.Add(Me.TCliente)
        Me.FrOrden.Controls.Add(Me.TId)
        Me.FrOrden.Controls.Add(Me.OOrden_1)
        Me.FrOrden.Controls.Add(Me.OOrden_0)
        Me.FrOrden.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrOrden.Location = New System.Drawing.Point(373, 3)
        Me.FrOrden.Name = "FrOrden"
        Me.FrOrden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrOrden.Size = New System.Drawing.Size(195, 65)
        Me.FrOrden.TabIndex = 17
        Me.FrOrden.TabStop = False
        Me.FrOrden.Text = "Orden/Filtro:"
        '
        'BCliente
        '
        Me.BCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(156, 40)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.Size = New System.Drawing.Size(33, 21)
        Me.BCliente.TabIndex = 8
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = False
        '
        'TCliente
        '
        Me.TCliente.AcceptsReturn = True
        Me.TCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCliente.Location = New System.Drawing.Point(76, 40)
        Me.TCliente.MaxLength = 0
        Me.TCliente.Name = "TCliente"
        Me.TCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCliente.Size = New System.Drawing.Size(77, 20)
        Me.TCliente.TabIndex = 7
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.SystemColors.Window
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(76, 16)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(113, 20)
        Me.TId.TabIndex = 6
        '
        'OOrden_1
        '
        Me.OOrden_1.AutoSize = True
        Me.OOrden_1.BackColor = System.Drawing.SystemColors.Control
        Me.OOrden_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_1.Location = New System.Drawing.Point(4, 44)
        Me.OOrden_1.Name = "OOrden_1"
        Me.OOrden_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_1.Size = New System.Drawing.Size(74, 17)
        Me.OOrden_1.TabIndex = 5
        Me.OOrden_1.TabStop = True
        Me.OOrden_1.Text = "Proveedor"
        Me.OOrden_1.UseVisualStyleBackColor = False
        '
        'OOrden_0
        '
        Me.OOrden_0.AutoSize = True
        Me.OOrden_0.BackColor = System.Drawing.SystemColors.Control
        Me.OOrden_0.Checked = True
        Me.OOrden_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OOrden_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OOrden_0.Location = New System.Drawing.Point(4, 20)
        Me.OOrden_0.Name = "OOrden_0"
        Me.OOrden_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OOrden_0.Size = New System.Drawing.Size(34, 17)
        Me.OOrden_0.TabIndex = 4
        Me.OOrden_0.TabStop = True
        Me.OOrden_0.Text = "Id"
        Me.OOrden_0.UseVisualStyleBackColor = False
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 121)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(817, 377)
        Me.LV.TabIndex = 56
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_Info})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 498)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(817, 22)
        Me.StatusStrip1.TabIndex = 57
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'TSL_Info
        '
        Me.TSL_Info.Name = "TSL_Info"
        Me.TSL_Info.Size = New System.Drawing.Size(15, 17)
        Me.TSL_Info.Text = ".."
        '
        'TSB_PreciosTestigo
        '
        TSB_PreciosTestigo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        TSB_PreciosTestigo.Image = CType(resources.GetObject("TSB_PreciosTestigo.Image"), System.Drawing.Image)
        TSB_PreciosTestigo.ImageTransparentColor = System.Drawing.Color.Magenta
        TSB_PreciosTestigo.Name = "TSB_PreciosTestigo"
        TSB_PreciosTestigo.Size = New System.Drawing.Size(81, 22)
        TSB_PreciosTestigo.Text = "Precios testigo"
        '
        'ToolStripSeparator4
        '
        ToolStripSeparator4.Name = "ToolStripSeparator4"
        ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_DifPRecios
        '
        TSB_DifPRecios.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        TSB_DifPRecios.Image = CType(resources.GetObject("TSB_DifPRecios.Image"), System.Drawing.Image)
        TSB_DifPRecios.ImageTransparentColor = System.Drawing.Color.Magenta
        TSB_DifPRecios.Name = "TSB_DifPRecios"
        TSB_DifPRecios.Size = New System.Drawing.Size(99, 22)
        TSB_DifPRecios.Text = "Dif. precios con 1ª"
        '
        'ToolStripSeparator6
        '
        ToolStripSeparator6.Name = "ToolStripSeparator6"
        ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'FMatPPreciosPrimera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 520)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "FMatPPreciosPrimera"
        Me.Text = "Precios de la primera"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.FrFechasProd_0.ResumeLayout(False)
        Me.FrFechasProd_0.PerformLayout()
        Me.FrFechasProd_1.ResumeLayout(False)
        Me.FrFechasProd_1.PerformLayout()
        Me.FrOrden.ResumeLayout(False)
        Me.FrOrden.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents MeLista As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeRehacerLista As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeImprimir As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeImpTodo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeImprTerceros As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Public WithEvents FrFechasProd_0 As System.Windows.Forms.GroupBox
    Public WithEvents TFecha_0 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_1 As System.Windows.Forms.TextBox
    Public WithEvents BFecha_0 As System.Windows.Forms.Button
    Public WithEvents BFecha_1 As System.Windows.Forms.Button
    Public WithEvents LFecha_0 As System.Windows.Forms.Label
    Public WithEvents LFecha_1 As System.Windows.Forms.Label
    Public WithEvents FrFechasProd_1 As System.Windows.Forms.GroupBox
    Public WithEvents BFecha_3 As System.Windows.Forms.Button
    Public WithEvents BFecha_2 As System.Windows.Forms.Button
    Public WithEvents TFecha_3 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_2 As System.Windows.Forms.TextBox
    Public WithEvents LFecha_2 As System.Windows.Forms.Label
    Public WithEvents LFecha_3 As System.Windows.Forms.Label
    Public WithEvents FrOrden As System.Windows.Forms.GroupBox
    Public WithEvents BCliente As System.Windows.Forms.Button
    Public WithEvents TCliente As System.Windows.Forms.TextBox
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents OOrden_1 As System.Windows.Forms.RadioButton
    Public WithEvents OOrden_0 As System.Windows.Forms.RadioButton
    Public WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents TSL_Info As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InformesStrInformesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_PreciosTestigo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_DifPRecios As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
End Class
End Namespace
