<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmEnvasesMov
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_RehacerLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_CopiarLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Nuevo = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Editar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Borrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ImprimirLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_DefinirEnvases = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LImportePV = New System.Windows.Forms.Label()
        Me.LEntr = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LDev = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LSaldo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.BFechaDevDesde = New System.Windows.Forms.Button()
        Me.BFechaDevHasta = New System.Windows.Forms.Button()
        Me.TFechaDevHasta = New System.Windows.Forms.TextBox()
        Me.TFechaDevDesde = New System.Windows.Forms.TextBox()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.FrFechas = New System.Windows.Forms.GroupBox()
        Me.BFechaEntregaHasta = New System.Windows.Forms.Button()
        Me.TFechaEntregaDesde = New System.Windows.Forms.TextBox()
        Me.TFechaEntregaHasta = New System.Windows.Forms.TextBox()
        Me.BFechaEntregaDesde = New System.Windows.Forms.Button()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.FrFiltros = New System.Windows.Forms.GroupBox()
        Me.TEnvases = New System.Windows.Forms.TextBox()
        Me.BEnvases = New System.Windows.Forms.Button()
        Me.BCentros = New System.Windows.Forms.Button()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.TTipo = New System.Windows.Forms.TextBox()
        Me.BTipo = New System.Windows.Forms.Button()
        Me.LCliente = New System.Windows.Forms.Label()
        Me.l_l_0 = New System.Windows.Forms.Label()
        Me.l_l_2 = New System.Windows.Forms.Label()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.l_l_5 = New System.Windows.Forms.Label()
        Me.l_l_1 = New System.Windows.Forms.Label()
        Me.FrCodigo = New System.Windows.Forms.GroupBox()
        Me.TCodPedido = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LV = New System.Windows.Forms.ListView()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FrFechas.SuspendLayout()
        Me.FrFiltros.SuspendLayout()
        Me.FrCodigo.SuspendLayout()
        Me.SuspendLayout()
        '
        'barManager1
        '
        Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar1, Me.bar2, Me.bar3})
        Me.barManager1.DockControls.Add(Me.barDockControlTop)
        Me.barManager1.DockControls.Add(Me.barDockControlBottom)
        Me.barManager1.DockControls.Add(Me.barDockControlLeft)
        Me.barManager1.DockControls.Add(Me.barDockControlRight)
        Me.barManager1.Form = Me
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_RehacerLista, Me.BBI_Nuevo, Me.BBI_Editar, Me.BBI_Borrar, Me.BBI_DefinirEnvases, Me.BBI_Cerrar, Me.BBI_ImprimirLista, Me.BBI_CopiarLista})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 9
        Me.barManager1.StatusBar = Me.bar3
        '
        'bar1
        '
        Me.bar1.BarName = "Tools"
        Me.bar1.DockCol = 0
        Me.bar1.DockRow = 1
        Me.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar1.Text = "Tools"
        '
        'bar2
        '
        Me.bar2.BarName = "Main menu"
        Me.bar2.DockCol = 0
        Me.bar2.DockRow = 0
        Me.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_RehacerLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_CopiarLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_ImprimirLista), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Nuevo, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Editar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Borrar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_DefinirEnvases, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar, True)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_RehacerLista
        '
        Me.BBI_RehacerLista.Caption = "(F5) Rehacer lista"
        Me.BBI_RehacerLista.Id = 0
        Me.BBI_RehacerLista.ImageOptions.SvgImage = My.Resources.Resources.changeview1
        Me.BBI_RehacerLista.Name = "BBI_RehacerLista"
        Me.BBI_RehacerLista.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_CopiarLista
        '
        Me.BBI_CopiarLista.Caption = "Copiar lista"
        Me.BBI_CopiarLista.Id = 8
        Me.BBI_CopiarLista.ImageOptions.SvgImage = My.Resources.Resources.copy
        Me.BBI_CopiarLista.Name = "BBI_CopiarLista"
        '
        'BBI_Nuevo
        '
        Me.BBI_Nuevo.Caption = "Nuevo"
        Me.BBI_Nuevo.Id = 1
        Me.BBI_Nuevo.ImageOptions.SvgImage = My.Resources.Resources._new
        Me.BBI_Nuevo.Name = "BBI_Nuevo"
        Me.BBI_Nuevo.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Editar
        '
        Me.BBI_Editar.Caption = "Editar"
        Me.BBI_Editar.Id = 3
        Me.BBI_Editar.ImageOptions.SvgImage = My.Resources.Resources.edit1
        Me.BBI_Editar.Name = "BBI_Editar"
        Me.BBI_Editar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Borrar
        '
        Me.BBI_Borrar.Caption = "Borrar"
        Me.BBI_Borrar.Id = 4
        Me.BBI_Borrar.ImageOptions.SvgImage = My.Resources.Resources.removedataitems
        Me.BBI_Borrar.Name = "BBI_Borrar"
        Me.BBI_Borrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_ImprimirLista
        '
        Me.BBI_ImprimirLista.Caption = "Imprimir lista"
        Me.BBI_ImprimirLista.Id = 7
        Me.BBI_ImprimirLista.ImageOptions.SvgImage = My.Resources.Resources.print
        Me.BBI_ImprimirLista.Name = "BBI_ImprimirLista"
        '
        'BBI_DefinirEnvases
        '
        Me.BBI_DefinirEnvases.Caption = "Definir envases"
        Me.BBI_DefinirEnvases.Id = 5
        Me.BBI_DefinirEnvases.ImageOptions.SvgImage = My.Resources.Resources.bo_product
        Me.BBI_DefinirEnvases.Name = "BBI_DefinirEnvases"
        Me.BBI_DefinirEnvases.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "(F11) Cerrar"
        Me.BBI_Cerrar.Id = 6
        Me.BBI_Cerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter6
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
        Me.BBI_Cerrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bar3
        '
        Me.bar3.BarName = "Status bar"
        Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(777, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 389)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(777, 20)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 45)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 344)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(777, 45)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 344)
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.LInfo)
        Me.PanelTop.Controls.Add(Me.Frame2)
        Me.PanelTop.Controls.Add(Me.Frame1)
        Me.PanelTop.Controls.Add(Me.FrFechas)
        Me.PanelTop.Controls.Add(Me.FrFiltros)
        Me.PanelTop.Controls.Add(Me.FrCodigo)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 45)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(777, 134)
        Me.PanelTop.TabIndex = 4
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(656, 6)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(69, 21)
        Me.LInfo.TabIndex = 51
        Me.LInfo.Text = ".."
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.Label5)
        Me.Frame2.Controls.Add(Me.LImportePV)
        Me.Frame2.Controls.Add(Me.LEntr)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.LDev)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.LSaldo)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame2.Location = New System.Drawing.Point(467, 2)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(183, 128)
        Me.Frame2.TabIndex = 50
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Resumen"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(10, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(48, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "P. verde"
        '
        'LImportePV
        '
        Me.LImportePV.BackColor = System.Drawing.SystemColors.Control
        Me.LImportePV.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImportePV.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImportePV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LImportePV.Location = New System.Drawing.Point(75, 92)
        Me.LImportePV.Name = "LImportePV"
        Me.LImportePV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImportePV.Size = New System.Drawing.Size(97, 17)
        Me.LImportePV.TabIndex = 38
        Me.LImportePV.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LEntr
        '
        Me.LEntr.BackColor = System.Drawing.SystemColors.Control
        Me.LEntr.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEntr.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEntr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEntr.Location = New System.Drawing.Point(75, 32)
        Me.LEntr.Name = "LEntr"
        Me.LEntr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEntr.Size = New System.Drawing.Size(97, 17)
        Me.LEntr.TabIndex = 6
        Me.LEntr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(10, 32)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Entregados"
        '
        'LDev
        '
        Me.LDev.BackColor = System.Drawing.SystemColors.Control
        Me.LDev.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDev.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDev.Location = New System.Drawing.Point(75, 52)
        Me.LDev.Name = "LDev"
        Me.LDev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDev.Size = New System.Drawing.Size(97, 17)
        Me.LDev.TabIndex = 4
        Me.LDev.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(10, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Devueltos"
        '
        'LSaldo
        '
        Me.LSaldo.BackColor = System.Drawing.SystemColors.Control
        Me.LSaldo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSaldo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSaldo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSaldo.Location = New System.Drawing.Point(75, 72)
        Me.LSaldo.Name = "LSaldo"
        Me.LSaldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSaldo.Size = New System.Drawing.Size(97, 17)
        Me.LSaldo.TabIndex = 2
        Me.LSaldo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(10, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Saldo"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.BFechaDevDesde)
        Me.Frame1.Controls.Add(Me.BFechaDevHasta)
        Me.Frame1.Controls.Add(Me.TFechaDevHasta)
        Me.Frame1.Controls.Add(Me.TFechaDevDesde)
        Me.Frame1.Controls.Add(Me.LFecha_3)
        Me.Frame1.Controls.Add(Me.LFecha_2)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Frame1.Location = New System.Drawing.Point(304, 69)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(157, 61)
        Me.Frame1.TabIndex = 49
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "&Fechas DEVOLUCION"
        '
        'BFechaDevDesde
        '
        Me.BFechaDevDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaDevDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaDevDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaDevDesde.Location = New System.Drawing.Point(118, 16)
        Me.BFechaDevDesde.Name = "BFechaDevDesde"
        Me.BFechaDevDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaDevDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaDevDesde.TabIndex = 42
        Me.BFechaDevDesde.Text = "..."
        Me.BFechaDevDesde.UseVisualStyleBackColor = False
        '
        'BFechaDevHasta
        '
        Me.BFechaDevHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaDevHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaDevHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaDevHasta.Location = New System.Drawing.Point(118, 37)
        Me.BFechaDevHasta.Name = "BFechaDevHasta"
        Me.BFechaDevHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaDevHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaDevHasta.TabIndex = 45
        Me.BFechaDevHasta.Text = "..."
        Me.BFechaDevHasta.UseVisualStyleBackColor = False
        '
        'TFechaDevHasta
        '
        Me.TFechaDevHasta.AcceptsReturn = True
        Me.TFechaDevHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaDevHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaDevHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaDevHasta.Location = New System.Drawing.Point(44, 37)
        Me.TFechaDevHasta.MaxLength = 0
        Me.TFechaDevHasta.Name = "TFechaDevHasta"
        Me.TFechaDevHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaDevHasta.Size = New System.Drawing.Size(73, 21)
        Me.TFechaDevHasta.TabIndex = 44
        '
        'TFechaDevDesde
        '
        Me.TFechaDevDesde.AcceptsReturn = True
        Me.TFechaDevDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaDevDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaDevDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaDevDesde.Location = New System.Drawing.Point(44, 16)
        Me.TFechaDevDesde.MaxLength = 0
        Me.TFechaDevDesde.Name = "TFechaDevDesde"
        Me.TFechaDevDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaDevDesde.Size = New System.Drawing.Size(73, 21)
        Me.TFechaDevDesde.TabIndex = 43
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(4, 37)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_3.TabIndex = 47
        Me.LFecha_3.Text = "Hasta"
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(4, 20)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(37, 13)
        Me.LFecha_2.TabIndex = 46
        Me.LFecha_2.Text = "Desde"
        '
        'FrFechas
        '
        Me.FrFechas.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechas.Controls.Add(Me.BFechaEntregaHasta)
        Me.FrFechas.Controls.Add(Me.TFechaEntregaDesde)
        Me.FrFechas.Controls.Add(Me.TFechaEntregaHasta)
        Me.FrFechas.Controls.Add(Me.BFechaEntregaDesde)
        Me.FrFechas.Controls.Add(Me.LFecha_0)
        Me.FrFechas.Controls.Add(Me.LFecha_1)
        Me.FrFechas.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.FrFechas.Location = New System.Drawing.Point(304, 2)
        Me.FrFechas.Name = "FrFechas"
        Me.FrFechas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechas.Size = New System.Drawing.Size(157, 61)
        Me.FrFechas.TabIndex = 48
        Me.FrFechas.TabStop = False
        Me.FrFechas.Text = "&Fechas ENTREGA:"
        '
        'BFechaEntregaHasta
        '
        Me.BFechaEntregaHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaEntregaHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEntregaHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEntregaHasta.Location = New System.Drawing.Point(118, 37)
        Me.BFechaEntregaHasta.Name = "BFechaEntregaHasta"
        Me.BFechaEntregaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEntregaHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFechaEntregaHasta.TabIndex = 34
        Me.BFechaEntregaHasta.Text = "..."
        Me.BFechaEntregaHasta.UseVisualStyleBackColor = False
        '
        'TFechaEntregaDesde
        '
        Me.TFechaEntregaDesde.AcceptsReturn = True
        Me.TFechaEntregaDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaEntregaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaEntregaDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaEntregaDesde.Location = New System.Drawing.Point(44, 16)
        Me.TFechaEntregaDesde.MaxLength = 0
        Me.TFechaEntregaDesde.Name = "TFechaEntregaDesde"
        Me.TFechaEntregaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaEntregaDesde.Size = New System.Drawing.Size(73, 21)
        Me.TFechaEntregaDesde.TabIndex = 30
        '
        'TFechaEntregaHasta
        '
        Me.TFechaEntregaHasta.AcceptsReturn = True
        Me.TFechaEntregaHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaEntregaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaEntregaHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaEntregaHasta.Location = New System.Drawing.Point(44, 37)
        Me.TFechaEntregaHasta.MaxLength = 0
        Me.TFechaEntregaHasta.Name = "TFechaEntregaHasta"
        Me.TFechaEntregaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaEntregaHasta.Size = New System.Drawing.Size(73, 21)
        Me.TFechaEntregaHasta.TabIndex = 33
        '
        'BFechaEntregaDesde
        '
        Me.BFechaEntregaDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaEntregaDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEntregaDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEntregaDesde.Location = New System.Drawing.Point(118, 16)
        Me.BFechaEntregaDesde.Name = "BFechaEntregaDesde"
        Me.BFechaEntregaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEntregaDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFechaEntregaDesde.TabIndex = 31
        Me.BFechaEntregaDesde.Text = "..."
        Me.BFechaEntregaDesde.UseVisualStyleBackColor = False
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(4, 20)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(37, 13)
        Me.LFecha_0.TabIndex = 29
        Me.LFecha_0.Text = "Desde"
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(4, 37)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_1.TabIndex = 32
        Me.LFecha_1.Text = "Hasta"
        '
        'FrFiltros
        '
        Me.FrFiltros.BackColor = System.Drawing.SystemColors.Control
        Me.FrFiltros.Controls.Add(Me.TEnvases)
        Me.FrFiltros.Controls.Add(Me.BEnvases)
        Me.FrFiltros.Controls.Add(Me.BCentros)
        Me.FrFiltros.Controls.Add(Me.TCentro)
        Me.FrFiltros.Controls.Add(Me.BCliente)
        Me.FrFiltros.Controls.Add(Me.TCliente)
        Me.FrFiltros.Controls.Add(Me.TTipo)
        Me.FrFiltros.Controls.Add(Me.BTipo)
        Me.FrFiltros.Controls.Add(Me.LCliente)
        Me.FrFiltros.Controls.Add(Me.l_l_0)
        Me.FrFiltros.Controls.Add(Me.l_l_2)
        Me.FrFiltros.Controls.Add(Me.LTipo)
        Me.FrFiltros.Controls.Add(Me.l_l_5)
        Me.FrFiltros.Controls.Add(Me.l_l_1)
        Me.FrFiltros.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFiltros.Location = New System.Drawing.Point(5, 53)
        Me.FrFiltros.Name = "FrFiltros"
        Me.FrFiltros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFiltros.Size = New System.Drawing.Size(293, 77)
        Me.FrFiltros.TabIndex = 47
        Me.FrFiltros.TabStop = False
        '
        'TEnvases
        '
        Me.TEnvases.AcceptsReturn = True
        Me.TEnvases.BackColor = System.Drawing.SystemColors.Window
        Me.TEnvases.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEnvases.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEnvases.Location = New System.Drawing.Point(191, 54)
        Me.TEnvases.MaxLength = 0
        Me.TEnvases.Name = "TEnvases"
        Me.TEnvases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEnvases.Size = New System.Drawing.Size(62, 21)
        Me.TEnvases.TabIndex = 35
        '
        'BEnvases
        '
        Me.BEnvases.BackColor = System.Drawing.SystemColors.Control
        Me.BEnvases.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEnvases.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEnvases.Location = New System.Drawing.Point(253, 54)
        Me.BEnvases.Name = "BEnvases"
        Me.BEnvases.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEnvases.Size = New System.Drawing.Size(33, 21)
        Me.BEnvases.TabIndex = 27
        Me.BEnvases.Text = "..."
        Me.BEnvases.UseVisualStyleBackColor = False
        '
        'BCentros
        '
        Me.BCentros.BackColor = System.Drawing.SystemColors.Control
        Me.BCentros.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentros.Location = New System.Drawing.Point(113, 54)
        Me.BCentros.Name = "BCentros"
        Me.BCentros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentros.Size = New System.Drawing.Size(33, 21)
        Me.BCentros.TabIndex = 24
        Me.BCentros.Text = "..."
        Me.BCentros.UseVisualStyleBackColor = False
        Me.BCentros.Visible = False
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(44, 54)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(69, 21)
        Me.TCentro.TabIndex = 23
        '
        'BCliente
        '
        Me.BCliente.BackColor = System.Drawing.SystemColors.Control
        Me.BCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCliente.Location = New System.Drawing.Point(113, 33)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCliente.Size = New System.Drawing.Size(33, 21)
        Me.BCliente.TabIndex = 19
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = False
        '
        'TCliente
        '
        Me.TCliente.AcceptsReturn = True
        Me.TCliente.BackColor = System.Drawing.SystemColors.Window
        Me.TCliente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCliente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCliente.Location = New System.Drawing.Point(44, 33)
        Me.TCliente.MaxLength = 0
        Me.TCliente.Name = "TCliente"
        Me.TCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCliente.Size = New System.Drawing.Size(69, 21)
        Me.TCliente.TabIndex = 18
        '
        'TTipo
        '
        Me.TTipo.AcceptsReturn = True
        Me.TTipo.BackColor = System.Drawing.SystemColors.Window
        Me.TTipo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipo.Location = New System.Drawing.Point(72, 12)
        Me.TTipo.MaxLength = 0
        Me.TTipo.Name = "TTipo"
        Me.TTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipo.Size = New System.Drawing.Size(41, 21)
        Me.TTipo.TabIndex = 17
        '
        'BTipo
        '
        Me.BTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipo.Location = New System.Drawing.Point(113, 12)
        Me.BTipo.Name = "BTipo"
        Me.BTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipo.Size = New System.Drawing.Size(33, 21)
        Me.BTipo.TabIndex = 16
        Me.BTipo.Text = "..."
        Me.BTipo.UseVisualStyleBackColor = False
        '
        'LCliente
        '
        Me.LCliente.BackColor = System.Drawing.SystemColors.Control
        Me.LCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCliente.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCliente.Location = New System.Drawing.Point(148, 36)
        Me.LCliente.Name = "LCliente"
        Me.LCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCliente.Size = New System.Drawing.Size(139, 17)
        Me.LCliente.TabIndex = 37
        Me.LCliente.Visible = False
        '
        'l_l_0
        '
        Me.l_l_0.AutoSize = True
        Me.l_l_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_0.Location = New System.Drawing.Point(149, 58)
        Me.l_l_0.Name = "l_l_0"
        Me.l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_0.Size = New System.Drawing.Size(42, 13)
        Me.l_l_0.TabIndex = 36
        Me.l_l_0.Text = "Envase"
        '
        'l_l_2
        '
        Me.l_l_2.AutoSize = True
        Me.l_l_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_2.Location = New System.Drawing.Point(4, 58)
        Me.l_l_2.Name = "l_l_2"
        Me.l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_2.Size = New System.Drawing.Size(40, 13)
        Me.l_l_2.TabIndex = 25
        Me.l_l_2.Text = "Centro"
        '
        'LTipo
        '
        Me.LTipo.BackColor = System.Drawing.SystemColors.Control
        Me.LTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipo.Location = New System.Drawing.Point(148, 15)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipo.Size = New System.Drawing.Size(139, 17)
        Me.LTipo.TabIndex = 22
        Me.LTipo.Visible = False
        '
        'l_l_5
        '
        Me.l_l_5.AutoSize = True
        Me.l_l_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_5.Location = New System.Drawing.Point(4, 16)
        Me.l_l_5.Name = "l_l_5"
        Me.l_l_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_5.Size = New System.Drawing.Size(66, 13)
        Me.l_l_5.TabIndex = 21
        Me.l_l_5.Text = "Tipo clientes"
        '
        'l_l_1
        '
        Me.l_l_1.AutoSize = True
        Me.l_l_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_1.Location = New System.Drawing.Point(4, 37)
        Me.l_l_1.Name = "l_l_1"
        Me.l_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_1.Size = New System.Drawing.Size(40, 13)
        Me.l_l_1.TabIndex = 20
        Me.l_l_1.Text = "Cliente"
        '
        'FrCodigo
        '
        Me.FrCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.FrCodigo.Controls.Add(Me.TCodPedido)
        Me.FrCodigo.Controls.Add(Me.Label1)
        Me.FrCodigo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrCodigo.Location = New System.Drawing.Point(5, 6)
        Me.FrCodigo.Name = "FrCodigo"
        Me.FrCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrCodigo.Size = New System.Drawing.Size(293, 43)
        Me.FrCodigo.TabIndex = 46
        Me.FrCodigo.TabStop = False
        Me.FrCodigo.Text = "Datos del pedido"
        '
        'TCodPedido
        '
        Me.TCodPedido.AcceptsReturn = True
        Me.TCodPedido.BackColor = System.Drawing.SystemColors.Window
        Me.TCodPedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodPedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodPedido.Location = New System.Drawing.Point(59, 16)
        Me.TCodPedido.MaxLength = 0
        Me.TCodPedido.Name = "TCodPedido"
        Me.TCodPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodPedido.Size = New System.Drawing.Size(226, 21)
        Me.TCodPedido.TabIndex = 26
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(9, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Código"
        '
        'LV
        '
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 179)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(777, 210)
        Me.LV.TabIndex = 20
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'FrmEnvasesMov
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 409)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "FrmEnvasesMov"
        Me.Text = "Movimientos de envases"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrFechas.ResumeLayout(False)
        Me.FrFechas.PerformLayout()
        Me.FrFiltros.ResumeLayout(False)
        Me.FrFiltros.PerformLayout()
        Me.FrCodigo.ResumeLayout(False)
        Me.FrCodigo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend barManager1 As DevExpress.XtraBars.BarManager
    Friend bar1 As DevExpress.XtraBars.Bar
    Friend bar2 As DevExpress.XtraBars.Bar
    Friend bar3 As DevExpress.XtraBars.Bar
    Friend barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_RehacerLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Nuevo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Editar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Borrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_DefinirEnvases As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents LImportePV As System.Windows.Forms.Label
    Public WithEvents LEntr As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents LDev As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents LSaldo As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents BFechaDevDesde As System.Windows.Forms.Button
    Public WithEvents BFechaDevHasta As System.Windows.Forms.Button
    Public WithEvents TFechaDevHasta As System.Windows.Forms.TextBox
    Public WithEvents TFechaDevDesde As System.Windows.Forms.TextBox
    Public WithEvents LFecha_3 As System.Windows.Forms.Label
    Public WithEvents LFecha_2 As System.Windows.Forms.Label
    Public WithEvents FrFechas As System.Windows.Forms.GroupBox
    Public WithEvents BFechaEntregaHasta As System.Windows.Forms.Button
    Public WithEvents TFechaEntregaDesde As System.Windows.Forms.TextBox
    Public WithEvents TFechaEntregaHasta As System.Windows.Forms.TextBox
    Public WithEvents BFechaEntregaDesde As System.Windows.Forms.Button
    Public WithEvents LFecha_0 As System.Windows.Forms.Label
    Public WithEvents LFecha_1 As System.Windows.Forms.Label
    Public WithEvents FrFiltros As System.Windows.Forms.GroupBox
    Public WithEvents TEnvases As System.Windows.Forms.TextBox
    Public WithEvents BEnvases As System.Windows.Forms.Button
    Public WithEvents BCentros As System.Windows.Forms.Button
    Public WithEvents TCentro As System.Windows.Forms.TextBox
    Public WithEvents BCliente As System.Windows.Forms.Button
    Public WithEvents TCliente As System.Windows.Forms.TextBox
    Public WithEvents TTipo As System.Windows.Forms.TextBox
    Public WithEvents BTipo As System.Windows.Forms.Button
    Public WithEvents LCliente As System.Windows.Forms.Label
    Public WithEvents l_l_0 As System.Windows.Forms.Label
    Public WithEvents l_l_2 As System.Windows.Forms.Label
    Public WithEvents LTipo As System.Windows.Forms.Label
    Public WithEvents l_l_5 As System.Windows.Forms.Label
    Public WithEvents l_l_1 As System.Windows.Forms.Label
    Public WithEvents FrCodigo As System.Windows.Forms.GroupBox
    Public WithEvents TCodPedido As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents BBI_ImprimirLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_CopiarLista As DevExpress.XtraBars.BarButtonItem
End Class
