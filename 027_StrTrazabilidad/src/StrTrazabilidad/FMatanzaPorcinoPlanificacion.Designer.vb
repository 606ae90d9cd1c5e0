Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FMatanzaPorcinoPlanificacion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatanzaPorcinoPlanificacion))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MeMantenimiento = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEvdebexDtoVivo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEvdebexTiposPrecios = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeBarraMantenimientoCambio = New System.Windows.Forms.ToolStripSeparator()
        Me.MeEvdebexTiposCambiosArt = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeRangos = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesStrInformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualEditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualBorrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TTipoMat = New System.Windows.Forms.TextBox()
        Me.BTipoMat = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GrFechaEntrega = New System.Windows.Forms.GroupBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabProveedor = New System.Windows.Forms.TabPage()
        Me.FrProveedores = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CoFinalizada = New System.Windows.Forms.ComboBox()
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CoPartida = New System.Windows.Forms.ComboBox()
        Me.BAsignarPartida = New System.Windows.Forms.Button()
        Me.BVinculos = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TProveedor = New System.Windows.Forms.TextBox()
        Me.TTransportista = New System.Windows.Forms.TextBox()
        Me.BProveedor = New System.Windows.Forms.Button()
        Me.BTransportista = New System.Windows.Forms.Button()
        Me.LProveedor = New System.Windows.Forms.Label()
        Me.LTransportista = New System.Windows.Forms.Label()
        Me.TabVivo = New System.Windows.Forms.TabPage()
        Me.FrDescuentosVivo = New System.Windows.Forms.GroupBox()
        Me.BDtosEvdebex = New System.Windows.Forms.Button()
        Me.BDto = New System.Windows.Forms.Button()
        Me.TDto = New System.Windows.Forms.TextBox()
        Me.LV_DTO = New System.Windows.Forms.ListView()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabCanal = New System.Windows.Forms.TabPage()
        Me.FrDescuentoCanal = New System.Windows.Forms.GroupBox()
        Me.BPreciosEvdebex = New System.Windows.Forms.Button()
        Me.LV_PRE = New System.Windows.Forms.ListView()
        Me.TTipoPrecio = New System.Windows.Forms.TextBox()
        Me.BTipoPrecio = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MainMenu1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrFechaEntrega.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabProveedor.SuspendLayout()
        Me.FrProveedores.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        Me.TabVivo.SuspendLayout()
        Me.FrDescuentosVivo.SuspendLayout()
        Me.TabCanal.SuspendLayout()
        Me.FrDescuentoCanal.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeMantenimiento, Me.InformesMenuItem, Me.ActualMenuItem, Me.SelecciónToolStripMenuItem})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(792, 24)
        Me.MainMenu1.TabIndex = 14
        '
        'MeMantenimiento
        '
        Me.MeMantenimiento.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeEvdebexDtoVivo, Me.MeEvdebexTiposPrecios, Me.MeBarraMantenimientoCambio, Me.MeEvdebexTiposCambiosArt, Me.MeRangos})
        Me.MeMantenimiento.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MeMantenimiento.Name = "MeMantenimiento"
        Me.MeMantenimiento.Size = New System.Drawing.Size(101, 20)
        Me.MeMantenimiento.Text = "Mantenimiento"
        '
        'MeEvdebexDtoVivo
        '
        Me.MeEvdebexDtoVivo.Name = "MeEvdebexDtoVivo"
        Me.MeEvdebexDtoVivo.Size = New System.Drawing.Size(301, 22)
        Me.MeEvdebexDtoVivo.Text = "Definición de tipos de descuentos en vivo"
        '
        'MeEvdebexTiposPrecios
        '
        Me.MeEvdebexTiposPrecios.Name = "MeEvdebexTiposPrecios"
        Me.MeEvdebexTiposPrecios.Size = New System.Drawing.Size(301, 22)
        Me.MeEvdebexTiposPrecios.Text = "Definición de tipos de precios"
        '
        'MeBarraMantenimientoCambio
        '
        Me.MeBarraMantenimientoCambio.Name = "MeBarraMantenimientoCambio"
        Me.MeBarraMantenimientoCambio.Size = New System.Drawing.Size(298, 6)
        '
        'MeEvdebexTiposCambiosArt
        '
        Me.MeEvdebexTiposCambiosArt.Name = "MeEvdebexTiposCambiosArt"
        Me.MeEvdebexTiposCambiosArt.Size = New System.Drawing.Size(301, 22)
        Me.MeEvdebexTiposCambiosArt.Text = "Definición de tipos de cambios de artículos"
        '
        'MeRangos
        '
        Me.MeRangos.Name = "MeRangos"
        Me.MeRangos.Size = New System.Drawing.Size(301, 22)
        Me.MeRangos.Text = "Definición de rangos para cada tipo"
        '
        'InformesMenuItem
        '
        Me.InformesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesStrInformesMenuItem, Me.ToolStripSeparator1})
        Me.InformesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesMenuItem.Name = "InformesMenuItem"
        Me.InformesMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesMenuItem.Text = "Informes"
        '
        'InformesStrInformesMenuItem
        '
        Me.InformesStrInformesMenuItem.Name = "InformesStrInformesMenuItem"
        Me.InformesStrInformesMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.InformesStrInformesMenuItem.Text = "Definidos con StrInformes"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(208, 6)
        '
        'ActualMenuItem
        '
        Me.ActualMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualEditarMenuItem, Me.ActualBorrarMenuItem, Me.ToolStripSeparator4, Me.ActualImprimirMenuItem})
        Me.ActualMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ActualMenuItem.Name = "ActualMenuItem"
        Me.ActualMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ActualMenuItem.Text = "Actual"
        '
        'ActualEditarMenuItem
        '
        Me.ActualEditarMenuItem.Image = My.Resources.Imagenes.openHS
        Me.ActualEditarMenuItem.Name = "ActualEditarMenuItem"
        Me.ActualEditarMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ActualEditarMenuItem.Text = "Editar"
        '
        'ActualBorrarMenuItem
        '
        Me.ActualBorrarMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.ActualBorrarMenuItem.Name = "ActualBorrarMenuItem"
        Me.ActualBorrarMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ActualBorrarMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(149, 6)
        '
        'ActualImprimirMenuItem
        '
        Me.ActualImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ActualImprimirMenuItem.Name = "ActualImprimirMenuItem"
        Me.ActualImprimirMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ActualImprimirMenuItem.Text = "Imprimir"
        '
        'SelecciónToolStripMenuItem
        '
        Me.SelecciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionImprimirMenuItem})
        Me.SelecciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SelecciónToolStripMenuItem.Name = "SelecciónToolStripMenuItem"
        Me.SelecciónToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SelecciónToolStripMenuItem.Text = "Selección"
        '
        'SeleccionImprimirMenuItem
        '
        Me.SeleccionImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.SeleccionImprimirMenuItem.Name = "SeleccionImprimirMenuItem"
        Me.SeleccionImprimirMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SeleccionImprimirMenuItem.Text = "Imprimir"
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.TSB_RehacerLista, Me.TSB_Copiar, Me.ToolStripSeparator5, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar, Me.ToolStripSeparator3, Me.TSB_Imprimir, Me.ToolStripSeparator6, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 24)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(792, 25)
        Me.TS1.TabIndex = 15
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(87, 22)
        Me.ToolStripLabel1.Text = "Planificación"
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
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Nuevo.Text = "&Nuevo"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Borrar.Text = "Borrar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(104, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.GroupBox1)
        Me.PanelTop.Controls.Add(Me.GrFechaEntrega)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 49)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(792, 84)
        Me.PanelTop.TabIndex = 16
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TTipoMat)
        Me.GroupBox1.Controls.Add(Me.BTipoMat)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(167, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(151, 70)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tipo de sacrificio"
        '
        'TTipoMat
        '
        Me.TTipoMat.AcceptsReturn = True
        Me.TTipoMat.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoMat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoMat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoMat.Location = New System.Drawing.Point(42, 21)
        Me.TTipoMat.MaxLength = 0
        Me.TTipoMat.Name = "TTipoMat"
        Me.TTipoMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoMat.Size = New System.Drawing.Size(69, 20)
        Me.TTipoMat.TabIndex = 19
        '
        'BTipoMat
        '
        Me.BTipoMat.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoMat.Location = New System.Drawing.Point(112, 20)
        Me.BTipoMat.Name = "BTipoMat"
        Me.BTipoMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoMat.Size = New System.Drawing.Size(33, 21)
        Me.BTipoMat.TabIndex = 17
        Me.BTipoMat.Text = "..."
        Me.BTipoMat.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(2, 25)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(28, 13)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Tipo"
        '
        'GrFechaEntrega
        '
        Me.GrFechaEntrega.Controls.Add(Me.BFecha_1)
        Me.GrFechaEntrega.Controls.Add(Me.TFecha_1)
        Me.GrFechaEntrega.Controls.Add(Me.TFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.BFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.LFecha_0)
        Me.GrFechaEntrega.Controls.Add(Me.LFecha_1)
        Me.GrFechaEntrega.Location = New System.Drawing.Point(10, 7)
        Me.GrFechaEntrega.Name = "GrFechaEntrega"
        Me.GrFechaEntrega.Size = New System.Drawing.Size(151, 70)
        Me.GrFechaEntrega.TabIndex = 5
        Me.GrFechaEntrega.TabStop = False
        Me.GrFechaEntrega.Text = "Fecha"
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(112, 41)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_1.TabIndex = 16
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(42, 42)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_1.TabIndex = 18
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(42, 21)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_0.TabIndex = 19
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(112, 20)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_0.TabIndex = 17
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(2, 25)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(34, 13)
        Me.LFecha_0.TabIndex = 21
        Me.LFecha_0.Text = "Inicial"
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.Color.Transparent
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(2, 46)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(29, 13)
        Me.LFecha_1.TabIndex = 20
        Me.LFecha_1.Text = "Final"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 544)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(792, 22)
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(13, 17)
        Me.LInfo.Text = ".."
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabProveedor)
        Me.TabC.Controls.Add(Me.TabVivo)
        Me.TabC.Controls.Add(Me.TabCanal)
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabC.ItemSize = New System.Drawing.Size(42, 18)
        Me.TabC.Location = New System.Drawing.Point(0, 133)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(792, 411)
        Me.TabC.TabIndex = 18
        '
        'TabProveedor
        '
        Me.TabProveedor.Controls.Add(Me.FrProveedores)
        Me.TabProveedor.Location = New System.Drawing.Point(4, 22)
        Me.TabProveedor.Name = "TabProveedor"
        Me.TabProveedor.Size = New System.Drawing.Size(784, 385)
        Me.TabProveedor.TabIndex = 0
        Me.TabProveedor.Text = "Proveedores"
        Me.TabProveedor.UseVisualStyleBackColor = True
        '
        'FrProveedores
        '
        Me.FrProveedores.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrProveedores.BackColor = System.Drawing.Color.Transparent
        Me.FrProveedores.Controls.Add(Me.Label11)
        Me.FrProveedores.Controls.Add(Me.CoFinalizada)
        Me.FrProveedores.Controls.Add(Me.CoLista)
        Me.FrProveedores.Controls.Add(Me.Label24)
        Me.FrProveedores.Controls.Add(Me.LListado)
        Me.FrProveedores.Controls.Add(Me.LNRegistros)
        Me.FrProveedores.Controls.Add(Me.Label10)
        Me.FrProveedores.Controls.Add(Me.GridControl1)
        Me.FrProveedores.Controls.Add(Me.Label9)
        Me.FrProveedores.Controls.Add(Me.CoPartida)
        Me.FrProveedores.Controls.Add(Me.BAsignarPartida)
        Me.FrProveedores.Controls.Add(Me.BVinculos)
        Me.FrProveedores.Controls.Add(Me.Frame1)
        Me.FrProveedores.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrProveedores.Location = New System.Drawing.Point(4, 3)
        Me.FrProveedores.Name = "FrProveedores"
        Me.FrProveedores.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrProveedores.Size = New System.Drawing.Size(777, 379)
        Me.FrProveedores.TabIndex = 10
        Me.FrProveedores.TabStop = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(202, 47)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(54, 13)
        Me.Label11.TabIndex = 117
        Me.Label11.Text = "Finalizada"
        '
        'CoFinalizada
        '
        Me.CoFinalizada.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFinalizada.FormattingEnabled = True
        Me.CoFinalizada.Location = New System.Drawing.Point(267, 42)
        Me.CoFinalizada.Name = "CoFinalizada"
        Me.CoFinalizada.Size = New System.Drawing.Size(117, 21)
        Me.CoFinalizada.TabIndex = 116
        '
        'CoLista
        '
        Me.CoLista.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CoLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLista.FormattingEnabled = True
        Me.CoLista.Location = New System.Drawing.Point(344, 352)
        Me.CoLista.Name = "CoLista"
        Me.CoLista.Size = New System.Drawing.Size(193, 21)
        Me.CoLista.TabIndex = 115
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label24.Location = New System.Drawing.Point(94, 357)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(52, 16)
        Me.Label24.TabIndex = 114
        Me.Label24.Text = "registros"
        '
        'LListado
        '
        Me.LListado.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LListado.AutoSize = True
        Me.LListado.BackColor = System.Drawing.Color.Transparent
        Me.LListado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LListado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LListado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LListado.Location = New System.Drawing.Point(302, 357)
        Me.LListado.Name = "LListado"
        Me.LListado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LListado.Size = New System.Drawing.Size(41, 13)
        Me.LListado.TabIndex = 113
        Me.LListado.Text = "Listado"
        '
        'LNRegistros
        '
        Me.LNRegistros.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LNRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRegistros.Location = New System.Drawing.Point(6, 353)
        Me.LNRegistros.Name = "LNRegistros"
        Me.LNRegistros.Size = New System.Drawing.Size(88, 23)
        Me.LNRegistros.TabIndex = 112
        Me.LNRegistros.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(587, 353)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(184, 20)
        Me.Label10.TabIndex = 111
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.Location = New System.Drawing.Point(4, 79)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(768, 267)
        Me.GridControl1.TabIndex = 44
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(202, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 43
        Me.Label9.Text = "Partida"
        '
        'CoPartida
        '
        Me.CoPartida.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPartida.FormattingEnabled = True
        Me.CoPartida.Location = New System.Drawing.Point(267, 19)
        Me.CoPartida.Name = "CoPartida"
        Me.CoPartida.Size = New System.Drawing.Size(117, 21)
        Me.CoPartida.TabIndex = 42
        '
        'BAsignarPartida
        '
        Me.BAsignarPartida.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAsignarPartida.BackColor = System.Drawing.SystemColors.Control
        Me.BAsignarPartida.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAsignarPartida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAsignarPartida.Location = New System.Drawing.Point(560, 42)
        Me.BAsignarPartida.Name = "BAsignarPartida"
        Me.BAsignarPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAsignarPartida.Size = New System.Drawing.Size(172, 23)
        Me.BAsignarPartida.TabIndex = 41
        Me.BAsignarPartida.Text = "Registrar nº de partida"
        Me.BAsignarPartida.UseVisualStyleBackColor = False
        '
        'BVinculos
        '
        Me.BVinculos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BVinculos.Image = My.Resources.Imagenes.link
        Me.BVinculos.Location = New System.Drawing.Point(738, 42)
        Me.BVinculos.Name = "BVinculos"
        Me.BVinculos.Size = New System.Drawing.Size(33, 23)
        Me.BVinculos.TabIndex = 40
        Me.BVinculos.UseVisualStyleBackColor = True
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.Transparent
        Me.Frame1.Controls.Add(Me.TProveedor)
        Me.Frame1.Controls.Add(Me.TTransportista)
        Me.Frame1.Controls.Add(Me.BProveedor)
        Me.Frame1.Controls.Add(Me.BTransportista)
        Me.Frame1.Controls.Add(Me.LProveedor)
        Me.Frame1.Controls.Add(Me.LTransportista)
        Me.Frame1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Frame1.Location = New System.Drawing.Point(4, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(192, 65)
        Me.Frame1.TabIndex = 22
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Terceros"
        '
        'TProveedor
        '
        Me.TProveedor.AcceptsReturn = True
        Me.TProveedor.BackColor = System.Drawing.SystemColors.Window
        Me.TProveedor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TProveedor.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TProveedor.Location = New System.Drawing.Point(72, 16)
        Me.TProveedor.MaxLength = 0
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TProveedor.Size = New System.Drawing.Size(77, 20)
        Me.TProveedor.TabIndex = 26
        '
        'TTransportista
        '
        Me.TTransportista.AcceptsReturn = True
        Me.TTransportista.BackColor = System.Drawing.SystemColors.Window
        Me.TTransportista.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTransportista.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTransportista.Location = New System.Drawing.Point(72, 40)
        Me.TTransportista.MaxLength = 0
        Me.TTransportista.Name = "TTransportista"
        Me.TTransportista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTransportista.Size = New System.Drawing.Size(77, 20)
        Me.TTransportista.TabIndex = 25
        '
        'BProveedor
        '
        Me.BProveedor.BackColor = System.Drawing.SystemColors.Control
        Me.BProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.BProveedor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BProveedor.Location = New System.Drawing.Point(152, 16)
        Me.BProveedor.Name = "BProveedor"
        Me.BProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BProveedor.Size = New System.Drawing.Size(33, 21)
        Me.BProveedor.TabIndex = 24
        Me.BProveedor.Text = "..."
        Me.BProveedor.UseVisualStyleBackColor = False
        '
        'BTransportista
        '
        Me.BTransportista.BackColor = System.Drawing.SystemColors.Control
        Me.BTransportista.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTransportista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTransportista.Location = New System.Drawing.Point(152, 40)
        Me.BTransportista.Name = "BTransportista"
        Me.BTransportista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTransportista.Size = New System.Drawing.Size(33, 21)
        Me.BTransportista.TabIndex = 23
        Me.BTransportista.Text = "..."
        Me.BTransportista.UseVisualStyleBackColor = False
        '
        'LProveedor
        '
        Me.LProveedor.AutoSize = True
        Me.LProveedor.BackColor = System.Drawing.Color.Transparent
        Me.LProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LProveedor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LProveedor.Location = New System.Drawing.Point(4, 20)
        Me.LProveedor.Name = "LProveedor"
        Me.LProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LProveedor.Size = New System.Drawing.Size(56, 13)
        Me.LProveedor.TabIndex = 28
        Me.LProveedor.Text = "Proveedor"
        '
        'LTransportista
        '
        Me.LTransportista.AutoSize = True
        Me.LTransportista.BackColor = System.Drawing.Color.Transparent
        Me.LTransportista.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTransportista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTransportista.Location = New System.Drawing.Point(4, 44)
        Me.LTransportista.Name = "LTransportista"
        Me.LTransportista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTransportista.Size = New System.Drawing.Size(68, 13)
        Me.LTransportista.TabIndex = 27
        Me.LTransportista.Text = "Transportista"
        '
        'TabVivo
        '
        Me.TabVivo.Controls.Add(Me.FrDescuentosVivo)
        Me.TabVivo.Location = New System.Drawing.Point(4, 22)
        Me.TabVivo.Name = "TabVivo"
        Me.TabVivo.Size = New System.Drawing.Size(784, 385)
        Me.TabVivo.TabIndex = 1
        Me.TabVivo.Text = "Descuentos vivo"
        Me.TabVivo.UseVisualStyleBackColor = True
        '
        'FrDescuentosVivo
        '
        Me.FrDescuentosVivo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrDescuentosVivo.BackColor = System.Drawing.Color.Transparent
        Me.FrDescuentosVivo.Controls.Add(Me.BDtosEvdebex)
        Me.FrDescuentosVivo.Controls.Add(Me.BDto)
        Me.FrDescuentosVivo.Controls.Add(Me.TDto)
        Me.FrDescuentosVivo.Controls.Add(Me.LV_DTO)
        Me.FrDescuentosVivo.Controls.Add(Me.Label7)
        Me.FrDescuentosVivo.Controls.Add(Me.Label5)
        Me.FrDescuentosVivo.Controls.Add(Me.Label2)
        Me.FrDescuentosVivo.Controls.Add(Me.Label1)
        Me.FrDescuentosVivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDescuentosVivo.Location = New System.Drawing.Point(4, 3)
        Me.FrDescuentosVivo.Name = "FrDescuentosVivo"
        Me.FrDescuentosVivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDescuentosVivo.Size = New System.Drawing.Size(772, 379)
        Me.FrDescuentosVivo.TabIndex = 19
        Me.FrDescuentosVivo.TabStop = False
        '
        'BDtosEvdebex
        '
        Me.BDtosEvdebex.BackColor = System.Drawing.SystemColors.Control
        Me.BDtosEvdebex.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDtosEvdebex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDtosEvdebex.Image = CType(resources.GetObject("BDtosEvdebex.Image"), System.Drawing.Image)
        Me.BDtosEvdebex.Location = New System.Drawing.Point(192, 12)
        Me.BDtosEvdebex.Name = "BDtosEvdebex"
        Me.BDtosEvdebex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDtosEvdebex.Size = New System.Drawing.Size(25, 25)
        Me.BDtosEvdebex.TabIndex = 29
        Me.BDtosEvdebex.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BDtosEvdebex.UseVisualStyleBackColor = False
        '
        'BDto
        '
        Me.BDto.BackColor = System.Drawing.SystemColors.Control
        Me.BDto.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDto.Location = New System.Drawing.Point(159, 12)
        Me.BDto.Name = "BDto"
        Me.BDto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDto.Size = New System.Drawing.Size(33, 25)
        Me.BDto.TabIndex = 30
        Me.BDto.Text = "..."
        Me.BDto.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BDto.UseVisualStyleBackColor = False
        '
        'TDto
        '
        Me.TDto.AcceptsReturn = True
        Me.TDto.BackColor = System.Drawing.SystemColors.Window
        Me.TDto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDto.Location = New System.Drawing.Point(92, 14)
        Me.TDto.MaxLength = 0
        Me.TDto.Name = "TDto"
        Me.TDto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDto.Size = New System.Drawing.Size(66, 20)
        Me.TDto.TabIndex = 31
        '
        'LV_DTO
        '
        Me.LV_DTO.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_DTO.BackColor = System.Drawing.SystemColors.Window
        Me.LV_DTO.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV_DTO.FullRowSelect = True
        Me.LV_DTO.GridLines = True
        Me.LV_DTO.HideSelection = False
        Me.LV_DTO.Location = New System.Drawing.Point(4, 76)
        Me.LV_DTO.Name = "LV_DTO"
        Me.LV_DTO.Size = New System.Drawing.Size(762, 297)
        Me.LV_DTO.TabIndex = 20
        Me.LV_DTO.UseCompatibleStateImageBehavior = False
        Me.LV_DTO.View = System.Windows.Forms.View.Details
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label7.Location = New System.Drawing.Point(232, 60)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(208, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "Ejemplo fórmula:  PV*0.95+0.1+UD/(UD-1)"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.Red
        Me.Label5.Location = New System.Drawing.Point(232, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(241, 37)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "OJO: Formulas con los números sin separador de miles y con el punto como separado" & _
            "r decimal"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(81, 13)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Tipo descuento"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(104, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 21
        Me.Label1.Text = "Descuento por cada kg "
        '
        'TabCanal
        '
        Me.TabCanal.Controls.Add(Me.FrDescuentoCanal)
        Me.TabCanal.Location = New System.Drawing.Point(4, 22)
        Me.TabCanal.Name = "TabCanal"
        Me.TabCanal.Size = New System.Drawing.Size(784, 385)
        Me.TabCanal.TabIndex = 2
        Me.TabCanal.Text = "Precios canal"
        Me.TabCanal.UseVisualStyleBackColor = True
        '
        'FrDescuentoCanal
        '
        Me.FrDescuentoCanal.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrDescuentoCanal.BackColor = System.Drawing.Color.Transparent
        Me.FrDescuentoCanal.Controls.Add(Me.BPreciosEvdebex)
        Me.FrDescuentoCanal.Controls.Add(Me.LV_PRE)
        Me.FrDescuentoCanal.Controls.Add(Me.TTipoPrecio)
        Me.FrDescuentoCanal.Controls.Add(Me.BTipoPrecio)
        Me.FrDescuentoCanal.Controls.Add(Me.Label8)
        Me.FrDescuentoCanal.Controls.Add(Me.Label6)
        Me.FrDescuentoCanal.Controls.Add(Me.Label4)
        Me.FrDescuentoCanal.Controls.Add(Me.Label3)
        Me.FrDescuentoCanal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDescuentoCanal.Location = New System.Drawing.Point(4, 3)
        Me.FrDescuentoCanal.Name = "FrDescuentoCanal"
        Me.FrDescuentoCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDescuentoCanal.Size = New System.Drawing.Size(777, 379)
        Me.FrDescuentoCanal.TabIndex = 33
        Me.FrDescuentoCanal.TabStop = False
        '
        'BPreciosEvdebex
        '
        Me.BPreciosEvdebex.BackColor = System.Drawing.SystemColors.Control
        Me.BPreciosEvdebex.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPreciosEvdebex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPreciosEvdebex.Image = CType(resources.GetObject("BPreciosEvdebex.Image"), System.Drawing.Image)
        Me.BPreciosEvdebex.Location = New System.Drawing.Point(189, 12)
        Me.BPreciosEvdebex.Name = "BPreciosEvdebex"
        Me.BPreciosEvdebex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPreciosEvdebex.Size = New System.Drawing.Size(25, 25)
        Me.BPreciosEvdebex.TabIndex = 34
        Me.BPreciosEvdebex.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BPreciosEvdebex.UseVisualStyleBackColor = False
        '
        'LV_PRE
        '
        Me.LV_PRE.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_PRE.BackColor = System.Drawing.SystemColors.Window
        Me.LV_PRE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV_PRE.FullRowSelect = True
        Me.LV_PRE.GridLines = True
        Me.LV_PRE.HideSelection = False
        Me.LV_PRE.Location = New System.Drawing.Point(4, 76)
        Me.LV_PRE.Name = "LV_PRE"
        Me.LV_PRE.Size = New System.Drawing.Size(767, 297)
        Me.LV_PRE.TabIndex = 37
        Me.LV_PRE.UseCompatibleStateImageBehavior = False
        Me.LV_PRE.View = System.Windows.Forms.View.Details
        '
        'TTipoPrecio
        '
        Me.TTipoPrecio.AcceptsReturn = True
        Me.TTipoPrecio.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoPrecio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoPrecio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoPrecio.Location = New System.Drawing.Point(90, 14)
        Me.TTipoPrecio.MaxLength = 0
        Me.TTipoPrecio.Name = "TTipoPrecio"
        Me.TTipoPrecio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoPrecio.Size = New System.Drawing.Size(65, 20)
        Me.TTipoPrecio.TabIndex = 36
        '
        'BTipoPrecio
        '
        Me.BTipoPrecio.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoPrecio.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoPrecio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoPrecio.Location = New System.Drawing.Point(156, 12)
        Me.BTipoPrecio.Name = "BTipoPrecio"
        Me.BTipoPrecio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoPrecio.Size = New System.Drawing.Size(33, 25)
        Me.BTipoPrecio.TabIndex = 35
        Me.BTipoPrecio.Text = "..."
        Me.BTipoPrecio.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTipoPrecio.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(232, 60)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(150, 13)
        Me.Label8.TabIndex = 43
        Me.Label8.Text = "Ejemplo fórmula:  PC*0.95+0.1"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(232, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(241, 45)
        Me.Label6.TabIndex = 41
        Me.Label6.Text = "OJO: Formulas con los números sin separador de miles y con el punto como separado" & _
            "r decimal"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(104, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(104, 13)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Precios por kg canal"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(12, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 38
        Me.Label3.Text = "Tipo precios"
        '
        'FMatanzaPorcinoPlanificacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MainMenu1)
        Me.KeyPreview = True
        Me.Name = "FMatanzaPorcinoPlanificacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Planificación de matanza"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrFechaEntrega.ResumeLayout(False)
        Me.GrFechaEntrega.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabProveedor.ResumeLayout(False)
        Me.FrProveedores.ResumeLayout(False)
        Me.FrProveedores.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.TabVivo.ResumeLayout(False)
        Me.FrDescuentosVivo.ResumeLayout(False)
        Me.FrDescuentosVivo.PerformLayout()
        Me.TabCanal.ResumeLayout(False)
        Me.FrDescuentoCanal.ResumeLayout(False)
        Me.FrDescuentoCanal.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents MeMantenimiento As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeEvdebexDtoVivo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeEvdebexTiposPrecios As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeBarraMantenimientoCambio As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MeEvdebexTiposCambiosArt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeRangos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_RehacerLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GrFechaEntrega As System.Windows.Forms.GroupBox
    Public WithEvents BFecha_1 As System.Windows.Forms.Button
    Public WithEvents TFecha_1 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_0 As System.Windows.Forms.TextBox
    Public WithEvents BFecha_0 As System.Windows.Forms.Button
    Public WithEvents LFecha_0 As System.Windows.Forms.Label
    Public WithEvents LFecha_1 As System.Windows.Forms.Label
    Public WithEvents TabC As System.Windows.Forms.TabControl
    Public WithEvents TabProveedor As System.Windows.Forms.TabPage
    Public WithEvents FrProveedores As System.Windows.Forms.GroupBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents TProveedor As System.Windows.Forms.TextBox
    Public WithEvents TTransportista As System.Windows.Forms.TextBox
    Public WithEvents BProveedor As System.Windows.Forms.Button
    Public WithEvents BTransportista As System.Windows.Forms.Button
    Public WithEvents LProveedor As System.Windows.Forms.Label
    Public WithEvents LTransportista As System.Windows.Forms.Label
    Public WithEvents TabVivo As System.Windows.Forms.TabPage
    Public WithEvents FrDescuentosVivo As System.Windows.Forms.GroupBox
    Public WithEvents BDtosEvdebex As System.Windows.Forms.Button
    Public WithEvents BDto As System.Windows.Forms.Button
    Public WithEvents TDto As System.Windows.Forms.TextBox
    Public WithEvents LV_DTO As System.Windows.Forms.ListView
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TabCanal As System.Windows.Forms.TabPage
    Public WithEvents FrDescuentoCanal As System.Windows.Forms.GroupBox
    Public WithEvents BPreciosEvdebex As System.Windows.Forms.Button
    Public WithEvents LV_PRE As System.Windows.Forms.ListView
    Public WithEvents TTipoPrecio As System.Windows.Forms.TextBox
    Public WithEvents BTipoPrecio As System.Windows.Forms.Button
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BVinculos As System.Windows.Forms.Button
    Public WithEvents BAsignarPartida As System.Windows.Forms.Button
    Friend WithEvents CoPartida As System.Windows.Forms.ComboBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents CoLista As System.Windows.Forms.ComboBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents LListado As System.Windows.Forms.Label
    Friend WithEvents LNRegistros As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents InformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesStrInformesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualEditarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActualBorrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ActualImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeleccionImprimirMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CoFinalizada As System.Windows.Forms.ComboBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents TTipoMat As System.Windows.Forms.TextBox
    Public WithEvents BTipoMat As System.Windows.Forms.Button
    Public WithEvents Label12 As System.Windows.Forms.Label
End Class
End Namespace
