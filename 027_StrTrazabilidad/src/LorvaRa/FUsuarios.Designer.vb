Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FUsuarios
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FUsuarios))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabUsuarios = New System.Windows.Forms.TabPage()
        Me.GridListaUsuarios = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabPerfiles = New System.Windows.Forms.TabPage()
        Me.GridListaPerfiles = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabAcceso = New System.Windows.Forms.TabPage()
        Me.GridListaAcceso = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabPuestos = New System.Windows.Forms.TabPage()
        Me.GridListaPuestos = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.TabPuntos = New System.Windows.Forms.TabPage()
        Me.GridListaPuntosRed = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelInferior = New System.Windows.Forms.Panel()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Lista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_CodigoAcceso = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Password = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Departamentos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VNC = New System.Windows.Forms.ToolStripButton()
        Me.MenuStrip1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabUsuarios.SuspendLayout()
        CType(Me.GridListaUsuarios, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPerfiles.SuspendLayout()
        CType(Me.GridListaPerfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabAcceso.SuspendLayout()
        CType(Me.GridListaAcceso, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPuestos.SuspendLayout()
        CType(Me.GridListaPuestos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPuntos.SuspendLayout()
        CType(Me.GridListaPuntosRed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInferior.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaMenuItem, Me.RegistrosToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(958, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ListaMenuItem
        '
        Me.ListaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaMenuItem, Me.CopiarListaMenuItem, Me.ImprimirListaMenuItem, Me.ToolStripSeparator1, Me.CerrarMenuItem})
        Me.ListaMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListaMenuItem.Name = "ListaMenuItem"
        Me.ListaMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ListaMenuItem.Text = "Lista"
        '
        'RehacerListaMenuItem
        '
        Me.RehacerListaMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaMenuItem.Name = "RehacerListaMenuItem"
        Me.RehacerListaMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.RehacerListaMenuItem.Text = "Rehacer lista"
        '
        'CopiarListaMenuItem
        '
        Me.CopiarListaMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaMenuItem.Name = "CopiarListaMenuItem"
        Me.CopiarListaMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CopiarListaMenuItem.Text = "Copiar lista"
        '
        'ImprimirListaMenuItem
        '
        Me.ImprimirListaMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirListaMenuItem.Name = "ImprimirListaMenuItem"
        Me.ImprimirListaMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ImprimirListaMenuItem.Text = "Imprimir lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(156, 6)
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CerrarMenuItem.Text = "Cerrar"
        '
        'RegistrosToolStripMenuItem
        '
        Me.RegistrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoToolStripMenuItem, Me.EditarToolStripMenuItem, Me.BorrarToolStripMenuItem})
        Me.RegistrosToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.RegistrosToolStripMenuItem.Name = "RegistrosToolStripMenuItem"
        Me.RegistrosToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.RegistrosToolStripMenuItem.Text = "Registros"
        '
        'NuevoToolStripMenuItem
        '
        Me.NuevoToolStripMenuItem.Image = My.Resources.Imagenes.NewDocumentHS
        Me.NuevoToolStripMenuItem.Name = "NuevoToolStripMenuItem"
        Me.NuevoToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.NuevoToolStripMenuItem.Text = "Nuevo"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(109, 22)
        Me.BorrarToolStripMenuItem.Text = "Borrar"
        '
        'TabC
        '
        Me.TabC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabUsuarios)
        Me.TabC.Controls.Add(Me.TabPerfiles)
        Me.TabC.Controls.Add(Me.TabAcceso)
        Me.TabC.Controls.Add(Me.TabPuestos)
        Me.TabC.Controls.Add(Me.TabPuntos)
        Me.TabC.Location = New System.Drawing.Point(4, 52)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(951, 451)
        Me.TabC.TabIndex = 4
        '
        'TabUsuarios
        '
        Me.TabUsuarios.Controls.Add(Me.GridListaUsuarios)
        Me.TabUsuarios.Location = New System.Drawing.Point(4, 22)
        Me.TabUsuarios.Name = "TabUsuarios"
        Me.TabUsuarios.Size = New System.Drawing.Size(676, 425)
        Me.TabUsuarios.TabIndex = 0
        Me.TabUsuarios.Text = "Usuarios"
        Me.TabUsuarios.UseVisualStyleBackColor = True
        '
        'GridListaUsuarios
        '
        Me.GridListaUsuarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridListaUsuarios.Location = New System.Drawing.Point(0, 0)
        Me.GridListaUsuarios.MainView = Me.GridView2
        Me.GridListaUsuarios.Name = "GridListaUsuarios"
        Me.GridListaUsuarios.Size = New System.Drawing.Size(676, 425)
        Me.GridListaUsuarios.TabIndex = 12
        Me.GridListaUsuarios.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridListaUsuarios
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.VertScrollTipFieldName = "COD_FACTURA"
        '
        'TabPerfiles
        '
        Me.TabPerfiles.Controls.Add(Me.GridListaPerfiles)
        Me.TabPerfiles.Location = New System.Drawing.Point(4, 22)
        Me.TabPerfiles.Name = "TabPerfiles"
        Me.TabPerfiles.Size = New System.Drawing.Size(676, 425)
        Me.TabPerfiles.TabIndex = 1
        Me.TabPerfiles.Text = "Perfiles"
        Me.TabPerfiles.UseVisualStyleBackColor = True
        '
        'GridListaPerfiles
        '
        Me.GridListaPerfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridListaPerfiles.Location = New System.Drawing.Point(0, 0)
        Me.GridListaPerfiles.MainView = Me.GridView1
        Me.GridListaPerfiles.Name = "GridListaPerfiles"
        Me.GridListaPerfiles.Size = New System.Drawing.Size(676, 425)
        Me.GridListaPerfiles.TabIndex = 13
        Me.GridListaPerfiles.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridListaPerfiles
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
        'TabAcceso
        '
        Me.TabAcceso.Controls.Add(Me.GridListaAcceso)
        Me.TabAcceso.Location = New System.Drawing.Point(4, 22)
        Me.TabAcceso.Name = "TabAcceso"
        Me.TabAcceso.Size = New System.Drawing.Size(676, 425)
        Me.TabAcceso.TabIndex = 4
        Me.TabAcceso.Text = "Acceso a empresas"
        Me.TabAcceso.UseVisualStyleBackColor = True
        '
        'GridListaAcceso
        '
        Me.GridListaAcceso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridListaAcceso.Location = New System.Drawing.Point(0, 0)
        Me.GridListaAcceso.MainView = Me.GridView3
        Me.GridListaAcceso.Name = "GridListaAcceso"
        Me.GridListaAcceso.Size = New System.Drawing.Size(676, 425)
        Me.GridListaAcceso.TabIndex = 13
        Me.GridListaAcceso.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridListaAcceso
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        Me.GridView3.OptionsSelection.MultiSelect = True
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.VertScrollTipFieldName = "COD_FACTURA"
        '
        'TabPuestos
        '
        Me.TabPuestos.Controls.Add(Me.GridListaPuestos)
        Me.TabPuestos.Location = New System.Drawing.Point(4, 22)
        Me.TabPuestos.Name = "TabPuestos"
        Me.TabPuestos.Size = New System.Drawing.Size(943, 425)
        Me.TabPuestos.TabIndex = 2
        Me.TabPuestos.Text = "Puestos"
        Me.TabPuestos.UseVisualStyleBackColor = True
        '
        'GridListaPuestos
        '
        Me.GridListaPuestos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridListaPuestos.Location = New System.Drawing.Point(0, 0)
        Me.GridListaPuestos.MainView = Me.GridView4
        Me.GridListaPuestos.Name = "GridListaPuestos"
        Me.GridListaPuestos.Size = New System.Drawing.Size(943, 425)
        Me.GridListaPuestos.TabIndex = 13
        Me.GridListaPuestos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridListaPuestos
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsBehavior.ReadOnly = True
        Me.GridView4.OptionsSelection.MultiSelect = True
        Me.GridView4.OptionsView.ColumnAutoWidth = False
        Me.GridView4.OptionsView.ShowFooter = True
        Me.GridView4.VertScrollTipFieldName = "COD_FACTURA"
        '
        'TabPuntos
        '
        Me.TabPuntos.Controls.Add(Me.GridListaPuntosRed)
        Me.TabPuntos.Location = New System.Drawing.Point(4, 22)
        Me.TabPuntos.Name = "TabPuntos"
        Me.TabPuntos.Size = New System.Drawing.Size(676, 425)
        Me.TabPuntos.TabIndex = 3
        Me.TabPuntos.Text = "Puntos de red"
        Me.TabPuntos.UseVisualStyleBackColor = True
        '
        'GridListaPuntosRed
        '
        Me.GridListaPuntosRed.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridListaPuntosRed.Location = New System.Drawing.Point(0, 0)
        Me.GridListaPuntosRed.MainView = Me.GridView5
        Me.GridListaPuntosRed.Name = "GridListaPuntosRed"
        Me.GridListaPuntosRed.Size = New System.Drawing.Size(676, 425)
        Me.GridListaPuntosRed.TabIndex = 13
        Me.GridListaPuntosRed.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.GridListaPuntosRed
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView5.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView5.OptionsBehavior.Editable = False
        Me.GridView5.OptionsBehavior.ReadOnly = True
        Me.GridView5.OptionsSelection.MultiSelect = True
        Me.GridView5.OptionsView.ColumnAutoWidth = False
        Me.GridView5.OptionsView.ShowFooter = True
        Me.GridView5.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelInferior
        '
        Me.PanelInferior.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelInferior.Controls.Add(Me.LInfo)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 509)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(958, 28)
        Me.PanelInferior.TabIndex = 5
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(520, 4)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(236, 20)
        Me.LInfo.TabIndex = 101
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Lista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator2, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar, Me.ToolStripSeparator3, Me.TSB_VNC, Me.TSB_CodigoAcceso, Me.ToolStripSeparator5, Me.TSB_Password, Me.ToolStripSeparator6, Me.TSB_Departamentos, Me.ToolStripSeparator4, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(958, 25)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Lista
        '
        Me.TSB_Lista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_Lista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Lista.Name = "TSB_Lista"
        Me.TSB_Lista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_Lista.Text = "Rehacer lista (F5)"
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
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Nuevo.Text = "Nuevo"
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
        'TSB_CodigoAcceso
        '
        Me.TSB_CodigoAcceso.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_CodigoAcceso.Image = My.Resources.Imagenes.BarCodeHS
        Me.TSB_CodigoAcceso.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CodigoAcceso.Name = "TSB_CodigoAcceso"
        Me.TSB_CodigoAcceso.Size = New System.Drawing.Size(23, 22)
        Me.TSB_CodigoAcceso.Text = "Código de acceso rápido"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Password
        '
        Me.TSB_Password.Image = My.Resources.Imagenes.Candado_16
        Me.TSB_Password.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Password.Name = "TSB_Password"
        Me.TSB_Password.Size = New System.Drawing.Size(87, 22)
        Me.TSB_Password.Text = "Contraseña"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Departamentos
        '
        Me.TSB_Departamentos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Departamentos.Image = CType(resources.GetObject("TSB_Departamentos.Image"), System.Drawing.Image)
        Me.TSB_Departamentos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Departamentos.Name = "TSB_Departamentos"
        Me.TSB_Departamentos.Size = New System.Drawing.Size(92, 22)
        Me.TSB_Departamentos.Text = "Departamentos"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'TSB_VNC
        '
        Me.TSB_VNC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_VNC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VNC.Name = "TSB_VNC"
        Me.TSB_VNC.Size = New System.Drawing.Size(35, 22)
        Me.TSB_VNC.Text = "VNC"
        Me.TSB_VNC.Visible = False
        '
        'FUsuarios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 537)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.PanelInferior)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FUsuarios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Puestos, usuarios y perfiles"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabUsuarios.ResumeLayout(False)
        CType(Me.GridListaUsuarios, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPerfiles.ResumeLayout(False)
        CType(Me.GridListaPerfiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabAcceso.ResumeLayout(False)
        CType(Me.GridListaAcceso, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPuestos.ResumeLayout(False)
        CType(Me.GridListaPuestos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPuntos.ResumeLayout(False)
        CType(Me.GridListaPuntosRed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInferior.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImprimirListaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistrosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabC As System.Windows.Forms.TabControl
    Friend WithEvents TabUsuarios As System.Windows.Forms.TabPage
    Friend WithEvents TabPerfiles As System.Windows.Forms.TabPage
    Friend WithEvents TabPuestos As System.Windows.Forms.TabPage
    Friend WithEvents TabPuntos As System.Windows.Forms.TabPage
    Friend WithEvents TabAcceso As System.Windows.Forms.TabPage
    Friend WithEvents PanelInferior As System.Windows.Forms.Panel
    Public WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Lista As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Password As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_CodigoAcceso As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GridListaUsuarios As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridListaPerfiles As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridListaAcceso As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridListaPuestos As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridListaPuntosRed As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Departamentos As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_VNC As System.Windows.Forms.ToolStripButton
End Class
End Namespace
