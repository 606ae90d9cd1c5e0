Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_Devolucion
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Devolucion))
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.LInfoComEti = New System.Windows.Forms.Label()
        Me.TNombreCentro = New DevExpress.XtraEditors.TextEdit()
        Me.TCodCentro = New DevExpress.XtraEditors.TextEdit()
        Me.TNombreTercero = New DevExpress.XtraEditors.TextEdit()
        Me.TCodTercero = New DevExpress.XtraEditors.TextEdit()
        Me.TTipoTercero = New DevExpress.XtraEditors.TextEdit()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageDatos = New DevExpress.XtraTab.XtraTabPage()
        Me.Tsscc = New DevExpress.XtraEditors.TextEdit()
        Me.PanelUbicacion = New DevExpress.XtraEditors.PanelControl()
        Me.TUbicacion = New DevExpress.XtraEditors.ButtonEdit()
        Me.LUbicacion = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.TUnidadesIni = New DevExpress.XtraEditors.TextEdit()
        Me.LNetoIni = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TNetoIni = New DevExpress.XtraEditors.TextEdit()
        Me.LUnidadesIni = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.TTara = New DevExpress.XtraEditors.TextEdit()
        Me.LBruto = New DevExpress.XtraEditors.LabelControl()
        Me.LTara = New DevExpress.XtraEditors.LabelControl()
        Me.TBruto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TNeto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TUnidades = New DevExpress.XtraEditors.TextEdit()
        Me.SL_MotivoDevolucion = New DorraLor.StrSearchLookupEdit()
        Me.TPrecio = New DevExpress.XtraEditors.TextEdit()
        Me.BReleer = New DevExpress.XtraEditors.SimpleButton()
        Me.GridLineas = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BConfirmar = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TTipoRegistro = New DevExpress.XtraEditors.TextEdit()
        Me.TNombreArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.TCodArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.TId = New DevExpress.XtraEditors.TextEdit()
        Me.LId = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageListaDetalle = New DevExpress.XtraTab.XtraTabPage()
        Me.GridDetalle = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopRegistros = New DevExpress.XtraEditors.PanelControl()
        Me.BRegEliminarSeleccion = New DevExpress.XtraEditors.SimpleButton()
        Me.BRegVaciar = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageListaPalets = New DevExpress.XtraTab.XtraTabPage()
        Me.GridPalets = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.XtraTabPageObservaciones = New DevExpress.XtraTab.XtraTabPage()
        Me.TObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPageSetup = New DevExpress.XtraTab.XtraTabPage()
        Me.ChEtiquetar = New DevExpress.XtraEditors.CheckEdit()
        Me.PanelInferior = New DevExpress.XtraEditors.PanelControl()
        Me.LInfo = New DevExpress.XtraEditors.LabelControl()
        Me.LNReg = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TNombreCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombreTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageDatos.SuspendLayout()
        CType(Me.Tsscc.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelUbicacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelUbicacion.SuspendLayout()
        CType(Me.TUbicacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.TUnidadesIni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNetoIni.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.TTara.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBruto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNeto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUnidades.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrecio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoRegistro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombreArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageListaDetalle.SuspendLayout()
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopRegistros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopRegistros.SuspendLayout()
        Me.XtraTabPageListaPalets.SuspendLayout()
        CType(Me.GridPalets, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageObservaciones.SuspendLayout()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageSetup.SuspendLayout()
        CType(Me.ChEtiquetar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInferior.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.LInfoComEti)
        Me.PanelTop.Controls.Add(Me.TNombreCentro)
        Me.PanelTop.Controls.Add(Me.TCodCentro)
        Me.PanelTop.Controls.Add(Me.TNombreTercero)
        Me.PanelTop.Controls.Add(Me.TCodTercero)
        Me.PanelTop.Controls.Add(Me.TTipoTercero)
        Me.PanelTop.Controls.Add(Me.BCancelar)
        Me.PanelTop.Controls.Add(Me.BAceptar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(993, 77)
        Me.PanelTop.TabIndex = 0
        '
        'LInfoComEti
        '
        Me.LInfoComEti.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfoComEti.BackColor = System.Drawing.Color.Purple
        Me.LInfoComEti.Location = New System.Drawing.Point(595, 18)
        Me.LInfoComEti.Name = "LInfoComEti"
        Me.LInfoComEti.Size = New System.Drawing.Size(8, 8)
        Me.LInfoComEti.TabIndex = 24
        '
        'TNombreCentro
        '
        Me.TNombreCentro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreCentro.Location = New System.Drawing.Point(114, 42)
        Me.TNombreCentro.Name = "TNombreCentro"
        Me.TNombreCentro.Properties.Appearance.BackColor = System.Drawing.Color.AntiqueWhite
        Me.TNombreCentro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNombreCentro.Properties.Appearance.Options.UseBackColor = True
        Me.TNombreCentro.Properties.Appearance.Options.UseFont = True
        Me.TNombreCentro.Properties.ReadOnly = True
        Me.TNombreCentro.Size = New System.Drawing.Size(466, 26)
        Me.TNombreCentro.TabIndex = 6
        '
        'TCodCentro
        '
        Me.TCodCentro.Location = New System.Drawing.Point(61, 42)
        Me.TCodCentro.Name = "TCodCentro"
        Me.TCodCentro.Properties.Appearance.BackColor = System.Drawing.Color.AntiqueWhite
        Me.TCodCentro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCodCentro.Properties.Appearance.Options.UseBackColor = True
        Me.TCodCentro.Properties.Appearance.Options.UseFont = True
        Me.TCodCentro.Properties.ReadOnly = True
        Me.TCodCentro.Size = New System.Drawing.Size(47, 26)
        Me.TCodCentro.TabIndex = 5
        '
        'TNombreTercero
        '
        Me.TNombreTercero.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreTercero.Location = New System.Drawing.Point(114, 10)
        Me.TNombreTercero.Name = "TNombreTercero"
        Me.TNombreTercero.Properties.Appearance.BackColor = System.Drawing.Color.AntiqueWhite
        Me.TNombreTercero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNombreTercero.Properties.Appearance.Options.UseBackColor = True
        Me.TNombreTercero.Properties.Appearance.Options.UseFont = True
        Me.TNombreTercero.Properties.ReadOnly = True
        Me.TNombreTercero.Size = New System.Drawing.Size(466, 26)
        Me.TNombreTercero.TabIndex = 4
        '
        'TCodTercero
        '
        Me.TCodTercero.Location = New System.Drawing.Point(12, 10)
        Me.TCodTercero.Name = "TCodTercero"
        Me.TCodTercero.Properties.Appearance.BackColor = System.Drawing.Color.AntiqueWhite
        Me.TCodTercero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCodTercero.Properties.Appearance.Options.UseBackColor = True
        Me.TCodTercero.Properties.Appearance.Options.UseFont = True
        Me.TCodTercero.Properties.ReadOnly = True
        Me.TCodTercero.Size = New System.Drawing.Size(96, 26)
        Me.TCodTercero.TabIndex = 3
        '
        'TTipoTercero
        '
        Me.TTipoTercero.Location = New System.Drawing.Point(12, 42)
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.Properties.Appearance.BackColor = System.Drawing.Color.AntiqueWhite
        Me.TTipoTercero.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TTipoTercero.Properties.Appearance.Options.UseBackColor = True
        Me.TTipoTercero.Properties.Appearance.Options.UseFont = True
        Me.TTipoTercero.Properties.ReadOnly = True
        Me.TTipoTercero.Size = New System.Drawing.Size(43, 26)
        Me.TTipoTercero.TabIndex = 2
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.ImageOptions.Image = CType(resources.GetObject("BCancelar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCancelar.Location = New System.Drawing.Point(858, 13)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(123, 49)
        Me.BCancelar.TabIndex = 1
        Me.BCancelar.Text = "Cancelar"
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BAceptar.Appearance.Options.UseFont = True
        Me.BAceptar.Enabled = False
        Me.BAceptar.ImageOptions.Image = CType(resources.GetObject("BAceptar.ImageOptions.Image"), System.Drawing.Image)
        Me.BAceptar.Location = New System.Drawing.Point(618, 13)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(212, 49)
        Me.BAceptar.TabIndex = 0
        Me.BAceptar.Text = "(F11) Finalizar devolución"
        '
        'XtraTabC
        '
        Me.XtraTabC.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.XtraTabC.Appearance.Options.UseFont = True
        Me.XtraTabC.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.XtraTabC.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(0, 77)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageDatos
        Me.XtraTabC.Size = New System.Drawing.Size(993, 488)
        Me.XtraTabC.TabIndex = 0
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageDatos, Me.XtraTabPageListaDetalle, Me.XtraTabPageListaPalets, Me.XtraTabPageObservaciones, Me.XtraTabPageSetup})
        '
        'XtraTabPageDatos
        '
        Me.XtraTabPageDatos.Controls.Add(Me.LNReg)
        Me.XtraTabPageDatos.Controls.Add(Me.Tsscc)
        Me.XtraTabPageDatos.Controls.Add(Me.PanelUbicacion)
        Me.XtraTabPageDatos.Controls.Add(Me.PanelControl2)
        Me.XtraTabPageDatos.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageDatos.Controls.Add(Me.SL_MotivoDevolucion)
        Me.XtraTabPageDatos.Controls.Add(Me.TPrecio)
        Me.XtraTabPageDatos.Controls.Add(Me.BReleer)
        Me.XtraTabPageDatos.Controls.Add(Me.GridLineas)
        Me.XtraTabPageDatos.Controls.Add(Me.BConfirmar)
        Me.XtraTabPageDatos.Controls.Add(Me.LabelControl2)
        Me.XtraTabPageDatos.Controls.Add(Me.LabelControl1)
        Me.XtraTabPageDatos.Controls.Add(Me.TTipoRegistro)
        Me.XtraTabPageDatos.Controls.Add(Me.TNombreArticulo)
        Me.XtraTabPageDatos.Controls.Add(Me.TCodArticulo)
        Me.XtraTabPageDatos.Controls.Add(Me.TId)
        Me.XtraTabPageDatos.Controls.Add(Me.LId)
        Me.XtraTabPageDatos.Name = "XtraTabPageDatos"
        Me.XtraTabPageDatos.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageDatos.Size = New System.Drawing.Size(987, 457)
        Me.XtraTabPageDatos.Text = "Datos de la devolución"
        '
        'Tsscc
        '
        Me.Tsscc.Enabled = False
        Me.Tsscc.Location = New System.Drawing.Point(218, 104)
        Me.Tsscc.Name = "Tsscc"
        Me.Tsscc.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Tsscc.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.Tsscc.Properties.Appearance.Options.UseBackColor = True
        Me.Tsscc.Properties.Appearance.Options.UseFont = True
        Me.Tsscc.Properties.ReadOnly = True
        Me.Tsscc.Size = New System.Drawing.Size(253, 26)
        Me.Tsscc.TabIndex = 260
        '
        'PanelUbicacion
        '
        Me.PanelUbicacion.Controls.Add(Me.TUbicacion)
        Me.PanelUbicacion.Controls.Add(Me.LUbicacion)
        Me.PanelUbicacion.Location = New System.Drawing.Point(485, 101)
        Me.PanelUbicacion.Name = "PanelUbicacion"
        Me.PanelUbicacion.Size = New System.Drawing.Size(290, 38)
        Me.PanelUbicacion.TabIndex = 259
        '
        'TUbicacion
        '
        Me.TUbicacion.Location = New System.Drawing.Point(136, 6)
        Me.TUbicacion.Name = "TUbicacion"
        Me.TUbicacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TUbicacion.Properties.Appearance.Options.UseFont = True
        Me.TUbicacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.[Default], "", 30, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.TUbicacion.Properties.ButtonsStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.TUbicacion.Size = New System.Drawing.Size(121, 26)
        Me.TUbicacion.TabIndex = 27
        '
        'LUbicacion
        '
        Me.LUbicacion.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LUbicacion.Appearance.Options.UseFont = True
        Me.LUbicacion.Location = New System.Drawing.Point(20, 11)
        Me.LUbicacion.Name = "LUbicacion"
        Me.LUbicacion.Size = New System.Drawing.Size(60, 16)
        Me.LUbicacion.TabIndex = 26
        Me.LUbicacion.Text = "Ubicación"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.TUnidadesIni)
        Me.PanelControl2.Controls.Add(Me.LNetoIni)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.TNetoIni)
        Me.PanelControl2.Controls.Add(Me.LUnidadesIni)
        Me.PanelControl2.Location = New System.Drawing.Point(485, 145)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(289, 90)
        Me.PanelControl2.TabIndex = 20
        '
        'TUnidadesIni
        '
        Me.TUnidadesIni.Location = New System.Drawing.Point(136, 12)
        Me.TUnidadesIni.Name = "TUnidadesIni"
        Me.TUnidadesIni.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TUnidadesIni.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TUnidadesIni.Properties.Appearance.Options.UseBackColor = True
        Me.TUnidadesIni.Properties.Appearance.Options.UseFont = True
        Me.TUnidadesIni.Size = New System.Drawing.Size(121, 26)
        Me.TUnidadesIni.TabIndex = 26
        '
        'LNetoIni
        '
        Me.LNetoIni.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LNetoIni.Appearance.Options.UseFont = True
        Me.LNetoIni.Location = New System.Drawing.Point(20, 55)
        Me.LNetoIni.Name = "LNetoIni"
        Me.LNetoIni.Size = New System.Drawing.Size(105, 16)
        Me.LNetoIni.TabIndex = 23
        Me.LNetoIni.Text = "Peso NETO inicial"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(264, 55)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(15, 16)
        Me.LabelControl3.TabIndex = 258
        Me.LabelControl3.Text = "kg"
        '
        'TNetoIni
        '
        Me.TNetoIni.Location = New System.Drawing.Point(136, 44)
        Me.TNetoIni.Name = "TNetoIni"
        Me.TNetoIni.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNetoIni.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.TNetoIni.Properties.Appearance.Options.UseBackColor = True
        Me.TNetoIni.Properties.Appearance.Options.UseFont = True
        Me.TNetoIni.Size = New System.Drawing.Size(121, 32)
        Me.TNetoIni.TabIndex = 24
        '
        'LUnidadesIni
        '
        Me.LUnidadesIni.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LUnidadesIni.Appearance.Options.UseFont = True
        Me.LUnidadesIni.Location = New System.Drawing.Point(20, 18)
        Me.LUnidadesIni.Name = "LUnidadesIni"
        Me.LUnidadesIni.Size = New System.Drawing.Size(96, 16)
        Me.LUnidadesIni.TabIndex = 25
        Me.LUnidadesIni.Text = "Nº Uds iniciales"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.TTara)
        Me.PanelControl1.Controls.Add(Me.LBruto)
        Me.PanelControl1.Controls.Add(Me.LTara)
        Me.PanelControl1.Controls.Add(Me.TBruto)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.TNeto)
        Me.PanelControl1.Controls.Add(Me.LabelControl7)
        Me.PanelControl1.Controls.Add(Me.LabelControl8)
        Me.PanelControl1.Controls.Add(Me.TUnidades)
        Me.PanelControl1.Location = New System.Drawing.Point(22, 145)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(449, 90)
        Me.PanelControl1.TabIndex = 259
        '
        'TTara
        '
        Me.TTara.Location = New System.Drawing.Point(92, 12)
        Me.TTara.Name = "TTara"
        Me.TTara.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TTara.Properties.Appearance.Options.UseFont = True
        Me.TTara.Size = New System.Drawing.Size(100, 26)
        Me.TTara.TabIndex = 12
        '
        'LBruto
        '
        Me.LBruto.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LBruto.Appearance.Options.UseFont = True
        Me.LBruto.Location = New System.Drawing.Point(11, 55)
        Me.LBruto.Name = "LBruto"
        Me.LBruto.Size = New System.Drawing.Size(71, 16)
        Me.LBruto.TabIndex = 11
        Me.LBruto.Text = "Peso bruto"
        '
        'LTara
        '
        Me.LTara.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LTara.Appearance.Options.UseFont = True
        Me.LTara.Location = New System.Drawing.Point(11, 18)
        Me.LTara.Name = "LTara"
        Me.LTara.Size = New System.Drawing.Size(29, 16)
        Me.LTara.TabIndex = 13
        Me.LTara.Text = "Tara"
        '
        'TBruto
        '
        Me.TBruto.Location = New System.Drawing.Point(92, 49)
        Me.TBruto.Name = "TBruto"
        Me.TBruto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TBruto.Properties.Appearance.Options.UseFont = True
        Me.TBruto.Size = New System.Drawing.Size(100, 26)
        Me.TBruto.TabIndex = 14
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(219, 55)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(66, 16)
        Me.LabelControl6.TabIndex = 15
        Me.LabelControl6.Text = "Peso NETO"
        '
        'TNeto
        '
        Me.TNeto.Location = New System.Drawing.Point(307, 44)
        Me.TNeto.Name = "TNeto"
        Me.TNeto.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNeto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!)
        Me.TNeto.Properties.Appearance.Options.UseBackColor = True
        Me.TNeto.Properties.Appearance.Options.UseFont = True
        Me.TNeto.Properties.ReadOnly = True
        Me.TNeto.Size = New System.Drawing.Size(100, 32)
        Me.TNeto.TabIndex = 16
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(413, 55)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(15, 16)
        Me.LabelControl7.TabIndex = 17
        Me.LabelControl7.Text = "kg"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(219, 18)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(77, 16)
        Me.LabelControl8.TabIndex = 18
        Me.LabelControl8.Text = "Nº Unidades"
        '
        'TUnidades
        '
        Me.TUnidades.Location = New System.Drawing.Point(307, 12)
        Me.TUnidades.Name = "TUnidades"
        Me.TUnidades.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TUnidades.Properties.Appearance.Options.UseFont = True
        Me.TUnidades.Size = New System.Drawing.Size(100, 26)
        Me.TUnidades.TabIndex = 19
        '
        'SL_MotivoDevolucion
        '
        Me.SL_MotivoDevolucion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_MotivoDevolucion.AnchoTitulo = 0
        Me.SL_MotivoDevolucion.BackColor = System.Drawing.Color.Transparent
        Me.SL_MotivoDevolucion.campoCodigo = Nothing
        Me.SL_MotivoDevolucion.campoId = Nothing
        Me.SL_MotivoDevolucion.campoNombre = Nothing
        Me.SL_MotivoDevolucion.db = Nothing
        Me.SL_MotivoDevolucion.dt = Nothing
        Me.SL_MotivoDevolucion.EditValue = ""
        Me.SL_MotivoDevolucion.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.SL_MotivoDevolucion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_MotivoDevolucion.instruccionSql = Nothing
        Me.SL_MotivoDevolucion.Location = New System.Drawing.Point(22, 249)
        Me.SL_MotivoDevolucion.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.SL_MotivoDevolucion.Name = "SL_MotivoDevolucion"
        Me.SL_MotivoDevolucion.Size = New System.Drawing.Size(753, 20)
        Me.SL_MotivoDevolucion.TabIndex = 257
        Me.SL_MotivoDevolucion.Tag = ""
        Me.SL_MotivoDevolucion.Titulo = "Motivo de devolución"
        Me.SL_MotivoDevolucion.ValorId = 0
        '
        'TPrecio
        '
        Me.TPrecio.Location = New System.Drawing.Point(156, 104)
        Me.TPrecio.Name = "TPrecio"
        Me.TPrecio.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TPrecio.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPrecio.Properties.Appearance.Options.UseBackColor = True
        Me.TPrecio.Properties.Appearance.Options.UseFont = True
        Me.TPrecio.Properties.ReadOnly = True
        Me.TPrecio.Size = New System.Drawing.Size(56, 26)
        Me.TPrecio.TabIndex = 27
        '
        'BReleer
        '
        Me.BReleer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BReleer.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BReleer.Appearance.Options.UseFont = True
        Me.BReleer.Enabled = False
        Me.BReleer.ImageOptions.Image = CType(resources.GetObject("BReleer.ImageOptions.Image"), System.Drawing.Image)
        Me.BReleer.Location = New System.Drawing.Point(806, 16)
        Me.BReleer.Name = "BReleer"
        Me.BReleer.Size = New System.Drawing.Size(163, 41)
        Me.BReleer.TabIndex = 22
        Me.BReleer.Text = "Volver a leer"
        '
        'GridLineas
        '
        Me.GridLineas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridLineas.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridLineas.Location = New System.Drawing.Point(22, 289)
        Me.GridLineas.MainView = Me.GridView1
        Me.GridLineas.Name = "GridLineas"
        Me.GridLineas.Size = New System.Drawing.Size(947, 161)
        Me.GridLineas.TabIndex = 21
        Me.GridLineas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView1.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.GridControl = Me.GridLineas
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'BConfirmar
        '
        Me.BConfirmar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BConfirmar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BConfirmar.Appearance.Options.UseFont = True
        Me.BConfirmar.Enabled = False
        Me.BConfirmar.ImageOptions.Image = CType(resources.GetObject("BConfirmar.ImageOptions.Image"), System.Drawing.Image)
        Me.BConfirmar.Location = New System.Drawing.Point(806, 145)
        Me.BConfirmar.Name = "BConfirmar"
        Me.BConfirmar.Size = New System.Drawing.Size(163, 90)
        Me.BConfirmar.TabIndex = 20
        Me.BConfirmar.Text = "(F3) CONFIRMAR"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(22, 110)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(82, 16)
        Me.LabelControl2.TabIndex = 9
        Me.LabelControl2.Text = "Tipo registro"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(22, 71)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(51, 16)
        Me.LabelControl1.TabIndex = 8
        Me.LabelControl1.Text = "Artículo"
        '
        'TTipoRegistro
        '
        Me.TTipoRegistro.Location = New System.Drawing.Point(116, 104)
        Me.TTipoRegistro.Name = "TTipoRegistro"
        Me.TTipoRegistro.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TTipoRegistro.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TTipoRegistro.Properties.Appearance.Options.UseBackColor = True
        Me.TTipoRegistro.Properties.Appearance.Options.UseFont = True
        Me.TTipoRegistro.Properties.ReadOnly = True
        Me.TTipoRegistro.Size = New System.Drawing.Size(34, 26)
        Me.TTipoRegistro.TabIndex = 7
        '
        'TNombreArticulo
        '
        Me.TNombreArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreArticulo.Location = New System.Drawing.Point(218, 65)
        Me.TNombreArticulo.Name = "TNombreArticulo"
        Me.TNombreArticulo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNombreArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNombreArticulo.Properties.Appearance.Options.UseBackColor = True
        Me.TNombreArticulo.Properties.Appearance.Options.UseFont = True
        Me.TNombreArticulo.Properties.ReadOnly = True
        Me.TNombreArticulo.Size = New System.Drawing.Size(557, 26)
        Me.TNombreArticulo.TabIndex = 6
        '
        'TCodArticulo
        '
        Me.TCodArticulo.Location = New System.Drawing.Point(116, 65)
        Me.TCodArticulo.Name = "TCodArticulo"
        Me.TCodArticulo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCodArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCodArticulo.Properties.Appearance.Options.UseBackColor = True
        Me.TCodArticulo.Properties.Appearance.Options.UseFont = True
        Me.TCodArticulo.Properties.ReadOnly = True
        Me.TCodArticulo.Size = New System.Drawing.Size(96, 26)
        Me.TCodArticulo.TabIndex = 5
        '
        'TId
        '
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.Location = New System.Drawing.Point(116, 21)
        Me.TId.Name = "TId"
        Me.TId.Properties.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.TId.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TId.Properties.Appearance.Options.UseBackColor = True
        Me.TId.Properties.Appearance.Options.UseFont = True
        Me.TId.Size = New System.Drawing.Size(659, 30)
        Me.TId.TabIndex = 4
        '
        'LId
        '
        Me.LId.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LId.Appearance.Options.UseFont = True
        Me.LId.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LId.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleRight
        Me.LId.ImageOptions.Image = CType(resources.GetObject("LId.ImageOptions.Image"), System.Drawing.Image)
        Me.LId.Location = New System.Drawing.Point(22, 21)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(82, 32)
        Me.LId.TabIndex = 3
        Me.LId.Text = "ID"
        '
        'XtraTabPageListaDetalle
        '
        Me.XtraTabPageListaDetalle.Controls.Add(Me.GridDetalle)
        Me.XtraTabPageListaDetalle.Controls.Add(Me.PanelTopRegistros)
        Me.XtraTabPageListaDetalle.Name = "XtraTabPageListaDetalle"
        Me.XtraTabPageListaDetalle.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageListaDetalle.Size = New System.Drawing.Size(987, 457)
        Me.XtraTabPageListaDetalle.Text = "Lista de registros"
        '
        'GridDetalle
        '
        Me.GridDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetalle.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridDetalle.Location = New System.Drawing.Point(3, 52)
        Me.GridDetalle.MainView = Me.GridView2
        Me.GridDetalle.Name = "GridDetalle"
        Me.GridDetalle.Size = New System.Drawing.Size(981, 402)
        Me.GridDetalle.TabIndex = 22
        Me.GridDetalle.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView2.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView2.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView2.Appearance.Row.Options.UseFont = True
        Me.GridView2.GridControl = Me.GridDetalle
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'PanelTopRegistros
        '
        Me.PanelTopRegistros.Controls.Add(Me.BRegEliminarSeleccion)
        Me.PanelTopRegistros.Controls.Add(Me.BRegVaciar)
        Me.PanelTopRegistros.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopRegistros.Location = New System.Drawing.Point(3, 3)
        Me.PanelTopRegistros.Name = "PanelTopRegistros"
        Me.PanelTopRegistros.Size = New System.Drawing.Size(981, 49)
        Me.PanelTopRegistros.TabIndex = 2
        '
        'BRegEliminarSeleccion
        '
        Me.BRegEliminarSeleccion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRegEliminarSeleccion.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BRegEliminarSeleccion.Appearance.Options.UseFont = True
        Me.BRegEliminarSeleccion.ImageOptions.Image = CType(resources.GetObject("BRegEliminarSeleccion.ImageOptions.Image"), System.Drawing.Image)
        Me.BRegEliminarSeleccion.Location = New System.Drawing.Point(168, 5)
        Me.BRegEliminarSeleccion.Name = "BRegEliminarSeleccion"
        Me.BRegEliminarSeleccion.Size = New System.Drawing.Size(189, 38)
        Me.BRegEliminarSeleccion.TabIndex = 3
        Me.BRegEliminarSeleccion.Text = "Eliminar fila seleccionada"
        '
        'BRegVaciar
        '
        Me.BRegVaciar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRegVaciar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BRegVaciar.Appearance.Options.UseFont = True
        Me.BRegVaciar.ImageOptions.Image = CType(resources.GetObject("BRegVaciar.ImageOptions.Image"), System.Drawing.Image)
        Me.BRegVaciar.Location = New System.Drawing.Point(9, 5)
        Me.BRegVaciar.Name = "BRegVaciar"
        Me.BRegVaciar.Size = New System.Drawing.Size(141, 38)
        Me.BRegVaciar.TabIndex = 2
        Me.BRegVaciar.Text = "Eliminar todos"
        '
        'XtraTabPageListaPalets
        '
        Me.XtraTabPageListaPalets.Controls.Add(Me.GridPalets)
        Me.XtraTabPageListaPalets.Controls.Add(Me.PanelControl3)
        Me.XtraTabPageListaPalets.Name = "XtraTabPageListaPalets"
        Me.XtraTabPageListaPalets.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageListaPalets.Size = New System.Drawing.Size(987, 457)
        Me.XtraTabPageListaPalets.Text = "Lista por palets"
        '
        'GridPalets
        '
        Me.GridPalets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPalets.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridPalets.Location = New System.Drawing.Point(3, 52)
        Me.GridPalets.MainView = Me.GridView3
        Me.GridPalets.Name = "GridPalets"
        Me.GridPalets.Size = New System.Drawing.Size(981, 402)
        Me.GridPalets.TabIndex = 24
        Me.GridPalets.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.Appearance.HeaderPanel.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.GridView3.Appearance.HeaderPanel.Options.UseFont = True
        Me.GridView3.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridView3.Appearance.Row.Options.UseFont = True
        Me.GridView3.GridControl = Me.GridPalets
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'PanelControl3
        '
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(981, 49)
        Me.PanelControl3.TabIndex = 23
        '
        'XtraTabPageObservaciones
        '
        Me.XtraTabPageObservaciones.Controls.Add(Me.TObservaciones)
        Me.XtraTabPageObservaciones.Name = "XtraTabPageObservaciones"
        Me.XtraTabPageObservaciones.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageObservaciones.Size = New System.Drawing.Size(987, 457)
        Me.XtraTabPageObservaciones.Text = "Observaciones"
        '
        'TObservaciones
        '
        Me.TObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservaciones.Location = New System.Drawing.Point(3, 3)
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TObservaciones.Properties.Appearance.Options.UseFont = True
        Me.TObservaciones.Size = New System.Drawing.Size(981, 451)
        Me.TObservaciones.TabIndex = 0
        '
        'XtraTabPageSetup
        '
        Me.XtraTabPageSetup.Controls.Add(Me.ChEtiquetar)
        Me.XtraTabPageSetup.Name = "XtraTabPageSetup"
        Me.XtraTabPageSetup.Size = New System.Drawing.Size(987, 457)
        Me.XtraTabPageSetup.Text = "Setup"
        '
        'ChEtiquetar
        '
        Me.ChEtiquetar.EditValue = True
        Me.ChEtiquetar.Location = New System.Drawing.Point(49, 44)
        Me.ChEtiquetar.Name = "ChEtiquetar"
        Me.ChEtiquetar.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChEtiquetar.Properties.Appearance.Options.UseFont = True
        Me.ChEtiquetar.Properties.Caption = "Sacar etiqueta de los elementos devueltos"
        Me.ChEtiquetar.Size = New System.Drawing.Size(352, 23)
        Me.ChEtiquetar.TabIndex = 0
        '
        'PanelInferior
        '
        Me.PanelInferior.Controls.Add(Me.LInfo)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 565)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(993, 42)
        Me.PanelInferior.TabIndex = 1
        '
        'LInfo
        '
        Me.LInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LInfo.Appearance.ForeColor = System.Drawing.Color.Green
        Me.LInfo.Appearance.Options.UseFont = True
        Me.LInfo.Appearance.Options.UseForeColor = True
        Me.LInfo.Location = New System.Drawing.Point(100, 14)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(12, 16)
        Me.LInfo.TabIndex = 10
        Me.LInfo.Text = "..."
        '
        'LNReg
        '
        Me.LNReg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNReg.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LNReg.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!, System.Drawing.FontStyle.Bold)
        Me.LNReg.Appearance.Options.UseBackColor = True
        Me.LNReg.Appearance.Options.UseFont = True
        Me.LNReg.Appearance.Options.UseTextOptions = True
        Me.LNReg.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LNReg.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LNReg.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.LNReg.Location = New System.Drawing.Point(806, 84)
        Me.LNReg.Name = "LNReg"
        Me.LNReg.Size = New System.Drawing.Size(163, 42)
        Me.LNReg.TabIndex = 261
        Me.LNReg.Text = "000"
        '
        'XF_Devolucion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(993, 607)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelInferior)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "XF_Devolucion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Devolución de compras"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.TNombreCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombreTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageDatos.ResumeLayout(False)
        Me.XtraTabPageDatos.PerformLayout()
        CType(Me.Tsscc.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelUbicacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelUbicacion.ResumeLayout(False)
        Me.PanelUbicacion.PerformLayout()
        CType(Me.TUbicacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.TUnidadesIni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNetoIni.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.TTara.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBruto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNeto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUnidades.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrecio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoRegistro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombreArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageListaDetalle.ResumeLayout(False)
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopRegistros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopRegistros.ResumeLayout(False)
        Me.XtraTabPageListaPalets.ResumeLayout(False)
        CType(Me.GridPalets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObservaciones.ResumeLayout(False)
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageSetup.ResumeLayout(False)
        CType(Me.ChEtiquetar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInferior.ResumeLayout(False)
        Me.PanelInferior.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageDatos As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageListaDetalle As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelInferior As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BAceptar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TNombreCentro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TCodCentro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TNombreTercero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TCodTercero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TTipoTercero As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabPageObservaciones As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObservaciones As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BConfirmar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TUnidades As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TNeto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TBruto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LTara As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTara As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LBruto As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TTipoRegistro As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TNombreArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TCodArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents TId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GridLineas As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridDetalle As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelTopRegistros As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BReleer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TUnidadesIni As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LUnidadesIni As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TNetoIni As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LNetoIni As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BRegEliminarSeleccion As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRegVaciar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TPrecio As DevExpress.XtraEditors.TextEdit
    Friend WithEvents XtraTabPageSetup As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LInfoComEti As System.Windows.Forms.Label
    Friend WithEvents ChEtiquetar As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SL_MotivoDevolucion As DorraLor.StrSearchLookupEdit
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPageListaPalets As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridPalets As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelUbicacion As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LUbicacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TUbicacion As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents Tsscc As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNReg As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
