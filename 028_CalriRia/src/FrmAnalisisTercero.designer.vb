<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAnalisisTercero
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAnalisisTercero))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.TAlias = New DevExpress.XtraEditors.TextEdit()
        Me.TContacto = New DevExpress.XtraEditors.TextEdit()
        Me.TEmail = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TTelefono = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TTipoPro = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TTipoCli = New DevExpress.XtraEditors.TextEdit()
        Me.TCif = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.TNombreTercero = New DevExpress.XtraEditors.TextEdit()
        Me.TCodTercero = New DevExpress.XtraEditors.TextEdit()
        Me.LTercero = New DevExpress.XtraEditors.LabelControl()
        Me.PanelCentro = New DevExpress.XtraEditors.PanelControl()
        Me.TextEdit2 = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit3 = New DevExpress.XtraEditors.TextEdit()
        Me.TCodCentro = New DevExpress.XtraEditors.TextEdit()
        Me.LCentro = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageDatos = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelDireccion = New DevExpress.XtraEditors.PanelControl()
        Me.TLetra = New DevExpress.XtraEditors.TextEdit()
        Me.TPiso = New DevExpress.XtraEditors.TextEdit()
        Me.TEscalera = New DevExpress.XtraEditors.TextEdit()
        Me.TNumero = New DevExpress.XtraEditors.TextEdit()
        Me.Twww = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TPais = New DevExpress.XtraEditors.TextEdit()
        Me.TCodPais = New DevExpress.XtraEditors.TextEdit()
        Me.TPoblacion = New DevExpress.XtraEditors.TextEdit()
        Me.TCdPostal = New DevExpress.XtraEditors.TextEdit()
        Me.TDireccion = New DevExpress.XtraEditors.TextEdit()
        Me.TextEdit4 = New DevExpress.XtraEditors.TextEdit()
        Me.TSigla = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageVentas = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitCVentas = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridVentas = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelVentas = New DevExpress.XtraEditors.PanelControl()
        Me.BNuevoPedidoVenta = New DevExpress.XtraEditors.SimpleButton()
        Me.CoVentasMeses = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LVentasMeses = New DevExpress.XtraEditors.LabelControl()
        Me.ChVentasMostrarArticulos = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabPageCompras = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridCompras = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPageCartera = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridCartera = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelContenedor = New DevExpress.XtraEditors.PanelControl()
        Me.BNuevoPedidoCompra = New DevExpress.XtraEditors.SimpleButton()
        Me.CoComprasMeses = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.ChComprasMostrarArticulos = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TAlias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TContacto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TEmail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTelefono.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoPro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoCli.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCif.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombreTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelCentro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCentro.SuspendLayout()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageDatos.SuspendLayout()
        CType(Me.PanelDireccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDireccion.SuspendLayout()
        CType(Me.TLetra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPiso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TEscalera.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNumero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Twww.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPais.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodPais.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPoblacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCdPostal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDireccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TSigla.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageVentas.SuspendLayout()
        CType(Me.SplitCVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVentas.SuspendLayout()
        CType(Me.GridVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVentas.SuspendLayout()
        CType(Me.CoVentasMeses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVentasMostrarArticulos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageCompras.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridCompras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraTabPageCartera.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.GridCartera, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelContenedor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelContenedor.SuspendLayout()
        CType(Me.CoComprasMeses.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChComprasMostrarArticulos.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.TAlias)
        Me.PanelTop.Controls.Add(Me.TContacto)
        Me.PanelTop.Controls.Add(Me.TEmail)
        Me.PanelTop.Controls.Add(Me.LabelControl6)
        Me.PanelTop.Controls.Add(Me.TTelefono)
        Me.PanelTop.Controls.Add(Me.LabelControl5)
        Me.PanelTop.Controls.Add(Me.TTipoPro)
        Me.PanelTop.Controls.Add(Me.LabelControl3)
        Me.PanelTop.Controls.Add(Me.TTipoCli)
        Me.PanelTop.Controls.Add(Me.TCif)
        Me.PanelTop.Controls.Add(Me.LabelControl1)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.TNombreTercero)
        Me.PanelTop.Controls.Add(Me.TCodTercero)
        Me.PanelTop.Controls.Add(Me.LTercero)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(6, 6)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(791, 60)
        Me.PanelTop.TabIndex = 0
        '
        'TAlias
        '
        Me.TAlias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAlias.Location = New System.Drawing.Point(596, 9)
        Me.TAlias.Name = "TAlias"
        Me.TAlias.Properties.ReadOnly = True
        Me.TAlias.Size = New System.Drawing.Size(101, 20)
        Me.TAlias.TabIndex = 15
        '
        'TContacto
        '
        Me.TContacto.Location = New System.Drawing.Point(217, 31)
        Me.TContacto.Name = "TContacto"
        Me.TContacto.Properties.ReadOnly = True
        Me.TContacto.Size = New System.Drawing.Size(144, 20)
        Me.TContacto.TabIndex = 14
        '
        'TEmail
        '
        Me.TEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TEmail.Location = New System.Drawing.Point(510, 31)
        Me.TEmail.Name = "TEmail"
        Me.TEmail.Properties.ReadOnly = True
        Me.TEmail.Size = New System.Drawing.Size(187, 20)
        Me.TEmail.TabIndex = 12
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(480, 34)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(24, 13)
        Me.LabelControl6.TabIndex = 13
        Me.LabelControl6.Text = "Email"
        '
        'TTelefono
        '
        Me.TTelefono.Location = New System.Drawing.Point(387, 31)
        Me.TTelefono.Name = "TTelefono"
        Me.TTelefono.Properties.ReadOnly = True
        Me.TTelefono.Size = New System.Drawing.Size(83, 20)
        Me.TTelefono.TabIndex = 10
        '
        'LabelControl5
        '
        Me.LabelControl5.Location = New System.Drawing.Point(367, 34)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl5.TabIndex = 11
        Me.LabelControl5.Text = "Tel"
        '
        'TTipoPro
        '
        Me.TTipoPro.Location = New System.Drawing.Point(218, 9)
        Me.TTipoPro.Name = "TTipoPro"
        Me.TTipoPro.Properties.ReadOnly = True
        Me.TTipoPro.Size = New System.Drawing.Size(50, 20)
        Me.TTipoPro.TabIndex = 8
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(169, 34)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(44, 13)
        Me.LabelControl3.TabIndex = 7
        Me.LabelControl3.Text = "Contacto"
        '
        'TTipoCli
        '
        Me.TTipoCli.Location = New System.Drawing.Point(166, 9)
        Me.TTipoCli.Name = "TTipoCli"
        Me.TTipoCli.Properties.ReadOnly = True
        Me.TTipoCli.Size = New System.Drawing.Size(50, 20)
        Me.TTipoCli.TabIndex = 6
        '
        'TCif
        '
        Me.TCif.Location = New System.Drawing.Point(64, 31)
        Me.TCif.Name = "TCif"
        Me.TCif.Properties.ReadOnly = True
        Me.TCif.Size = New System.Drawing.Size(100, 20)
        Me.TCif.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(12, 34)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(17, 13)
        Me.LabelControl1.TabIndex = 5
        Me.LabelControl1.Text = "CIF"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.ImageOptions.Image = CType(resources.GetObject("BCerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCerrar.Location = New System.Drawing.Point(707, 7)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(75, 22)
        Me.BCerrar.TabIndex = 3
        Me.BCerrar.Text = "Cerrar"
        '
        'TNombreTercero
        '
        Me.TNombreTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreTercero.Location = New System.Drawing.Point(270, 9)
        Me.TNombreTercero.Name = "TNombreTercero"
        Me.TNombreTercero.Properties.ReadOnly = True
        Me.TNombreTercero.Size = New System.Drawing.Size(325, 20)
        Me.TNombreTercero.TabIndex = 2
        '
        'TCodTercero
        '
        Me.TCodTercero.Location = New System.Drawing.Point(64, 9)
        Me.TCodTercero.Name = "TCodTercero"
        Me.TCodTercero.Properties.ReadOnly = True
        Me.TCodTercero.Size = New System.Drawing.Size(100, 20)
        Me.TCodTercero.TabIndex = 1
        '
        'LTercero
        '
        Me.LTercero.Location = New System.Drawing.Point(12, 12)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.Size = New System.Drawing.Size(37, 13)
        Me.LTercero.TabIndex = 1
        Me.LTercero.Text = "Tercero"
        '
        'PanelCentro
        '
        Me.PanelCentro.Controls.Add(Me.TextEdit2)
        Me.PanelCentro.Controls.Add(Me.LabelControl2)
        Me.PanelCentro.Controls.Add(Me.TextEdit3)
        Me.PanelCentro.Controls.Add(Me.TCodCentro)
        Me.PanelCentro.Controls.Add(Me.LCentro)
        Me.PanelCentro.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCentro.Location = New System.Drawing.Point(6, 66)
        Me.PanelCentro.Name = "PanelCentro"
        Me.PanelCentro.Size = New System.Drawing.Size(791, 60)
        Me.PanelCentro.TabIndex = 1
        '
        'TextEdit2
        '
        Me.TextEdit2.Location = New System.Drawing.Point(64, 31)
        Me.TextEdit2.Name = "TextEdit2"
        Me.TextEdit2.Properties.ReadOnly = True
        Me.TextEdit2.Size = New System.Drawing.Size(100, 20)
        Me.TextEdit2.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(12, 34)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl2.TabIndex = 5
        Me.LabelControl2.Text = "Tipo"
        '
        'TextEdit3
        '
        Me.TextEdit3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit3.Location = New System.Drawing.Point(166, 9)
        Me.TextEdit3.Name = "TextEdit3"
        Me.TextEdit3.Properties.ReadOnly = True
        Me.TextEdit3.Size = New System.Drawing.Size(612, 20)
        Me.TextEdit3.TabIndex = 2
        '
        'TCodCentro
        '
        Me.TCodCentro.Location = New System.Drawing.Point(64, 9)
        Me.TCodCentro.Name = "TCodCentro"
        Me.TCodCentro.Properties.ReadOnly = True
        Me.TCodCentro.Size = New System.Drawing.Size(100, 20)
        Me.TCodCentro.TabIndex = 1
        '
        'LCentro
        '
        Me.LCentro.Location = New System.Drawing.Point(12, 12)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.Size = New System.Drawing.Size(33, 13)
        Me.LCentro.TabIndex = 1
        Me.LCentro.Text = "Centro"
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(6, 126)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageDatos
        Me.XtraTabC.Size = New System.Drawing.Size(791, 408)
        Me.XtraTabC.TabIndex = 2
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageDatos, Me.XtraTabPageVentas, Me.XtraTabPageCompras, Me.XtraTabPageCartera})
        '
        'XtraTabPageDatos
        '
        Me.XtraTabPageDatos.Controls.Add(Me.PanelDireccion)
        Me.XtraTabPageDatos.Name = "XtraTabPageDatos"
        Me.XtraTabPageDatos.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageDatos.Size = New System.Drawing.Size(789, 383)
        Me.XtraTabPageDatos.Text = "Datos principales"
        '
        'PanelDireccion
        '
        Me.PanelDireccion.Controls.Add(Me.TLetra)
        Me.PanelDireccion.Controls.Add(Me.TPiso)
        Me.PanelDireccion.Controls.Add(Me.TEscalera)
        Me.PanelDireccion.Controls.Add(Me.TNumero)
        Me.PanelDireccion.Controls.Add(Me.Twww)
        Me.PanelDireccion.Controls.Add(Me.LabelControl7)
        Me.PanelDireccion.Controls.Add(Me.TPais)
        Me.PanelDireccion.Controls.Add(Me.TCodPais)
        Me.PanelDireccion.Controls.Add(Me.TPoblacion)
        Me.PanelDireccion.Controls.Add(Me.TCdPostal)
        Me.PanelDireccion.Controls.Add(Me.TDireccion)
        Me.PanelDireccion.Controls.Add(Me.TextEdit4)
        Me.PanelDireccion.Controls.Add(Me.TSigla)
        Me.PanelDireccion.Controls.Add(Me.LabelControl4)
        Me.PanelDireccion.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDireccion.Location = New System.Drawing.Point(4, 4)
        Me.PanelDireccion.Name = "PanelDireccion"
        Me.PanelDireccion.Size = New System.Drawing.Size(781, 106)
        Me.PanelDireccion.TabIndex = 0
        '
        'TLetra
        '
        Me.TLetra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLetra.Location = New System.Drawing.Point(731, 11)
        Me.TLetra.Name = "TLetra"
        Me.TLetra.Properties.ReadOnly = True
        Me.TLetra.Size = New System.Drawing.Size(42, 20)
        Me.TLetra.TabIndex = 9
        Me.TLetra.ToolTip = "Letra"
        '
        'TPiso
        '
        Me.TPiso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPiso.Location = New System.Drawing.Point(687, 11)
        Me.TPiso.Name = "TPiso"
        Me.TPiso.Properties.ReadOnly = True
        Me.TPiso.Size = New System.Drawing.Size(42, 20)
        Me.TPiso.TabIndex = 14
        Me.TPiso.ToolTip = "Piso"
        '
        'TEscalera
        '
        Me.TEscalera.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TEscalera.Location = New System.Drawing.Point(643, 11)
        Me.TEscalera.Name = "TEscalera"
        Me.TEscalera.Properties.ReadOnly = True
        Me.TEscalera.Size = New System.Drawing.Size(42, 20)
        Me.TEscalera.TabIndex = 13
        Me.TEscalera.ToolTip = "Escalera"
        '
        'TNumero
        '
        Me.TNumero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNumero.Location = New System.Drawing.Point(599, 11)
        Me.TNumero.Name = "TNumero"
        Me.TNumero.Properties.ReadOnly = True
        Me.TNumero.Size = New System.Drawing.Size(42, 20)
        Me.TNumero.TabIndex = 12
        Me.TNumero.ToolTip = "Número"
        '
        'Twww
        '
        Me.Twww.Location = New System.Drawing.Point(59, 77)
        Me.Twww.Name = "Twww"
        Me.Twww.Properties.ReadOnly = True
        Me.Twww.Size = New System.Drawing.Size(714, 20)
        Me.Twww.TabIndex = 10
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(7, 80)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl7.TabIndex = 11
        Me.LabelControl7.Text = "Web"
        '
        'TPais
        '
        Me.TPais.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPais.Location = New System.Drawing.Point(679, 55)
        Me.TPais.Name = "TPais"
        Me.TPais.Properties.ReadOnly = True
        Me.TPais.Size = New System.Drawing.Size(94, 20)
        Me.TPais.TabIndex = 9
        Me.TPais.ToolTip = "País"
        '
        'TCodPais
        '
        Me.TCodPais.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCodPais.Location = New System.Drawing.Point(635, 55)
        Me.TCodPais.Name = "TCodPais"
        Me.TCodPais.Properties.ReadOnly = True
        Me.TCodPais.Size = New System.Drawing.Size(42, 20)
        Me.TCodPais.TabIndex = 8
        Me.TCodPais.ToolTip = "Código de país"
        '
        'TPoblacion
        '
        Me.TPoblacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPoblacion.Location = New System.Drawing.Point(161, 55)
        Me.TPoblacion.Name = "TPoblacion"
        Me.TPoblacion.Properties.ReadOnly = True
        Me.TPoblacion.Size = New System.Drawing.Size(472, 20)
        Me.TPoblacion.TabIndex = 7
        Me.TPoblacion.ToolTip = "Población"
        '
        'TCdPostal
        '
        Me.TCdPostal.Location = New System.Drawing.Point(59, 55)
        Me.TCdPostal.Name = "TCdPostal"
        Me.TCdPostal.Properties.ReadOnly = True
        Me.TCdPostal.Size = New System.Drawing.Size(100, 20)
        Me.TCdPostal.TabIndex = 6
        Me.TCdPostal.ToolTip = "Código postal"
        '
        'TDireccion
        '
        Me.TDireccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDireccion.Location = New System.Drawing.Point(103, 11)
        Me.TDireccion.Name = "TDireccion"
        Me.TDireccion.Properties.ReadOnly = True
        Me.TDireccion.Size = New System.Drawing.Size(494, 20)
        Me.TDireccion.TabIndex = 5
        Me.TDireccion.ToolTip = "Dirección"
        '
        'TextEdit4
        '
        Me.TextEdit4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextEdit4.Location = New System.Drawing.Point(59, 33)
        Me.TextEdit4.Name = "TextEdit4"
        Me.TextEdit4.Properties.ReadOnly = True
        Me.TextEdit4.Size = New System.Drawing.Size(714, 20)
        Me.TextEdit4.TabIndex = 4
        '
        'TSigla
        '
        Me.TSigla.Location = New System.Drawing.Point(59, 11)
        Me.TSigla.Name = "TSigla"
        Me.TSigla.Properties.ReadOnly = True
        Me.TSigla.Size = New System.Drawing.Size(42, 20)
        Me.TSigla.TabIndex = 2
        Me.TSigla.ToolTip = "Sigla"
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(7, 14)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl4.TabIndex = 3
        Me.LabelControl4.Text = "Dirección"
        '
        'XtraTabPageVentas
        '
        Me.XtraTabPageVentas.Controls.Add(Me.SplitCVentas)
        Me.XtraTabPageVentas.Controls.Add(Me.PanelVentas)
        Me.XtraTabPageVentas.Name = "XtraTabPageVentas"
        Me.XtraTabPageVentas.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageVentas.Size = New System.Drawing.Size(789, 383)
        Me.XtraTabPageVentas.Text = "Ventas"
        '
        'SplitCVentas
        '
        Me.SplitCVentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCVentas.Horizontal = False
        Me.SplitCVentas.Location = New System.Drawing.Point(4, 44)
        Me.SplitCVentas.Name = "SplitCVentas"
        '
        'SplitCVentas.Panel1
        '
        Me.SplitCVentas.Panel1.Controls.Add(Me.GridVentas)
        Me.SplitCVentas.Panel1.Text = "Panel1"
        Me.SplitCVentas.Panel2.Text = "Panel2"
        Me.SplitCVentas.Size = New System.Drawing.Size(781, 335)
        Me.SplitCVentas.SplitterPosition = 272
        Me.SplitCVentas.TabIndex = 5
        '
        'GridVentas
        '
        Me.GridVentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVentas.Location = New System.Drawing.Point(0, 0)
        Me.GridVentas.MainView = Me.GridView1
        Me.GridVentas.Name = "GridVentas"
        Me.GridVentas.Size = New System.Drawing.Size(781, 272)
        Me.GridVentas.TabIndex = 0
        Me.GridVentas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridVentas
        Me.GridView1.Name = "GridView1"
        '
        'PanelVentas
        '
        Me.PanelVentas.Controls.Add(Me.BNuevoPedidoVenta)
        Me.PanelVentas.Controls.Add(Me.CoVentasMeses)
        Me.PanelVentas.Controls.Add(Me.LVentasMeses)
        Me.PanelVentas.Controls.Add(Me.ChVentasMostrarArticulos)
        Me.PanelVentas.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVentas.Location = New System.Drawing.Point(4, 4)
        Me.PanelVentas.Name = "PanelVentas"
        Me.PanelVentas.Size = New System.Drawing.Size(781, 40)
        Me.PanelVentas.TabIndex = 4
        '
        'BNuevoPedidoVenta
        '
        Me.BNuevoPedidoVenta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BNuevoPedidoVenta.ImageOptions.Image = CType(resources.GetObject("BNuevoPedido.ImageOptions.Image"), System.Drawing.Image)
        Me.BNuevoPedidoVenta.Location = New System.Drawing.Point(668, 8)
        Me.BNuevoPedidoVenta.Name = "BNuevoPedidoVenta"
        Me.BNuevoPedidoVenta.Size = New System.Drawing.Size(105, 22)
        Me.BNuevoPedidoVenta.TabIndex = 4
        Me.BNuevoPedidoVenta.Text = "Nuevo pedido"
        '
        'CoVentasMeses
        '
        Me.CoVentasMeses.Location = New System.Drawing.Point(166, 9)
        Me.CoVentasMeses.Name = "CoVentasMeses"
        Me.CoVentasMeses.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoVentasMeses.Size = New System.Drawing.Size(60, 20)
        Me.CoVentasMeses.TabIndex = 2
        '
        'LVentasMeses
        '
        Me.LVentasMeses.Location = New System.Drawing.Point(130, 12)
        Me.LVentasMeses.Name = "LVentasMeses"
        Me.LVentasMeses.Size = New System.Drawing.Size(30, 13)
        Me.LVentasMeses.TabIndex = 1
        Me.LVentasMeses.Text = "Meses"
        '
        'ChVentasMostrarArticulos
        '
        Me.ChVentasMostrarArticulos.Location = New System.Drawing.Point(13, 9)
        Me.ChVentasMostrarArticulos.Name = "ChVentasMostrarArticulos"
        Me.ChVentasMostrarArticulos.Properties.Caption = "Ver artículos"
        Me.ChVentasMostrarArticulos.Size = New System.Drawing.Size(89, 20)
        Me.ChVentasMostrarArticulos.TabIndex = 0
        '
        'XtraTabPageCompras
        '
        Me.XtraTabPageCompras.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPageCompras.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageCompras.Name = "XtraTabPageCompras"
        Me.XtraTabPageCompras.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageCompras.Size = New System.Drawing.Size(789, 383)
        Me.XtraTabPageCompras.Text = "Compras"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(4, 44)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridCompras)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(781, 335)
        Me.SplitContainerControl1.SplitterPosition = 272
        Me.SplitContainerControl1.TabIndex = 6
        '
        'GridCompras
        '
        Me.GridCompras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCompras.Location = New System.Drawing.Point(0, 0)
        Me.GridCompras.MainView = Me.GridView2
        Me.GridCompras.Name = "GridCompras"
        Me.GridCompras.Size = New System.Drawing.Size(781, 272)
        Me.GridCompras.TabIndex = 0
        Me.GridCompras.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridCompras
        Me.GridView2.Name = "GridView2"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.BNuevoPedidoCompra)
        Me.PanelControl1.Controls.Add(Me.CoComprasMeses)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.ChComprasMostrarArticulos)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(4, 4)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(781, 40)
        Me.PanelControl1.TabIndex = 5
        '
        'XtraTabPageCartera
        '
        Me.XtraTabPageCartera.Controls.Add(Me.SplitContainerControl2)
        Me.XtraTabPageCartera.Controls.Add(Me.PanelControl2)
        Me.XtraTabPageCartera.Name = "XtraTabPageCartera"
        Me.XtraTabPageCartera.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageCartera.Size = New System.Drawing.Size(789, 383)
        Me.XtraTabPageCartera.Text = "Cartera"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.Location = New System.Drawing.Point(4, 44)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.GridCartera)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.Size = New System.Drawing.Size(781, 335)
        Me.SplitContainerControl2.SplitterPosition = 272
        Me.SplitContainerControl2.TabIndex = 7
        '
        'GridCartera
        '
        Me.GridCartera.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCartera.Location = New System.Drawing.Point(0, 0)
        Me.GridCartera.MainView = Me.GridView3
        Me.GridCartera.Name = "GridCartera"
        Me.GridCartera.Size = New System.Drawing.Size(781, 272)
        Me.GridCartera.TabIndex = 0
        Me.GridCartera.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridCartera
        Me.GridView3.Name = "GridView3"
        '
        'PanelControl2
        '
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(4, 4)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(781, 40)
        Me.PanelControl2.TabIndex = 6
        '
        'PanelContenedor
        '
        Me.PanelContenedor.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PanelContenedor.Appearance.Options.UseBackColor = True
        Me.PanelContenedor.Controls.Add(Me.XtraTabC)
        Me.PanelContenedor.Controls.Add(Me.PanelCentro)
        Me.PanelContenedor.Controls.Add(Me.PanelTop)
        Me.PanelContenedor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelContenedor.Location = New System.Drawing.Point(4, 4)
        Me.PanelContenedor.Name = "PanelContenedor"
        Me.PanelContenedor.Padding = New System.Windows.Forms.Padding(4)
        Me.PanelContenedor.Size = New System.Drawing.Size(803, 540)
        Me.PanelContenedor.TabIndex = 3
        '
        'BNuevoPedidoCompra
        '
        Me.BNuevoPedidoCompra.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BNuevoPedidoCompra.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.BNuevoPedidoCompra.Location = New System.Drawing.Point(668, 8)
        Me.BNuevoPedidoCompra.Name = "BNuevoPedidoCompra"
        Me.BNuevoPedidoCompra.Size = New System.Drawing.Size(105, 22)
        Me.BNuevoPedidoCompra.TabIndex = 8
        Me.BNuevoPedidoCompra.Text = "Nuevo pedido"
        '
        'CoComprasMeses
        '
        Me.CoComprasMeses.Location = New System.Drawing.Point(166, 9)
        Me.CoComprasMeses.Name = "CoComprasMeses"
        Me.CoComprasMeses.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoComprasMeses.Size = New System.Drawing.Size(60, 20)
        Me.CoComprasMeses.TabIndex = 7
        '
        'LabelControl8
        '
        Me.LabelControl8.Location = New System.Drawing.Point(130, 12)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(30, 13)
        Me.LabelControl8.TabIndex = 6
        Me.LabelControl8.Text = "Meses"
        '
        'ChComprasMostrarArticulos
        '
        Me.ChComprasMostrarArticulos.Location = New System.Drawing.Point(13, 9)
        Me.ChComprasMostrarArticulos.Name = "ChComprasMostrarArticulos"
        Me.ChComprasMostrarArticulos.Properties.Caption = "Ver artículos"
        Me.ChComprasMostrarArticulos.Size = New System.Drawing.Size(89, 20)
        Me.ChComprasMostrarArticulos.TabIndex = 5
        '
        'FrmAnalisisTercero
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(811, 548)
        Me.Controls.Add(Me.PanelContenedor)
        Me.Name = "FrmAnalisisTercero"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "Análisis de tercero"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TAlias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TContacto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TEmail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTelefono.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoPro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoCli.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCif.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombreTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelCentro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCentro.ResumeLayout(False)
        Me.PanelCentro.PerformLayout()
        CType(Me.TextEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageDatos.ResumeLayout(False)
        CType(Me.PanelDireccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDireccion.ResumeLayout(False)
        Me.PanelDireccion.PerformLayout()
        CType(Me.TLetra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPiso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TEscalera.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNumero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Twww.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPais.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodPais.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPoblacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCdPostal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDireccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TSigla.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageVentas.ResumeLayout(False)
        CType(Me.SplitCVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVentas.ResumeLayout(False)
        CType(Me.GridVentas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVentas.ResumeLayout(False)
        Me.PanelVentas.PerformLayout()
        CType(Me.CoVentasMeses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVentasMostrarArticulos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageCompras.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridCompras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.XtraTabPageCartera.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.GridCartera, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelContenedor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelContenedor.ResumeLayout(False)
        CType(Me.CoComprasMeses.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChComprasMostrarArticulos.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LTercero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCodTercero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TNombreTercero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TTipoPro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTipoCli As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TCif As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelCentro As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TCodCentro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LCentro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageDatos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageVentas As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelVentas As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPageCompras As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageCartera As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelContenedor As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitCVentas As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridVentas As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TContacto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TEmail As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTelefono As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TAlias As DevExpress.XtraEditors.TextEdit
    Friend WithEvents PanelDireccion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TSigla As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit4 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TDireccion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TPoblacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TCdPostal As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TPais As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TCodPais As DevExpress.XtraEditors.TextEdit
    Friend WithEvents Twww As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TLetra As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TPiso As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TEscalera As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TNumero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridCompras As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents SplitContainerControl2 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridCartera As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ChVentasMostrarArticulos As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CoVentasMeses As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LVentasMeses As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BNuevoPedidoVenta As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNuevoPedidoCompra As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CoComprasMeses As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChComprasMostrarArticulos As DevExpress.XtraEditors.CheckEdit
End Class
