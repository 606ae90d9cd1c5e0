Imports SW

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAgruparPalets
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAgruparPalets))
        Dim GridLevelNode5 As DevExpress.XtraGrid.GridLevelNode = New DevExpress.XtraGrid.GridLevelNode()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BAyuda = New DevExpress.XtraEditors.SimpleButton()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.LInfo = New DevExpress.XtraEditors.LabelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.TNErrores = New DevExpress.XtraEditors.TextEdit()
        Me.TNCajas = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TNLecturas = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TID = New DevExpress.XtraEditors.TextEdit()
        Me.LId = New DevExpress.XtraEditors.LabelControl()
        Me.SplitC = New DevExpress.XtraEditors.SplitContainerControl()
        Me.TL_Origen = New DevExpress.XtraTreeList.TreeList()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.BQuitarPalet = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.GridResumen = New DevExpress.XtraGrid.GridControl()
        Me.GridView5 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.TPesoBruto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TPesoNeto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.ChVerPantallaPesoBruto = New DevExpress.XtraEditors.CheckEdit()
        Me.LTaraPalet = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreTipoPalet = New DevExpress.XtraEditors.LabelControl()
        Me.BTipoPalet = New DevExpress.XtraEditors.SimpleButton()
        Me.TTipoPalet = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.BMenos = New DevExpress.XtraEditors.SimpleButton()
        Me.BMas = New DevExpress.XtraEditors.SimpleButton()
        Me.TNumeroPalets = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.BGrabar = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPagePrincipal = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageSetup = New DevExpress.XtraTab.XtraTabPage()
        Me.GrEventos = New DevExpress.XtraEditors.GroupControl()
        Me.TEventoUbicaSoloUnReg = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.GrParametros = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.TMecaPlantillaPalet = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.TFmtImprPalet = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.TEtiPaleNuevoProceso = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TPaletPedirPesoBruto = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TNuevoPaleUbicacion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.StrEtiMulti = New StrEtiquetado()
        Me.GrPaletsMonoLote = New DevExpress.XtraEditors.GroupControl()
        Me.StrEti = New StrEtiquetado()
        Me.XtraTabPageLog = New DevExpress.XtraTab.XtraTabPage()
        Me.ListLog = New DevExpress.XtraEditors.ListBoxControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.TNErrores.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNCajas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNLecturas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.SuspendLayout()
        CType(Me.TL_Origen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.TPesoBruto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPesoNeto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerPantallaPesoBruto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNumeroPalets.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPagePrincipal.SuspendLayout()
        Me.XtraTabPageSetup.SuspendLayout()
        CType(Me.GrEventos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrEventos.SuspendLayout()
        CType(Me.TEventoUbicaSoloUnReg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrParametros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrParametros.SuspendLayout()
        CType(Me.TMecaPlantillaPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFmtImprPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TEtiPaleNuevoProceso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPaletPedirPesoBruto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNuevoPaleUbicacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.GrPaletsMonoLote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrPaletsMonoLote.SuspendLayout()
        Me.XtraTabPageLog.SuspendLayout()
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BAyuda)
        Me.PanelTop.Controls.Add(Me.BCancelar)
        Me.PanelTop.Controls.Add(Me.LInfo)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(4, 4)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1140, 67)
        Me.PanelTop.TabIndex = 0
        '
        'BAyuda
        '
        Me.BAyuda.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BAyuda.Appearance.Options.UseFont = True
        Me.BAyuda.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BAyuda.ImageOptions.SvgImage = My.Resources.Resources.support
        Me.BAyuda.Location = New System.Drawing.Point(9, 9)
        Me.BAyuda.Name = "BAyuda"
        Me.BAyuda.Size = New System.Drawing.Size(56, 50)
        Me.BAyuda.TabIndex = 8
        Me.BAyuda.ToolTip = "(F1) Ayuda"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.ImageOptions.SvgImage = My.Resources.Resources.close
        Me.BCancelar.Location = New System.Drawing.Point(682, 9)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(209, 50)
        Me.BCancelar.TabIndex = 7
        Me.BCancelar.Text = "(F11)  CANCELAR"
        Me.BCancelar.Visible = False
        '
        'LInfo
        '
        Me.LInfo.Appearance.BackColor = System.Drawing.Color.Lime
        Me.LInfo.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LInfo.Appearance.Options.UseBackColor = True
        Me.LInfo.Appearance.Options.UseForeColor = True
        Me.LInfo.Location = New System.Drawing.Point(71, 5)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(459, 156)
        Me.LInfo.TabIndex = 6
        Me.LInfo.Text = resources.GetString("LInfo.Text")
        Me.LInfo.Visible = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter2
        Me.BCerrar.Location = New System.Drawing.Point(919, 9)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(209, 50)
        Me.BCerrar.TabIndex = 3
        Me.BCerrar.Text = "(F12)  SALIR"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.TNErrores)
        Me.PanelControl1.Controls.Add(Me.TNCajas)
        Me.PanelControl1.Controls.Add(Me.LabelControl6)
        Me.PanelControl1.Controls.Add(Me.TNLecturas)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.TID)
        Me.PanelControl1.Controls.Add(Me.LId)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(4, 71)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1140, 69)
        Me.PanelControl1.TabIndex = 1
        '
        'TNErrores
        '
        Me.TNErrores.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNErrores.EditValue = "0"
        Me.TNErrores.Location = New System.Drawing.Point(911, 17)
        Me.TNErrores.Name = "TNErrores"
        Me.TNErrores.Properties.Appearance.BackColor = System.Drawing.Color.Red
        Me.TNErrores.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TNErrores.Properties.Appearance.ForeColor = System.Drawing.Color.White
        Me.TNErrores.Properties.Appearance.Options.UseBackColor = True
        Me.TNErrores.Properties.Appearance.Options.UseFont = True
        Me.TNErrores.Properties.Appearance.Options.UseForeColor = True
        Me.TNErrores.Properties.Appearance.Options.UseTextOptions = True
        Me.TNErrores.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TNErrores.Properties.ReadOnly = True
        Me.TNErrores.Size = New System.Drawing.Size(56, 36)
        Me.TNErrores.TabIndex = 9
        Me.TNErrores.ToolTip = "Nº de lecturas con ERRORES"
        Me.TNErrores.Visible = False
        '
        'TNCajas
        '
        Me.TNCajas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNCajas.EditValue = "0"
        Me.TNCajas.Location = New System.Drawing.Point(1049, 17)
        Me.TNCajas.Name = "TNCajas"
        Me.TNCajas.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNCajas.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TNCajas.Properties.Appearance.Options.UseBackColor = True
        Me.TNCajas.Properties.Appearance.Options.UseFont = True
        Me.TNCajas.Properties.Appearance.Options.UseTextOptions = True
        Me.TNCajas.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TNCajas.Properties.ReadOnly = True
        Me.TNCajas.Size = New System.Drawing.Size(79, 36)
        Me.TNCajas.TabIndex = 8
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(977, 28)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(61, 16)
        Me.LabelControl6.TabIndex = 7
        Me.LabelControl6.Text = "Nº CAJAS"
        '
        'TNLecturas
        '
        Me.TNLecturas.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNLecturas.EditValue = "0"
        Me.TNLecturas.Location = New System.Drawing.Point(852, 17)
        Me.TNLecturas.Name = "TNLecturas"
        Me.TNLecturas.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNLecturas.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TNLecturas.Properties.Appearance.Options.UseBackColor = True
        Me.TNLecturas.Properties.Appearance.Options.UseFont = True
        Me.TNLecturas.Properties.Appearance.Options.UseTextOptions = True
        Me.TNLecturas.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TNLecturas.Properties.ReadOnly = True
        Me.TNLecturas.Size = New System.Drawing.Size(56, 36)
        Me.TNLecturas.TabIndex = 6
        Me.TNLecturas.ToolTip = "Nº de lecturas CORRECTAS"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(761, 28)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(83, 16)
        Me.LabelControl5.TabIndex = 5
        Me.LabelControl5.Text = "Nº LECTURAS"
        '
        'TID
        '
        Me.TID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TID.EditValue = ""
        Me.TID.Location = New System.Drawing.Point(166, 17)
        Me.TID.Name = "TID"
        Me.TID.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TID.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TID.Properties.Appearance.Options.UseBackColor = True
        Me.TID.Properties.Appearance.Options.UseFont = True
        Me.TID.Size = New System.Drawing.Size(585, 36)
        Me.TID.TabIndex = 3
        '
        'LId
        '
        Me.LId.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LId.Appearance.Options.UseFont = True
        Me.LId.Appearance.Options.UseTextOptions = True
        Me.LId.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LId.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LId.ImageOptions.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.LId.ImageOptions.Image = CType(resources.GetObject("LId.ImageOptions.Image"), System.Drawing.Image)
        Me.LId.Location = New System.Drawing.Point(33, 20)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(116, 32)
        Me.LId.TabIndex = 4
        Me.LId.Text = "ID // SSCC"
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(4, 4)
        Me.SplitC.Name = "SplitC"
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.TL_Origen)
        Me.SplitC.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitC.Panel1.Text = "Panel1"
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.GridResumen)
        Me.SplitC.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitC.Panel2.Controls.Add(Me.PanelControl5)
        Me.SplitC.Panel2.Controls.Add(Me.PanelControl4)
        Me.SplitC.Panel2.Text = "Panel2"
        Me.SplitC.Size = New System.Drawing.Size(1130, 487)
        Me.SplitC.SplitterPosition = 525
        Me.SplitC.TabIndex = 5
        '
        'TL_Origen
        '
        Me.TL_Origen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TL_Origen.Location = New System.Drawing.Point(0, 46)
        Me.TL_Origen.Name = "TL_Origen"
        Me.TL_Origen.OptionsBehavior.Editable = False
        Me.TL_Origen.OptionsBehavior.ReadOnly = True
        Me.TL_Origen.Size = New System.Drawing.Size(525, 441)
        Me.TL_Origen.TabIndex = 13
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.BQuitarPalet)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(525, 46)
        Me.PanelControl2.TabIndex = 0
        '
        'BQuitarPalet
        '
        Me.BQuitarPalet.ImageOptions.SvgImage = CType(resources.GetObject("BQuitarPalet.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.BQuitarPalet.Location = New System.Drawing.Point(308, 8)
        Me.BQuitarPalet.Name = "BQuitarPalet"
        Me.BQuitarPalet.Size = New System.Drawing.Size(212, 32)
        Me.BQuitarPalet.TabIndex = 1
        Me.BQuitarPalet.Text = "Quitar el registro seleccionado"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(16, 15)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(238, 16)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "REGISTROS ORIGINALES ESCANEADOS"
        '
        'GridResumen
        '
        Me.GridResumen.Dock = System.Windows.Forms.DockStyle.Fill
        GridLevelNode5.RelationName = "Level1"
        Me.GridResumen.LevelTree.Nodes.AddRange(New DevExpress.XtraGrid.GridLevelNode() {GridLevelNode5})
        Me.GridResumen.Location = New System.Drawing.Point(0, 46)
        Me.GridResumen.MainView = Me.GridView5
        Me.GridResumen.Name = "GridResumen"
        Me.GridResumen.Size = New System.Drawing.Size(595, 221)
        Me.GridResumen.TabIndex = 16
        Me.GridResumen.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView5})
        '
        'GridView5
        '
        Me.GridView5.GridControl = Me.GridResumen
        Me.GridView5.Name = "GridView5"
        Me.GridView5.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView5.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView5.OptionsBehavior.Editable = False
        Me.GridView5.OptionsBehavior.ReadOnly = True
        Me.GridView5.OptionsCustomization.AllowSort = False
        Me.GridView5.OptionsSelection.MultiSelect = True
        Me.GridView5.OptionsView.ColumnAutoWidth = False
        Me.GridView5.OptionsView.ShowFooter = True
        Me.GridView5.OptionsView.ShowGroupPanel = False
        Me.GridView5.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.LabelControl4)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(595, 46)
        Me.PanelControl3.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(17, 15)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(271, 16)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "RESUMEN DE CONTENIDO TOTAL AGRUPADO"
        '
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.TPesoBruto)
        Me.PanelControl5.Controls.Add(Me.LabelControl8)
        Me.PanelControl5.Controls.Add(Me.TPesoNeto)
        Me.PanelControl5.Controls.Add(Me.LabelControl7)
        Me.PanelControl5.Controls.Add(Me.ChVerPantallaPesoBruto)
        Me.PanelControl5.Controls.Add(Me.LTaraPalet)
        Me.PanelControl5.Controls.Add(Me.LNombreTipoPalet)
        Me.PanelControl5.Controls.Add(Me.BTipoPalet)
        Me.PanelControl5.Controls.Add(Me.TTipoPalet)
        Me.PanelControl5.Controls.Add(Me.LabelControl2)
        Me.PanelControl5.Controls.Add(Me.BMenos)
        Me.PanelControl5.Controls.Add(Me.BMas)
        Me.PanelControl5.Controls.Add(Me.TNumeroPalets)
        Me.PanelControl5.Controls.Add(Me.LabelControl1)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl5.Location = New System.Drawing.Point(0, 267)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(595, 125)
        Me.PanelControl5.TabIndex = 17
        '
        'TPesoBruto
        '
        Me.TPesoBruto.EditValue = "0"
        Me.TPesoBruto.Location = New System.Drawing.Point(457, 79)
        Me.TPesoBruto.Name = "TPesoBruto"
        Me.TPesoBruto.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPesoBruto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TPesoBruto.Properties.Appearance.Options.UseBackColor = True
        Me.TPesoBruto.Properties.Appearance.Options.UseFont = True
        Me.TPesoBruto.Properties.Appearance.Options.UseTextOptions = True
        Me.TPesoBruto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TPesoBruto.Properties.ReadOnly = True
        Me.TPesoBruto.Size = New System.Drawing.Size(118, 36)
        Me.TPesoBruto.TabIndex = 16
        Me.TPesoBruto.Visible = False
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(294, 90)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(157, 16)
        Me.LabelControl8.TabIndex = 15
        Me.LabelControl8.Text = "PESO BRUTO CALCULADO"
        Me.LabelControl8.Visible = False
        '
        'TPesoNeto
        '
        Me.TPesoNeto.EditValue = "0"
        Me.TPesoNeto.Location = New System.Drawing.Point(145, 79)
        Me.TPesoNeto.Name = "TPesoNeto"
        Me.TPesoNeto.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPesoNeto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TPesoNeto.Properties.Appearance.Options.UseBackColor = True
        Me.TPesoNeto.Properties.Appearance.Options.UseFont = True
        Me.TPesoNeto.Properties.Appearance.Options.UseTextOptions = True
        Me.TPesoNeto.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TPesoNeto.Properties.ReadOnly = True
        Me.TPesoNeto.Size = New System.Drawing.Size(111, 36)
        Me.TPesoNeto.TabIndex = 14
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(17, 90)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(111, 16)
        Me.LabelControl7.TabIndex = 13
        Me.LabelControl7.Text = "PESO NETO TOTAL"
        '
        'ChVerPantallaPesoBruto
        '
        Me.ChVerPantallaPesoBruto.Location = New System.Drawing.Point(17, 53)
        Me.ChVerPantallaPesoBruto.Name = "ChVerPantallaPesoBruto"
        Me.ChVerPantallaPesoBruto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ChVerPantallaPesoBruto.Properties.Appearance.Options.UseFont = True
        Me.ChVerPantallaPesoBruto.Properties.Caption = "Mostrar la pantalla de ASIGNAR PESO BRUTO TOTAL (sino se asignará el teórico)"
        Me.ChVerPantallaPesoBruto.Size = New System.Drawing.Size(558, 20)
        Me.ChVerPantallaPesoBruto.TabIndex = 12
        '
        'LTaraPalet
        '
        Me.LTaraPalet.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LTaraPalet.Appearance.Options.UseFont = True
        Me.LTaraPalet.Location = New System.Drawing.Point(506, 31)
        Me.LTaraPalet.Name = "LTaraPalet"
        Me.LTaraPalet.Size = New System.Drawing.Size(12, 16)
        Me.LTaraPalet.TabIndex = 11
        Me.LTaraPalet.Text = "..."
        '
        'LNombreTipoPalet
        '
        Me.LNombreTipoPalet.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LNombreTipoPalet.Appearance.Options.UseFont = True
        Me.LNombreTipoPalet.Location = New System.Drawing.Point(506, 8)
        Me.LNombreTipoPalet.Name = "LNombreTipoPalet"
        Me.LNombreTipoPalet.Size = New System.Drawing.Size(12, 16)
        Me.LNombreTipoPalet.TabIndex = 10
        Me.LNombreTipoPalet.Text = "..."
        '
        'BTipoPalet
        '
        Me.BTipoPalet.ImageOptions.SvgImage = My.Resources.Resources.actions_zoom
        Me.BTipoPalet.Location = New System.Drawing.Point(460, 10)
        Me.BTipoPalet.Name = "BTipoPalet"
        Me.BTipoPalet.Size = New System.Drawing.Size(40, 36)
        Me.BTipoPalet.TabIndex = 9
        '
        'TTipoPalet
        '
        Me.TTipoPalet.EditValue = ""
        Me.TTipoPalet.Enabled = False
        Me.TTipoPalet.Location = New System.Drawing.Point(361, 10)
        Me.TTipoPalet.Name = "TTipoPalet"
        Me.TTipoPalet.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TTipoPalet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TTipoPalet.Properties.Appearance.Options.UseBackColor = True
        Me.TTipoPalet.Properties.Appearance.Options.UseFont = True
        Me.TTipoPalet.Properties.Appearance.Options.UseTextOptions = True
        Me.TTipoPalet.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TTipoPalet.Size = New System.Drawing.Size(97, 36)
        Me.TTipoPalet.TabIndex = 8
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(274, 20)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(73, 16)
        Me.LabelControl2.TabIndex = 7
        Me.LabelControl2.Text = "TIPO PALET"
        '
        'BMenos
        '
        Me.BMenos.ImageOptions.SvgImage = My.Resources.Resources.actions_remove
        Me.BMenos.Location = New System.Drawing.Point(95, 10)
        Me.BMenos.Name = "BMenos"
        Me.BMenos.Size = New System.Drawing.Size(40, 36)
        Me.BMenos.TabIndex = 6
        '
        'BMas
        '
        Me.BMas.ImageOptions.SvgImage = My.Resources.Resources.actions_add
        Me.BMas.Location = New System.Drawing.Point(216, 10)
        Me.BMas.Name = "BMas"
        Me.BMas.Size = New System.Drawing.Size(40, 36)
        Me.BMas.TabIndex = 5
        '
        'TNumeroPalets
        '
        Me.TNumeroPalets.EditValue = "1"
        Me.TNumeroPalets.Enabled = False
        Me.TNumeroPalets.Location = New System.Drawing.Point(138, 10)
        Me.TNumeroPalets.Name = "TNumeroPalets"
        Me.TNumeroPalets.Properties.Appearance.BackColor = System.Drawing.Color.White
        Me.TNumeroPalets.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TNumeroPalets.Properties.Appearance.Options.UseBackColor = True
        Me.TNumeroPalets.Properties.Appearance.Options.UseFont = True
        Me.TNumeroPalets.Properties.Appearance.Options.UseTextOptions = True
        Me.TNumeroPalets.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.TNumeroPalets.Size = New System.Drawing.Size(75, 36)
        Me.TNumeroPalets.TabIndex = 4
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(17, 20)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(66, 16)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "Nº PALETS"
        Me.LabelControl1.ToolTip = "Indique el nº de palets físicos colocados para la sujección de la agrupación. Nor" & _
    "malmente 1."
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.BGrabar)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl4.Location = New System.Drawing.Point(0, 392)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Padding = New System.Windows.Forms.Padding(4)
        Me.PanelControl4.Size = New System.Drawing.Size(595, 95)
        Me.PanelControl4.TabIndex = 2
        '
        'BGrabar
        '
        Me.BGrabar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.BGrabar.Appearance.Options.UseFont = True
        Me.BGrabar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BGrabar.ImageOptions.Image = CType(resources.GetObject("BGrabar.ImageOptions.Image"), System.Drawing.Image)
        Me.BGrabar.Location = New System.Drawing.Point(6, 6)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(583, 83)
        Me.BGrabar.TabIndex = 101
        Me.BGrabar.Text = "(F3)  GRABAR Y ETIQUETAR"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.XtraTabControl1.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.Location = New System.Drawing.Point(4, 140)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPagePrincipal
        Me.XtraTabControl1.Size = New System.Drawing.Size(1140, 526)
        Me.XtraTabControl1.TabIndex = 14
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPagePrincipal, Me.XtraTabPageSetup, Me.XtraTabPageLog})
        '
        'XtraTabPagePrincipal
        '
        Me.XtraTabPagePrincipal.Controls.Add(Me.SplitC)
        Me.XtraTabPagePrincipal.Name = "XtraTabPagePrincipal"
        Me.XtraTabPagePrincipal.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPagePrincipal.Size = New System.Drawing.Size(1138, 495)
        Me.XtraTabPagePrincipal.Text = "Principal"
        '
        'XtraTabPageSetup
        '
        Me.XtraTabPageSetup.Controls.Add(Me.GrEventos)
        Me.XtraTabPageSetup.Controls.Add(Me.GrParametros)
        Me.XtraTabPageSetup.Controls.Add(Me.GroupControl2)
        Me.XtraTabPageSetup.Controls.Add(Me.GrPaletsMonoLote)
        Me.XtraTabPageSetup.Name = "XtraTabPageSetup"
        Me.XtraTabPageSetup.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageSetup.Size = New System.Drawing.Size(1138, 495)
        Me.XtraTabPageSetup.Text = "Configuración"
        '
        'GrEventos
        '
        Me.GrEventos.Controls.Add(Me.TEventoUbicaSoloUnReg)
        Me.GrEventos.Controls.Add(Me.LabelControl20)
        Me.GrEventos.Controls.Add(Me.LabelControl19)
        Me.GrEventos.Controls.Add(Me.LabelControl26)
        Me.GrEventos.Controls.Add(Me.LabelControl28)
        Me.GrEventos.Location = New System.Drawing.Point(546, 24)
        Me.GrEventos.Name = "GrEventos"
        Me.GrEventos.Size = New System.Drawing.Size(503, 100)
        Me.GrEventos.TabIndex = 105
        Me.GrEventos.Text = "EVENTOS"
        '
        'TEventoUbicaSoloUnReg
        '
        Me.TEventoUbicaSoloUnReg.Location = New System.Drawing.Point(313, 50)
        Me.TEventoUbicaSoloUnReg.Name = "TEventoUbicaSoloUnReg"
        Me.TEventoUbicaSoloUnReg.Properties.ReadOnly = True
        Me.TEventoUbicaSoloUnReg.Size = New System.Drawing.Size(79, 20)
        Me.TEventoUbicaSoloUnReg.TabIndex = 11
        '
        'LabelControl20
        '
        Me.LabelControl20.Location = New System.Drawing.Point(135, 53)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(172, 13)
        Me.LabelControl20.TabIndex = 10
        Me.LabelControl20.Text = "Parámetro:  EventoUbicaSoloUnReg"
        '
        'LabelControl19
        '
        Me.LabelControl19.Location = New System.Drawing.Point(21, 53)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(108, 13)
        Me.LabelControl19.TabIndex = 9
        Me.LabelControl19.Text = "Palet - UbicaDespues: "
        '
        'LabelControl26
        '
        Me.LabelControl26.Location = New System.Drawing.Point(21, 76)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(325, 13)
        Me.LabelControl26.TabIndex = 8
        Me.LabelControl26.Text = "Elem - PaletDespues: Se ejecuta una vez por cada registro del palet"
        '
        'LabelControl28
        '
        Me.LabelControl28.Location = New System.Drawing.Point(21, 30)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(434, 13)
        Me.LabelControl28.TabIndex = 4
        Me.LabelControl28.Text = "Palet - UbicaAntes: Se ejecuta una vez por cada palet, con un registro cualquiera " & _
    "del palet"
        '
        'GrParametros
        '
        Me.GrParametros.Controls.Add(Me.LabelControl17)
        Me.GrParametros.Controls.Add(Me.TMecaPlantillaPalet)
        Me.GrParametros.Controls.Add(Me.LabelControl18)
        Me.GrParametros.Controls.Add(Me.LabelControl15)
        Me.GrParametros.Controls.Add(Me.TFmtImprPalet)
        Me.GrParametros.Controls.Add(Me.LabelControl16)
        Me.GrParametros.Controls.Add(Me.LabelControl11)
        Me.GrParametros.Controls.Add(Me.TEtiPaleNuevoProceso)
        Me.GrParametros.Controls.Add(Me.LabelControl14)
        Me.GrParametros.Controls.Add(Me.LabelControl12)
        Me.GrParametros.Controls.Add(Me.TPaletPedirPesoBruto)
        Me.GrParametros.Controls.Add(Me.LabelControl13)
        Me.GrParametros.Controls.Add(Me.LabelControl10)
        Me.GrParametros.Controls.Add(Me.TNuevoPaleUbicacion)
        Me.GrParametros.Controls.Add(Me.LabelControl9)
        Me.GrParametros.Location = New System.Drawing.Point(20, 236)
        Me.GrParametros.Name = "GrParametros"
        Me.GrParametros.Size = New System.Drawing.Size(1029, 169)
        Me.GrParametros.TabIndex = 104
        Me.GrParametros.Text = "PARAMETROS"
        '
        'LabelControl17
        '
        Me.LabelControl17.Location = New System.Drawing.Point(418, 143)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(521, 13)
        Me.LabelControl17.TabIndex = 19
        Me.LabelControl17.Text = "Plantilla de StrGeneradorArchivos para registrar la entrada del palet en Mecalux " & _
    " (EL.COD_PALET='xx....xx')"
        '
        'TMecaPlantillaPalet
        '
        Me.TMecaPlantillaPalet.Location = New System.Drawing.Point(130, 140)
        Me.TMecaPlantillaPalet.Name = "TMecaPlantillaPalet"
        Me.TMecaPlantillaPalet.Properties.ReadOnly = True
        Me.TMecaPlantillaPalet.Size = New System.Drawing.Size(272, 20)
        Me.TMecaPlantillaPalet.TabIndex = 18
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(21, 143)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(85, 13)
        Me.LabelControl18.TabIndex = 17
        Me.LabelControl18.Text = "MecaPlantillaPalet"
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(418, 117)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(453, 13)
        Me.LabelControl15.TabIndex = 16
        Me.LabelControl15.Text = "Además de la etiqueta saca el report, con la condición: PT.COD_PALET='xxxxxxxxxxx" & _
    "xxxxxx'"
        '
        'TFmtImprPalet
        '
        Me.TFmtImprPalet.Location = New System.Drawing.Point(130, 114)
        Me.TFmtImprPalet.Name = "TFmtImprPalet"
        Me.TFmtImprPalet.Properties.ReadOnly = True
        Me.TFmtImprPalet.Size = New System.Drawing.Size(272, 20)
        Me.TFmtImprPalet.TabIndex = 15
        '
        'LabelControl16
        '
        Me.LabelControl16.Location = New System.Drawing.Point(21, 117)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl16.TabIndex = 14
        Me.LabelControl16.Text = "FmtImprPalet"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(418, 91)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(405, 13)
        Me.LabelControl11.TabIndex = 13
        Me.LabelControl11.Text = "0: Recomendado.    1: Se genera una nueva instancia de STR para etiquetar el p" & _
    "alet"
        '
        'TEtiPaleNuevoProceso
        '
        Me.TEtiPaleNuevoProceso.Location = New System.Drawing.Point(130, 88)
        Me.TEtiPaleNuevoProceso.Name = "TEtiPaleNuevoProceso"
        Me.TEtiPaleNuevoProceso.Properties.ReadOnly = True
        Me.TEtiPaleNuevoProceso.Size = New System.Drawing.Size(272, 20)
        Me.TEtiPaleNuevoProceso.TabIndex = 12
        '
        'LabelControl14
        '
        Me.LabelControl14.Location = New System.Drawing.Point(21, 91)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(101, 13)
        Me.LabelControl14.TabIndex = 11
        Me.LabelControl14.Text = "EtiPaleNuevoProceso"
        '
        'LabelControl12
        '
        Me.LabelControl12.Location = New System.Drawing.Point(418, 65)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(376, 13)
        Me.LabelControl12.TabIndex = 10
        Me.LabelControl12.Text = "1: Activa por defecto el check para mostrar la pantalla de peso bruto al grabar"
        '
        'TPaletPedirPesoBruto
        '
        Me.TPaletPedirPesoBruto.Location = New System.Drawing.Point(130, 62)
        Me.TPaletPedirPesoBruto.Name = "TPaletPedirPesoBruto"
        Me.TPaletPedirPesoBruto.Properties.ReadOnly = True
        Me.TPaletPedirPesoBruto.Size = New System.Drawing.Size(272, 20)
        Me.TPaletPedirPesoBruto.TabIndex = 9
        '
        'LabelControl13
        '
        Me.LabelControl13.Location = New System.Drawing.Point(21, 65)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl13.TabIndex = 8
        Me.LabelControl13.Text = "Palet_PedirPesoBruto"
        '
        'LabelControl10
        '
        Me.LabelControl10.Location = New System.Drawing.Point(418, 39)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(201, 13)
        Me.LabelControl10.TabIndex = 6
        Me.LabelControl10.Text = "Ubicacion que se asigna al palet generado"
        '
        'TNuevoPaleUbicacion
        '
        Me.TNuevoPaleUbicacion.Location = New System.Drawing.Point(130, 36)
        Me.TNuevoPaleUbicacion.Name = "TNuevoPaleUbicacion"
        Me.TNuevoPaleUbicacion.Properties.ReadOnly = True
        Me.TNuevoPaleUbicacion.Size = New System.Drawing.Size(272, 20)
        Me.TNuevoPaleUbicacion.TabIndex = 5
        '
        'LabelControl9
        '
        Me.LabelControl9.Location = New System.Drawing.Point(21, 39)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(96, 13)
        Me.LabelControl9.TabIndex = 4
        Me.LabelControl9.Text = "NuevoPaleUbicacion"
        '
        'GroupControl2
        '
        Me.GroupControl2.Controls.Add(Me.StrEtiMulti)
        Me.GroupControl2.Location = New System.Drawing.Point(20, 130)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(509, 100)
        Me.GroupControl2.TabIndex = 103
        Me.GroupControl2.Text = "PALETS MULTI-REFERENCIA   o   MULTI-LOTE"
        Me.GroupControl2.Visible = False
        '
        'StrEtiMulti
        '
        Me.StrEtiMulti.Caption = "Etiqueta"
        Me.StrEtiMulti.CodigoEtiqueta = "..."
        Me.StrEtiMulti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrEtiMulti.Etiquetadora = 0
        Me.StrEtiMulti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrEtiMulti.Location = New System.Drawing.Point(2, 23)
        Me.StrEtiMulti.MinimumSize = New System.Drawing.Size(245, 38)
        Me.StrEtiMulti.Name = "StrEtiMulti"
        Me.StrEtiMulti.Size = New System.Drawing.Size(505, 75)
        Me.StrEtiMulti.TabIndex = 101
        '
        'GrPaletsMonoLote
        '
        Me.GrPaletsMonoLote.Controls.Add(Me.StrEti)
        Me.GrPaletsMonoLote.Location = New System.Drawing.Point(20, 24)
        Me.GrPaletsMonoLote.Name = "GrPaletsMonoLote"
        Me.GrPaletsMonoLote.Size = New System.Drawing.Size(509, 100)
        Me.GrPaletsMonoLote.TabIndex = 102
        Me.GrPaletsMonoLote.Text = "PALETS"
        '
        'StrEti
        '
        Me.StrEti.Caption = "Etiqueta"
        Me.StrEti.CodigoEtiqueta = "..."
        Me.StrEti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrEti.Etiquetadora = 0
        Me.StrEti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrEti.Location = New System.Drawing.Point(2, 23)
        Me.StrEti.MinimumSize = New System.Drawing.Size(245, 38)
        Me.StrEti.Name = "StrEti"
        Me.StrEti.Size = New System.Drawing.Size(505, 75)
        Me.StrEti.TabIndex = 101
        '
        'XtraTabPageLog
        '
        Me.XtraTabPageLog.Controls.Add(Me.ListLog)
        Me.XtraTabPageLog.Name = "XtraTabPageLog"
        Me.XtraTabPageLog.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageLog.Size = New System.Drawing.Size(1138, 495)
        Me.XtraTabPageLog.Text = "Log"
        '
        'ListLog
        '
        Me.ListLog.Appearance.Font = New System.Drawing.Font("Courier New", 12.0!)
        Me.ListLog.Appearance.Options.UseFont = True
        Me.ListLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListLog.Location = New System.Drawing.Point(4, 4)
        Me.ListLog.Name = "ListLog"
        Me.ListLog.Size = New System.Drawing.Size(1130, 487)
        Me.ListLog.TabIndex = 0
        '
        'FrmAgruparPalets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1148, 670)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FrmAgruparPalets"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "Agrupación de PALETS"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.TNErrores.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNCajas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNLecturas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.TL_Origen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.TPesoBruto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPesoNeto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVerPantallaPesoBruto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNumeroPalets.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPagePrincipal.ResumeLayout(False)
        Me.XtraTabPageSetup.ResumeLayout(False)
        CType(Me.GrEventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrEventos.ResumeLayout(False)
        Me.GrEventos.PerformLayout()
        CType(Me.TEventoUbicaSoloUnReg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrParametros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrParametros.ResumeLayout(False)
        Me.GrParametros.PerformLayout()
        CType(Me.TMecaPlantillaPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFmtImprPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TEtiPaleNuevoProceso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPaletPedirPesoBruto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNuevoPaleUbicacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        CType(Me.GrPaletsMonoLote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrPaletsMonoLote.ResumeLayout(False)
        Me.XtraTabPageLog.ResumeLayout(False)
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TID As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SplitC As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BGrabar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TL_Origen As DevExpress.XtraTreeList.TreeList
    Friend WithEvents GridResumen As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView5 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BCancelar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TNCajas As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TNLecturas As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPagePrincipal As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageSetup As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents StrEti As StrEtiquetado
    Friend WithEvents XtraTabPageLog As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents ListLog As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents BAyuda As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BQuitarPalet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TNErrores As DevExpress.XtraEditors.TextEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents StrEtiMulti As StrEtiquetado
    Friend WithEvents GrPaletsMonoLote As DevExpress.XtraEditors.GroupControl
    Friend WithEvents GrParametros As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl5 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TNumeroPalets As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BMas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BMenos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BTipoPalet As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TTipoPalet As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNombreTipoPalet As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTaraPalet As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChVerPantallaPesoBruto As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents TPesoBruto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPesoNeto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TNuevoPaleUbicacion As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPaletPedirPesoBruto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TEtiPaleNuevoProceso As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFmtImprPalet As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl16 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl17 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TMecaPlantillaPalet As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrEventos As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LabelControl26 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TEventoUbicaSoloUnReg As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
End Class
