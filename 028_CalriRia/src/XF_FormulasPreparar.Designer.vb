Partial Class XF_FormulasPreparar
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_FormulasPreparar))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BCerrarRepetir = New DevExpress.XtraEditors.SimpleButton()
        Me.LCoef = New DevExpress.XtraEditors.LabelControl()
        Me.BRefrescar = New DevExpress.XtraEditors.SimpleButton()
        Me.BComenzar = New DevExpress.XtraEditors.SimpleButton()
        Me.LUdPreparar = New DevExpress.XtraEditors.LabelControl()
        Me.TCantidadPreparar = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.LFormulaNombre = New DevExpress.XtraEditors.LabelControl()
        Me.LFormulaCodigo = New DevExpress.XtraEditors.LabelControl()
        Me.LFormula = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LSerie = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LLote = New DevExpress.XtraEditors.LabelControl()
        Me.LCodigoPreparado = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageMP = New DevExpress.XtraTab.XtraTabPage()
        Me.GridMP = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopMP = New DevExpress.XtraEditors.PanelControl()
        Me.PanelPesoMP = New DevExpress.XtraEditors.PanelControl()
        Me.ChAcumularPesosMP = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.BTaraMP = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TTaraMP = New DevExpress.XtraEditors.TextEdit()
        Me.LNetoMP = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.BTaraCeroMP = New DevExpress.XtraEditors.SimpleButton()
        Me.TBrutoMP = New DevExpress.XtraEditors.TextEdit()
        Me.BBrutoMP = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LCodUbicacionEspecias = New DevExpress.XtraEditors.LabelControl()
        Me.ChAlmacenEspecias = New DevExpress.XtraEditors.CheckEdit()
        Me.XtraTabMP = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageMpPorId = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LUdIniMP = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LPesoNetoIniMP = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreArticuloMP = New DevExpress.XtraEditors.LabelControl()
        Me.TIdMP = New DevExpress.XtraEditors.TextEdit()
        Me.LInfoMP = New DevExpress.XtraEditors.LabelControl()
        Me.LIdMP = New DevExpress.XtraEditors.LabelControl()
        Me.LArticuloMP = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageMpPorFifo = New DevExpress.XtraTab.XtraTabPage()
        Me.GridFifo = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.BRegistrarMP = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPagePT = New DevExpress.XtraTab.XtraTabPage()
        Me.GridPT = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopPT = New DevExpress.XtraEditors.PanelControl()
        Me.PanelPesoPT = New DevExpress.XtraEditors.PanelControl()
        Me.ChAcumularPesosPT = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.BTaraPT = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TTaraPT = New DevExpress.XtraEditors.TextEdit()
        Me.LNetoPT = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.BTaraCeroPT = New DevExpress.XtraEditors.SimpleButton()
        Me.TBrutoPT = New DevExpress.XtraEditors.TextEdit()
        Me.BBrutoPT = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.LBolsa = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.BGenerarPT = New DevExpress.XtraEditors.SimpleButton()
        Me.CoArticuloPT = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageConfiguracion = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelEtiquetas = New DevExpress.XtraEditors.PanelControl()
        Me.ChPreguntarNumeroEtiquetas = New System.Windows.Forms.CheckBox()
        Me.PanelVisor = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LPesoRecibido = New System.Windows.Forms.Label()
        Me.LLNeto = New System.Windows.Forms.Label()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.CoTara = New System.Windows.Forms.ComboBox()
        Me.LLTara = New System.Windows.Forms.Label()
        Me.BPesoBruto = New System.Windows.Forms.Button()
        Me.CoBasculas = New System.Windows.Forms.ComboBox()
        Me.lkg = New System.Windows.Forms.Label()
        Me.TPesoBruto = New System.Windows.Forms.TextBox()
        Me.StrEtiquetado1 = New StrEtiquetado()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TCantidadPreparar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageMP.SuspendLayout()
        CType(Me.GridMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopMP.SuspendLayout()
        CType(Me.PanelPesoMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPesoMP.SuspendLayout()
        CType(Me.ChAcumularPesosMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBrutoMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChAlmacenEspecias.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabMP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabMP.SuspendLayout()
        Me.XtraTabPageMpPorId.SuspendLayout()
        CType(Me.TIdMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageMpPorFifo.SuspendLayout()
        CType(Me.GridFifo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPagePT.SuspendLayout()
        CType(Me.GridPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopPT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopPT.SuspendLayout()
        CType(Me.PanelPesoPT, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPesoPT.SuspendLayout()
        CType(Me.ChAcumularPesosPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TBrutoPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoArticuloPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageConfiguracion.SuspendLayout()
        CType(Me.PanelEtiquetas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEtiquetas.SuspendLayout()
        Me.PanelVisor.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BCerrarRepetir)
        Me.PanelTop.Controls.Add(Me.LCoef)
        Me.PanelTop.Controls.Add(Me.BRefrescar)
        Me.PanelTop.Controls.Add(Me.BComenzar)
        Me.PanelTop.Controls.Add(Me.LUdPreparar)
        Me.PanelTop.Controls.Add(Me.TCantidadPreparar)
        Me.PanelTop.Controls.Add(Me.LabelControl1)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.LFormulaNombre)
        Me.PanelTop.Controls.Add(Me.LFormulaCodigo)
        Me.PanelTop.Controls.Add(Me.LFormula)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(3, 3)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1002, 75)
        Me.PanelTop.TabIndex = 0
        '
        'BCerrarRepetir
        '
        Me.BCerrarRepetir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrarRepetir.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BCerrarRepetir.Appearance.Options.UseFont = True
        Me.BCerrarRepetir.ImageOptions.Image = CType(resources.GetObject("BCerrarRepetir.ImageOptions.Image"), System.Drawing.Image)
        Me.BCerrarRepetir.Location = New System.Drawing.Point(713, 12)
        Me.BCerrarRepetir.Name = "BCerrarRepetir"
        Me.BCerrarRepetir.Size = New System.Drawing.Size(138, 47)
        Me.BCerrarRepetir.TabIndex = 17
        Me.BCerrarRepetir.Text = "Cerrar y repetir"
        '
        'LCoef
        '
        Me.LCoef.Appearance.ForeColor = System.Drawing.Color.Silver
        Me.LCoef.Appearance.Options.UseForeColor = True
        Me.LCoef.Location = New System.Drawing.Point(597, 45)
        Me.LCoef.Name = "LCoef"
        Me.LCoef.Size = New System.Drawing.Size(12, 13)
        Me.LCoef.TabIndex = 16
        Me.LCoef.Text = "..."
        '
        'BRefrescar
        '
        Me.BRefrescar.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Bold)
        Me.BRefrescar.Appearance.Options.UseFont = True
        Me.BRefrescar.ImageOptions.Image = CType(resources.GetObject("BRefrescar.ImageOptions.Image"), System.Drawing.Image)
        Me.BRefrescar.ImageOptions.ImageToTextAlignment = DevExpress.XtraEditors.ImageAlignToText.LeftCenter
        Me.BRefrescar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BRefrescar.Location = New System.Drawing.Point(10, 13)
        Me.BRefrescar.Name = "BRefrescar"
        Me.BRefrescar.Size = New System.Drawing.Size(57, 48)
        Me.BRefrescar.TabIndex = 15
        '
        'BComenzar
        '
        Me.BComenzar.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BComenzar.Appearance.Options.UseFont = True
        Me.BComenzar.ImageOptions.Image = CType(resources.GetObject("BComenzar.ImageOptions.Image"), System.Drawing.Image)
        Me.BComenzar.Location = New System.Drawing.Point(386, 36)
        Me.BComenzar.Name = "BComenzar"
        Me.BComenzar.Size = New System.Drawing.Size(205, 31)
        Me.BComenzar.TabIndex = 8
        Me.BComenzar.Text = "(F3) Comenzar preparación"
        '
        'LUdPreparar
        '
        Me.LUdPreparar.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LUdPreparar.Appearance.Options.UseFont = True
        Me.LUdPreparar.Location = New System.Drawing.Point(347, 47)
        Me.LUdPreparar.Name = "LUdPreparar"
        Me.LUdPreparar.Size = New System.Drawing.Size(15, 13)
        Me.LUdPreparar.TabIndex = 5
        Me.LUdPreparar.Text = "Ud"
        '
        'TCantidadPreparar
        '
        Me.TCantidadPreparar.Location = New System.Drawing.Point(241, 39)
        Me.TCantidadPreparar.Name = "TCantidadPreparar"
        Me.TCantidadPreparar.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCantidadPreparar.Properties.Appearance.Options.UseFont = True
        Me.TCantidadPreparar.Size = New System.Drawing.Size(100, 26)
        Me.TCantidadPreparar.TabIndex = 3
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(85, 47)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(133, 13)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "CANTIDAD A PREPARAR"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.ImageOptions.Image = CType(resources.GetObject("BCerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCerrar.Location = New System.Drawing.Point(857, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(133, 47)
        Me.BCerrar.TabIndex = 3
        Me.BCerrar.Text = "(F11) Finalizar"
        '
        'LFormulaNombre
        '
        Me.LFormulaNombre.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LFormulaNombre.Appearance.Options.UseFont = True
        Me.LFormulaNombre.Location = New System.Drawing.Point(287, 13)
        Me.LFormulaNombre.Name = "LFormulaNombre"
        Me.LFormulaNombre.Size = New System.Drawing.Size(54, 13)
        Me.LFormulaNombre.TabIndex = 3
        Me.LFormulaNombre.Text = "(Nombre)"
        '
        'LFormulaCodigo
        '
        Me.LFormulaCodigo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LFormulaCodigo.Appearance.Options.UseFont = True
        Me.LFormulaCodigo.Location = New System.Drawing.Point(153, 13)
        Me.LFormulaCodigo.Name = "LFormulaCodigo"
        Me.LFormulaCodigo.Size = New System.Drawing.Size(48, 13)
        Me.LFormulaCodigo.TabIndex = 2
        Me.LFormulaCodigo.Text = "(Código)"
        '
        'LFormula
        '
        Me.LFormula.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LFormula.Appearance.Options.UseFont = True
        Me.LFormula.Location = New System.Drawing.Point(85, 13)
        Me.LFormula.Name = "LFormula"
        Me.LFormula.Size = New System.Drawing.Size(55, 13)
        Me.LFormula.TabIndex = 1
        Me.LFormula.Text = "FORMULA"
        '
        'PanelControl1
        '
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(3, 78)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1002, 10)
        Me.PanelControl1.TabIndex = 1
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LInfoCom)
        Me.PanelControl2.Controls.Add(Me.LabelControl12)
        Me.PanelControl2.Controls.Add(Me.LSerie)
        Me.PanelControl2.Controls.Add(Me.LabelControl13)
        Me.PanelControl2.Controls.Add(Me.LLote)
        Me.PanelControl2.Controls.Add(Me.LCodigoPreparado)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl2.Location = New System.Drawing.Point(3, 709)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(1002, 49)
        Me.PanelControl2.TabIndex = 2
        '
        'LInfoCom
        '
        Me.LInfoCom.AutoSize = True
        Me.LInfoCom.Location = New System.Drawing.Point(641, 22)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.Size = New System.Drawing.Size(31, 13)
        Me.LInfoCom.TabIndex = 11
        Me.LInfoCom.Text = "____"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(270, 18)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(32, 13)
        Me.LabelControl12.TabIndex = 10
        Me.LabelControl12.Text = "SERIE"
        '
        'LSerie
        '
        Me.LSerie.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LSerie.Appearance.Options.UseFont = True
        Me.LSerie.Location = New System.Drawing.Point(311, 17)
        Me.LSerie.Name = "LSerie"
        Me.LSerie.Size = New System.Drawing.Size(41, 19)
        Me.LSerie.TabIndex = 9
        Me.LSerie.Text = "____"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(405, 18)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(43, 13)
        Me.LabelControl13.TabIndex = 8
        Me.LabelControl13.Text = "LOTE Nº"
        '
        'LLote
        '
        Me.LLote.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LLote.Appearance.Options.UseFont = True
        Me.LLote.Location = New System.Drawing.Point(454, 17)
        Me.LLote.Name = "LLote"
        Me.LLote.Size = New System.Drawing.Size(41, 19)
        Me.LLote.TabIndex = 7
        Me.LLote.Text = "____"
        '
        'LCodigoPreparado
        '
        Me.LCodigoPreparado.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LCodigoPreparado.Appearance.Options.UseFont = True
        Me.LCodigoPreparado.Location = New System.Drawing.Point(119, 17)
        Me.LCodigoPreparado.Name = "LCodigoPreparado"
        Me.LCodigoPreparado.Size = New System.Drawing.Size(41, 19)
        Me.LCodigoPreparado.TabIndex = 6
        Me.LCodigoPreparado.Text = "____"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(22, 18)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(84, 13)
        Me.LabelControl3.TabIndex = 5
        Me.LabelControl3.Text = "PREPARADO Nº"
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(3, 88)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageMP
        Me.XtraTabC.Size = New System.Drawing.Size(1002, 621)
        Me.XtraTabC.TabIndex = 3
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageMP, Me.XtraTabPagePT, Me.XtraTabPageConfiguracion})
        Me.XtraTabC.Visible = False
        '
        'XtraTabPageMP
        '
        Me.XtraTabPageMP.Controls.Add(Me.GridMP)
        Me.XtraTabPageMP.Controls.Add(Me.PanelTopMP)
        Me.XtraTabPageMP.Name = "XtraTabPageMP"
        Me.XtraTabPageMP.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageMP.Size = New System.Drawing.Size(996, 593)
        Me.XtraTabPageMP.Text = "REGISTRO CONSUMOS DE MATERIA PRIMA"
        '
        'GridMP
        '
        Me.GridMP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMP.Location = New System.Drawing.Point(3, 260)
        Me.GridMP.MainView = Me.GridView1
        Me.GridMP.Name = "GridMP"
        Me.GridMP.Size = New System.Drawing.Size(990, 330)
        Me.GridMP.TabIndex = 7
        Me.GridMP.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridMP
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'PanelTopMP
        '
        Me.PanelTopMP.Controls.Add(Me.PanelPesoMP)
        Me.PanelTopMP.Controls.Add(Me.LCodUbicacionEspecias)
        Me.PanelTopMP.Controls.Add(Me.ChAlmacenEspecias)
        Me.PanelTopMP.Controls.Add(Me.XtraTabMP)
        Me.PanelTopMP.Controls.Add(Me.BRegistrarMP)
        Me.PanelTopMP.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopMP.Location = New System.Drawing.Point(3, 3)
        Me.PanelTopMP.Name = "PanelTopMP"
        Me.PanelTopMP.Size = New System.Drawing.Size(990, 257)
        Me.PanelTopMP.TabIndex = 6
        '
        'PanelPesoMP
        '
        Me.PanelPesoMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPesoMP.Controls.Add(Me.ChAcumularPesosMP)
        Me.PanelPesoMP.Controls.Add(Me.LabelControl14)
        Me.PanelPesoMP.Controls.Add(Me.BTaraMP)
        Me.PanelPesoMP.Controls.Add(Me.LabelControl8)
        Me.PanelPesoMP.Controls.Add(Me.TTaraMP)
        Me.PanelPesoMP.Controls.Add(Me.LNetoMP)
        Me.PanelPesoMP.Controls.Add(Me.LabelControl6)
        Me.PanelPesoMP.Controls.Add(Me.BTaraCeroMP)
        Me.PanelPesoMP.Controls.Add(Me.TBrutoMP)
        Me.PanelPesoMP.Controls.Add(Me.BBrutoMP)
        Me.PanelPesoMP.Controls.Add(Me.LabelControl5)
        Me.PanelPesoMP.Location = New System.Drawing.Point(691, 32)
        Me.PanelPesoMP.Name = "PanelPesoMP"
        Me.PanelPesoMP.Size = New System.Drawing.Size(294, 151)
        Me.PanelPesoMP.TabIndex = 4
        '
        'ChAcumularPesosMP
        '
        Me.ChAcumularPesosMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChAcumularPesosMP.EditValue = True
        Me.ChAcumularPesosMP.Location = New System.Drawing.Point(7, 7)
        Me.ChAcumularPesosMP.Name = "ChAcumularPesosMP"
        Me.ChAcumularPesosMP.Properties.Caption = "Acumular pesos"
        Me.ChAcumularPesosMP.Size = New System.Drawing.Size(116, 19)
        Me.ChAcumularPesosMP.TabIndex = 17
        '
        'LabelControl14
        '
        Me.LabelControl14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(30, 127)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl14.TabIndex = 26
        Me.LabelControl14.Text = "Peso NETO"
        '
        'BTaraMP
        '
        Me.BTaraMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTaraMP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BTaraMP.Appearance.Options.UseFont = True
        Me.BTaraMP.ImageOptions.Image = CType(resources.GetObject("BTaraMP.ImageOptions.Image"), System.Drawing.Image)
        Me.BTaraMP.Location = New System.Drawing.Point(7, 40)
        Me.BTaraMP.Name = "BTaraMP"
        Me.BTaraMP.Size = New System.Drawing.Size(87, 36)
        Me.BTaraMP.TabIndex = 20
        Me.BTaraMP.Text = "TARA"
        '
        'LabelControl8
        '
        Me.LabelControl8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(211, 127)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl8.TabIndex = 25
        Me.LabelControl8.Text = "kg"
        '
        'TTaraMP
        '
        Me.TTaraMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTaraMP.Location = New System.Drawing.Point(106, 43)
        Me.TTaraMP.Name = "TTaraMP"
        Me.TTaraMP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TTaraMP.Properties.Appearance.Options.UseFont = True
        Me.TTaraMP.Size = New System.Drawing.Size(101, 30)
        Me.TTaraMP.TabIndex = 21
        '
        'LNetoMP
        '
        Me.LNetoMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNetoMP.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LNetoMP.Appearance.Options.UseFont = True
        Me.LNetoMP.Appearance.Options.UseTextOptions = True
        Me.LNetoMP.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LNetoMP.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNetoMP.Location = New System.Drawing.Point(106, 122)
        Me.LNetoMP.Name = "LNetoMP"
        Me.LNetoMP.Size = New System.Drawing.Size(101, 23)
        Me.LNetoMP.TabIndex = 24
        Me.LNetoMP.Text = "0.00"
        '
        'LabelControl6
        '
        Me.LabelControl6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(211, 51)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl6.TabIndex = 22
        Me.LabelControl6.Text = "kg"
        '
        'BTaraCeroMP
        '
        Me.BTaraCeroMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTaraCeroMP.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BTaraCeroMP.Appearance.Options.UseFont = True
        Me.BTaraCeroMP.ImageOptions.Image = CType(resources.GetObject("BTaraCeroMP.ImageOptions.Image"), System.Drawing.Image)
        Me.BTaraCeroMP.Location = New System.Drawing.Point(231, 40)
        Me.BTaraCeroMP.Name = "BTaraCeroMP"
        Me.BTaraCeroMP.Size = New System.Drawing.Size(56, 36)
        Me.BTaraCeroMP.TabIndex = 23
        Me.BTaraCeroMP.Text = "0"
        '
        'TBrutoMP
        '
        Me.TBrutoMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBrutoMP.Location = New System.Drawing.Point(106, 84)
        Me.TBrutoMP.Name = "TBrutoMP"
        Me.TBrutoMP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TBrutoMP.Properties.Appearance.Options.UseFont = True
        Me.TBrutoMP.Size = New System.Drawing.Size(101, 30)
        Me.TBrutoMP.TabIndex = 8
        '
        'BBrutoMP
        '
        Me.BBrutoMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBrutoMP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BBrutoMP.Appearance.Options.UseFont = True
        Me.BBrutoMP.ImageOptions.Image = CType(resources.GetObject("BBrutoMP.ImageOptions.Image"), System.Drawing.Image)
        Me.BBrutoMP.Location = New System.Drawing.Point(7, 81)
        Me.BBrutoMP.Name = "BBrutoMP"
        Me.BBrutoMP.Size = New System.Drawing.Size(87, 36)
        Me.BBrutoMP.TabIndex = 14
        Me.BBrutoMP.Text = "BRUTO"
        '
        'LabelControl5
        '
        Me.LabelControl5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(211, 92)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl5.TabIndex = 10
        Me.LabelControl5.Text = "kg"
        '
        'LCodUbicacionEspecias
        '
        Me.LCodUbicacionEspecias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCodUbicacionEspecias.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LCodUbicacionEspecias.Appearance.Options.UseFont = True
        Me.LCodUbicacionEspecias.Location = New System.Drawing.Point(915, 8)
        Me.LCodUbicacionEspecias.Name = "LCodUbicacionEspecias"
        Me.LCodUbicacionEspecias.Size = New System.Drawing.Size(48, 13)
        Me.LCodUbicacionEspecias.TabIndex = 16
        Me.LCodUbicacionEspecias.Text = "Especias"
        Me.LCodUbicacionEspecias.Visible = False
        '
        'ChAlmacenEspecias
        '
        Me.ChAlmacenEspecias.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChAlmacenEspecias.Location = New System.Drawing.Point(691, 5)
        Me.ChAlmacenEspecias.Name = "ChAlmacenEspecias"
        Me.ChAlmacenEspecias.Properties.Caption = "FIFO sólo en el almacén de especias"
        Me.ChAlmacenEspecias.Size = New System.Drawing.Size(218, 19)
        Me.ChAlmacenEspecias.TabIndex = 15
        Me.ChAlmacenEspecias.Visible = False
        '
        'XtraTabMP
        '
        Me.XtraTabMP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabMP.Location = New System.Drawing.Point(5, 5)
        Me.XtraTabMP.Name = "XtraTabMP"
        Me.XtraTabMP.SelectedTabPage = Me.XtraTabPageMpPorId
        Me.XtraTabMP.Size = New System.Drawing.Size(680, 246)
        Me.XtraTabMP.TabIndex = 13
        Me.XtraTabMP.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageMpPorId, Me.XtraTabPageMpPorFifo})
        '
        'XtraTabPageMpPorId
        '
        Me.XtraTabPageMpPorId.Controls.Add(Me.LabelControl4)
        Me.XtraTabPageMpPorId.Controls.Add(Me.LUdIniMP)
        Me.XtraTabPageMpPorId.Controls.Add(Me.LabelControl11)
        Me.XtraTabPageMpPorId.Controls.Add(Me.LPesoNetoIniMP)
        Me.XtraTabPageMpPorId.Controls.Add(Me.LNombreArticuloMP)
        Me.XtraTabPageMpPorId.Controls.Add(Me.TIdMP)
        Me.XtraTabPageMpPorId.Controls.Add(Me.LInfoMP)
        Me.XtraTabPageMpPorId.Controls.Add(Me.LIdMP)
        Me.XtraTabPageMpPorId.Controls.Add(Me.LArticuloMP)
        Me.XtraTabPageMpPorId.Name = "XtraTabPageMpPorId"
        Me.XtraTabPageMpPorId.Size = New System.Drawing.Size(674, 218)
        Me.XtraTabPageMpPorId.Text = "Registro por ID"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(505, 25)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl4.TabIndex = 17
        Me.LabelControl4.Text = "ud"
        '
        'LUdIniMP
        '
        Me.LUdIniMP.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LUdIniMP.Appearance.Options.UseFont = True
        Me.LUdIniMP.Location = New System.Drawing.Point(527, 20)
        Me.LUdIniMP.Name = "LUdIniMP"
        Me.LUdIniMP.Size = New System.Drawing.Size(12, 23)
        Me.LUdIniMP.TabIndex = 16
        Me.LUdIniMP.Text = "0"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(376, 25)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl11.TabIndex = 15
        Me.LabelControl11.Text = "kg"
        '
        'LPesoNetoIniMP
        '
        Me.LPesoNetoIniMP.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LPesoNetoIniMP.Appearance.Options.UseFont = True
        Me.LPesoNetoIniMP.Location = New System.Drawing.Point(398, 20)
        Me.LPesoNetoIniMP.Name = "LPesoNetoIniMP"
        Me.LPesoNetoIniMP.Size = New System.Drawing.Size(42, 23)
        Me.LPesoNetoIniMP.TabIndex = 14
        Me.LPesoNetoIniMP.Text = "0.00"
        '
        'LNombreArticuloMP
        '
        Me.LNombreArticuloMP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LNombreArticuloMP.Appearance.Options.UseFont = True
        Me.LNombreArticuloMP.Location = New System.Drawing.Point(127, 53)
        Me.LNombreArticuloMP.Name = "LNombreArticuloMP"
        Me.LNombreArticuloMP.Size = New System.Drawing.Size(103, 13)
        Me.LNombreArticuloMP.TabIndex = 13
        Me.LNombreArticuloMP.Text = "..NombreArtículo..."
        '
        'TIdMP
        '
        Me.TIdMP.Location = New System.Drawing.Point(45, 17)
        Me.TIdMP.Name = "TIdMP"
        Me.TIdMP.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TIdMP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!)
        Me.TIdMP.Properties.Appearance.Options.UseBackColor = True
        Me.TIdMP.Properties.Appearance.Options.UseFont = True
        Me.TIdMP.Size = New System.Drawing.Size(282, 30)
        Me.TIdMP.TabIndex = 6
        '
        'LInfoMP
        '
        Me.LInfoMP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LInfoMP.Appearance.Options.UseFont = True
        Me.LInfoMP.Location = New System.Drawing.Point(50, 72)
        Me.LInfoMP.Name = "LInfoMP"
        Me.LInfoMP.Size = New System.Drawing.Size(35, 13)
        Me.LInfoMP.TabIndex = 12
        Me.LInfoMP.Text = "..Info.."
        '
        'LIdMP
        '
        Me.LIdMP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LIdMP.Appearance.Options.UseFont = True
        Me.LIdMP.Location = New System.Drawing.Point(12, 25)
        Me.LIdMP.Name = "LIdMP"
        Me.LIdMP.Size = New System.Drawing.Size(13, 13)
        Me.LIdMP.TabIndex = 5
        Me.LIdMP.Text = "ID"
        '
        'LArticuloMP
        '
        Me.LArticuloMP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LArticuloMP.Appearance.Options.UseFont = True
        Me.LArticuloMP.Location = New System.Drawing.Point(50, 53)
        Me.LArticuloMP.Name = "LArticuloMP"
        Me.LArticuloMP.Size = New System.Drawing.Size(59, 13)
        Me.LArticuloMP.TabIndex = 11
        Me.LArticuloMP.Text = "..Artículo..."
        '
        'XtraTabPageMpPorFifo
        '
        Me.XtraTabPageMpPorFifo.Controls.Add(Me.GridFifo)
        Me.XtraTabPageMpPorFifo.Name = "XtraTabPageMpPorFifo"
        Me.XtraTabPageMpPorFifo.Size = New System.Drawing.Size(674, 218)
        Me.XtraTabPageMpPorFifo.Text = "Registro por FIFO"
        '
        'GridFifo
        '
        Me.GridFifo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFifo.Location = New System.Drawing.Point(0, 0)
        Me.GridFifo.MainView = Me.GridView3
        Me.GridFifo.Name = "GridFifo"
        Me.GridFifo.Size = New System.Drawing.Size(674, 218)
        Me.GridFifo.TabIndex = 8
        Me.GridFifo.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridFifo
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        Me.GridView3.OptionsView.ShowGroupPanel = False
        '
        'BRegistrarMP
        '
        Me.BRegistrarMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRegistrarMP.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BRegistrarMP.Appearance.Options.UseFont = True
        Me.BRegistrarMP.ImageOptions.Image = CType(resources.GetObject("BRegistrarMP.ImageOptions.Image"), System.Drawing.Image)
        Me.BRegistrarMP.Location = New System.Drawing.Point(691, 195)
        Me.BRegistrarMP.Name = "BRegistrarMP"
        Me.BRegistrarMP.Size = New System.Drawing.Size(294, 47)
        Me.BRegistrarMP.TabIndex = 7
        Me.BRegistrarMP.Text = "(F3) Registrar CONSUMO"
        '
        'XtraTabPagePT
        '
        Me.XtraTabPagePT.Controls.Add(Me.GridPT)
        Me.XtraTabPagePT.Controls.Add(Me.PanelTopPT)
        Me.XtraTabPagePT.Name = "XtraTabPagePT"
        Me.XtraTabPagePT.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPagePT.Size = New System.Drawing.Size(996, 593)
        Me.XtraTabPagePT.Text = "REGISTRO DE PRODUCTO"
        '
        'GridPT
        '
        Me.GridPT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPT.Location = New System.Drawing.Point(3, 169)
        Me.GridPT.MainView = Me.GridView2
        Me.GridPT.Name = "GridPT"
        Me.GridPT.Size = New System.Drawing.Size(990, 421)
        Me.GridPT.TabIndex = 8
        Me.GridPT.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridPT
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        '
        'PanelTopPT
        '
        Me.PanelTopPT.Controls.Add(Me.PanelPesoPT)
        Me.PanelTopPT.Controls.Add(Me.LBolsa)
        Me.PanelTopPT.Controls.Add(Me.LabelControl9)
        Me.PanelTopPT.Controls.Add(Me.BGenerarPT)
        Me.PanelTopPT.Controls.Add(Me.CoArticuloPT)
        Me.PanelTopPT.Controls.Add(Me.LabelControl2)
        Me.PanelTopPT.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopPT.Location = New System.Drawing.Point(3, 3)
        Me.PanelTopPT.Name = "PanelTopPT"
        Me.PanelTopPT.Size = New System.Drawing.Size(990, 166)
        Me.PanelTopPT.TabIndex = 7
        '
        'PanelPesoPT
        '
        Me.PanelPesoPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelPesoPT.Controls.Add(Me.ChAcumularPesosPT)
        Me.PanelPesoPT.Controls.Add(Me.LabelControl7)
        Me.PanelPesoPT.Controls.Add(Me.BTaraPT)
        Me.PanelPesoPT.Controls.Add(Me.LabelControl10)
        Me.PanelPesoPT.Controls.Add(Me.TTaraPT)
        Me.PanelPesoPT.Controls.Add(Me.LNetoPT)
        Me.PanelPesoPT.Controls.Add(Me.LabelControl16)
        Me.PanelPesoPT.Controls.Add(Me.BTaraCeroPT)
        Me.PanelPesoPT.Controls.Add(Me.TBrutoPT)
        Me.PanelPesoPT.Controls.Add(Me.BBrutoPT)
        Me.PanelPesoPT.Controls.Add(Me.LabelControl17)
        Me.PanelPesoPT.Location = New System.Drawing.Point(450, 5)
        Me.PanelPesoPT.Name = "PanelPesoPT"
        Me.PanelPesoPT.Size = New System.Drawing.Size(294, 151)
        Me.PanelPesoPT.TabIndex = 17
        '
        'ChAcumularPesosPT
        '
        Me.ChAcumularPesosPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChAcumularPesosPT.Location = New System.Drawing.Point(7, 7)
        Me.ChAcumularPesosPT.Name = "ChAcumularPesosPT"
        Me.ChAcumularPesosPT.Properties.Caption = "Acumular pesos"
        Me.ChAcumularPesosPT.Size = New System.Drawing.Size(116, 19)
        Me.ChAcumularPesosPT.TabIndex = 17
        '
        'LabelControl7
        '
        Me.LabelControl7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(30, 127)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl7.TabIndex = 26
        Me.LabelControl7.Text = "Peso NETO"
        '
        'BTaraPT
        '
        Me.BTaraPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTaraPT.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BTaraPT.Appearance.Options.UseFont = True
        Me.BTaraPT.ImageOptions.Image = CType(resources.GetObject("BTaraPT.ImageOptions.Image"), System.Drawing.Image)
        Me.BTaraPT.Location = New System.Drawing.Point(7, 40)
        Me.BTaraPT.Name = "BTaraPT"
        Me.BTaraPT.Size = New System.Drawing.Size(87, 36)
        Me.BTaraPT.TabIndex = 20
        Me.BTaraPT.Text = "TARA"
        '
        'LabelControl10
        '
        Me.LabelControl10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(211, 127)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl10.TabIndex = 25
        Me.LabelControl10.Text = "kg"
        '
        'TTaraPT
        '
        Me.TTaraPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTaraPT.Location = New System.Drawing.Point(106, 43)
        Me.TTaraPT.Name = "TTaraPT"
        Me.TTaraPT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TTaraPT.Properties.Appearance.Options.UseFont = True
        Me.TTaraPT.Size = New System.Drawing.Size(101, 30)
        Me.TTaraPT.TabIndex = 21
        '
        'LNetoPT
        '
        Me.LNetoPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNetoPT.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LNetoPT.Appearance.Options.UseFont = True
        Me.LNetoPT.Appearance.Options.UseTextOptions = True
        Me.LNetoPT.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.LNetoPT.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNetoPT.Location = New System.Drawing.Point(106, 122)
        Me.LNetoPT.Name = "LNetoPT"
        Me.LNetoPT.Size = New System.Drawing.Size(101, 23)
        Me.LNetoPT.TabIndex = 24
        Me.LNetoPT.Text = "0.00"
        '
        'LabelControl16
        '
        Me.LabelControl16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(211, 51)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl16.TabIndex = 22
        Me.LabelControl16.Text = "kg"
        '
        'BTaraCeroPT
        '
        Me.BTaraCeroPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTaraCeroPT.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BTaraCeroPT.Appearance.Options.UseFont = True
        Me.BTaraCeroPT.ImageOptions.Image = CType(resources.GetObject("BTaraCeroPT.ImageOptions.Image"), System.Drawing.Image)
        Me.BTaraCeroPT.Location = New System.Drawing.Point(231, 40)
        Me.BTaraCeroPT.Name = "BTaraCeroPT"
        Me.BTaraCeroPT.Size = New System.Drawing.Size(56, 36)
        Me.BTaraCeroPT.TabIndex = 23
        Me.BTaraCeroPT.Text = "0"
        '
        'TBrutoPT
        '
        Me.TBrutoPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBrutoPT.Location = New System.Drawing.Point(106, 84)
        Me.TBrutoPT.Name = "TBrutoPT"
        Me.TBrutoPT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.TBrutoPT.Properties.Appearance.Options.UseFont = True
        Me.TBrutoPT.Size = New System.Drawing.Size(101, 30)
        Me.TBrutoPT.TabIndex = 8
        '
        'BBrutoPT
        '
        Me.BBrutoPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BBrutoPT.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BBrutoPT.Appearance.Options.UseFont = True
        Me.BBrutoPT.ImageOptions.Image = CType(resources.GetObject("BBrutoPT.ImageOptions.Image"), System.Drawing.Image)
        Me.BBrutoPT.Location = New System.Drawing.Point(7, 81)
        Me.BBrutoPT.Name = "BBrutoPT"
        Me.BBrutoPT.Size = New System.Drawing.Size(87, 36)
        Me.BBrutoPT.TabIndex = 14
        Me.BBrutoPT.Text = "BRUTO"
        '
        'LabelControl17
        '
        Me.LabelControl17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(211, 92)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(14, 13)
        Me.LabelControl17.TabIndex = 10
        Me.LabelControl17.Text = "kg"
        '
        'LBolsa
        '
        Me.LBolsa.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.LBolsa.Appearance.Options.UseFont = True
        Me.LBolsa.Location = New System.Drawing.Point(89, 57)
        Me.LBolsa.Name = "LBolsa"
        Me.LBolsa.Size = New System.Drawing.Size(13, 24)
        Me.LBolsa.TabIndex = 16
        Me.LBolsa.Text = "1"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(16, 63)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(63, 13)
        Me.LabelControl9.TabIndex = 15
        Me.LabelControl9.Text = "Nº de bolsa"
        '
        'BGenerarPT
        '
        Me.BGenerarPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGenerarPT.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.BGenerarPT.Appearance.Options.UseFont = True
        Me.BGenerarPT.ImageOptions.Image = CType(resources.GetObject("BGenerarPT.ImageOptions.Image"), System.Drawing.Image)
        Me.BGenerarPT.Location = New System.Drawing.Point(795, 15)
        Me.BGenerarPT.Name = "BGenerarPT"
        Me.BGenerarPT.Size = New System.Drawing.Size(190, 47)
        Me.BGenerarPT.TabIndex = 14
        Me.BGenerarPT.Text = "(F3) Registrar PRODUCTO"
        '
        'CoArticuloPT
        '
        Me.CoArticuloPT.Location = New System.Drawing.Point(86, 22)
        Me.CoArticuloPT.Name = "CoArticuloPT"
        Me.CoArticuloPT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CoArticuloPT.Properties.Appearance.Options.UseFont = True
        Me.CoArticuloPT.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoArticuloPT.Size = New System.Drawing.Size(339, 26)
        Me.CoArticuloPT.TabIndex = 7
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(18, 30)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(57, 13)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "ARTICULO"
        '
        'XtraTabPageConfiguracion
        '
        Me.XtraTabPageConfiguracion.Controls.Add(Me.PanelEtiquetas)
        Me.XtraTabPageConfiguracion.Controls.Add(Me.PanelVisor)
        Me.XtraTabPageConfiguracion.Name = "XtraTabPageConfiguracion"
        Me.XtraTabPageConfiguracion.Size = New System.Drawing.Size(996, 593)
        Me.XtraTabPageConfiguracion.Text = "Configuración"
        '
        'PanelEtiquetas
        '
        Me.PanelEtiquetas.Controls.Add(Me.StrEtiquetado1)
        Me.PanelEtiquetas.Controls.Add(Me.ChPreguntarNumeroEtiquetas)
        Me.PanelEtiquetas.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEtiquetas.Location = New System.Drawing.Point(0, 155)
        Me.PanelEtiquetas.Name = "PanelEtiquetas"
        Me.PanelEtiquetas.Size = New System.Drawing.Size(996, 141)
        Me.PanelEtiquetas.TabIndex = 28
        '
        'ChPreguntarNumeroEtiquetas
        '
        Me.ChPreguntarNumeroEtiquetas.AutoSize = True
        Me.ChPreguntarNumeroEtiquetas.Checked = True
        Me.ChPreguntarNumeroEtiquetas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPreguntarNumeroEtiquetas.Location = New System.Drawing.Point(93, 108)
        Me.ChPreguntarNumeroEtiquetas.Name = "ChPreguntarNumeroEtiquetas"
        Me.ChPreguntarNumeroEtiquetas.Size = New System.Drawing.Size(151, 17)
        Me.ChPreguntarNumeroEtiquetas.TabIndex = 25
        Me.ChPreguntarNumeroEtiquetas.Text = "Preguntar nº de etiquetas"
        Me.ChPreguntarNumeroEtiquetas.UseVisualStyleBackColor = True
        Me.ChPreguntarNumeroEtiquetas.Visible = False
        '
        'PanelVisor
        '
        Me.PanelVisor.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.PanelVisor.Controls.Add(Me.Label1)
        Me.PanelVisor.Controls.Add(Me.LPesoRecibido)
        Me.PanelVisor.Controls.Add(Me.LLNeto)
        Me.PanelVisor.Controls.Add(Me.LPesoNeto)
        Me.PanelVisor.Controls.Add(Me.CoTara)
        Me.PanelVisor.Controls.Add(Me.LLTara)
        Me.PanelVisor.Controls.Add(Me.BPesoBruto)
        Me.PanelVisor.Controls.Add(Me.CoBasculas)
        Me.PanelVisor.Controls.Add(Me.lkg)
        Me.PanelVisor.Controls.Add(Me.TPesoBruto)
        Me.PanelVisor.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelVisor.Location = New System.Drawing.Point(0, 0)
        Me.PanelVisor.Name = "PanelVisor"
        Me.PanelVisor.Size = New System.Drawing.Size(996, 155)
        Me.PanelVisor.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(49, 118)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "COM1"
        '
        'LPesoRecibido
        '
        Me.LPesoRecibido.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LPesoRecibido.Location = New System.Drawing.Point(35, 121)
        Me.LPesoRecibido.Name = "LPesoRecibido"
        Me.LPesoRecibido.Size = New System.Drawing.Size(8, 8)
        Me.LPesoRecibido.TabIndex = 21
        '
        'LLNeto
        '
        Me.LLNeto.AutoSize = True
        Me.LLNeto.BackColor = System.Drawing.Color.Black
        Me.LLNeto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLNeto.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLNeto.ForeColor = System.Drawing.Color.Yellow
        Me.LLNeto.Location = New System.Drawing.Point(169, 98)
        Me.LLNeto.Name = "LLNeto"
        Me.LLNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLNeto.Size = New System.Drawing.Size(51, 17)
        Me.LLNeto.TabIndex = 29
        Me.LLNeto.Text = "NETO"
        '
        'LPesoNeto
        '
        Me.LPesoNeto.BackColor = System.Drawing.Color.Black
        Me.LPesoNeto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNeto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNeto.ForeColor = System.Drawing.Color.Lime
        Me.LPesoNeto.Location = New System.Drawing.Point(219, 89)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNeto.Size = New System.Drawing.Size(121, 34)
        Me.LPesoNeto.TabIndex = 30
        Me.LPesoNeto.Text = "13579.82"
        Me.LPesoNeto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CoTara
        '
        Me.CoTara.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CoTara.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CoTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTara.ForeColor = System.Drawing.Color.Lime
        Me.CoTara.Location = New System.Drawing.Point(224, 50)
        Me.CoTara.Name = "CoTara"
        Me.CoTara.Size = New System.Drawing.Size(116, 37)
        Me.CoTara.TabIndex = 28
        Me.CoTara.Text = "0.00"
        '
        'LLTara
        '
        Me.LLTara.AutoSize = True
        Me.LLTara.BackColor = System.Drawing.Color.Black
        Me.LLTara.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLTara.ForeColor = System.Drawing.Color.Yellow
        Me.LLTara.Location = New System.Drawing.Point(168, 60)
        Me.LLTara.Name = "LLTara"
        Me.LLTara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTara.Size = New System.Drawing.Size(49, 17)
        Me.LLTara.TabIndex = 27
        Me.LLTara.Text = "TARA"
        '
        'BPesoBruto
        '
        Me.BPesoBruto.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BPesoBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BPesoBruto.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BPesoBruto.Location = New System.Drawing.Point(35, 54)
        Me.BPesoBruto.Name = "BPesoBruto"
        Me.BPesoBruto.Size = New System.Drawing.Size(119, 62)
        Me.BPesoBruto.TabIndex = 22
        Me.BPesoBruto.Text = "Peso >"
        Me.BPesoBruto.UseVisualStyleBackColor = False
        '
        'CoBasculas
        '
        Me.CoBasculas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBasculas.DropDownWidth = 200
        Me.CoBasculas.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoBasculas.Location = New System.Drawing.Point(19, 7)
        Me.CoBasculas.Name = "CoBasculas"
        Me.CoBasculas.Size = New System.Drawing.Size(138, 24)
        Me.CoBasculas.TabIndex = 20
        '
        'lkg
        '
        Me.lkg.AutoSize = True
        Me.lkg.BackColor = System.Drawing.Color.Black
        Me.lkg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lkg.Font = New System.Drawing.Font("Microsoft Sans Serif", 40.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lkg.ForeColor = System.Drawing.Color.Red
        Me.lkg.Location = New System.Drawing.Point(374, 50)
        Me.lkg.Name = "lkg"
        Me.lkg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lkg.Size = New System.Drawing.Size(86, 63)
        Me.lkg.TabIndex = 23
        Me.lkg.Text = "kg"
        '
        'TPesoBruto
        '
        Me.TPesoBruto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPesoBruto.BackColor = System.Drawing.Color.Black
        Me.TPesoBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 60.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPesoBruto.ForeColor = System.Drawing.Color.Red
        Me.TPesoBruto.Location = New System.Drawing.Point(19, 37)
        Me.TPesoBruto.Name = "TPesoBruto"
        Me.TPesoBruto.Size = New System.Drawing.Size(966, 98)
        Me.TPesoBruto.TabIndex = 26
        Me.TPesoBruto.Text = "13579.82"
        Me.TPesoBruto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'StrEtiquetado1
        '
        Me.StrEtiquetado1.Caption = "ETIQUETA"
        Me.StrEtiquetado1.CodigoEtiqueta = "..."
        Me.StrEtiquetado1.Etiquetadora = 0
        Me.StrEtiquetado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrEtiquetado1.Location = New System.Drawing.Point(84, 32)
        Me.StrEtiquetado1.MinimumSize = New System.Drawing.Size(245, 38)
        Me.StrEtiquetado1.Name = "StrEtiquetado1"
        Me.StrEtiquetado1.Size = New System.Drawing.Size(410, 60)
        Me.StrEtiquetado1.TabIndex = 102
        '
        'XF_FormulasPreparar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 761)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.Name = "XF_FormulasPreparar"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Preparación de fórmulas"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TCantidadPreparar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageMP.ResumeLayout(False)
        CType(Me.GridMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopMP.ResumeLayout(False)
        Me.PanelTopMP.PerformLayout()
        CType(Me.PanelPesoMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPesoMP.ResumeLayout(False)
        Me.PanelPesoMP.PerformLayout()
        CType(Me.ChAcumularPesosMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBrutoMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChAlmacenEspecias.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabMP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabMP.ResumeLayout(False)
        Me.XtraTabPageMpPorId.ResumeLayout(False)
        Me.XtraTabPageMpPorId.PerformLayout()
        CType(Me.TIdMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageMpPorFifo.ResumeLayout(False)
        CType(Me.GridFifo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPagePT.ResumeLayout(False)
        CType(Me.GridPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopPT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopPT.ResumeLayout(False)
        Me.PanelTopPT.PerformLayout()
        CType(Me.PanelPesoPT, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPesoPT.ResumeLayout(False)
        Me.PanelPesoPT.PerformLayout()
        CType(Me.ChAcumularPesosPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TBrutoPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoArticuloPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageConfiguracion.ResumeLayout(False)
        CType(Me.PanelEtiquetas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEtiquetas.ResumeLayout(False)
        Me.PanelEtiquetas.PerformLayout()
        Me.PanelVisor.ResumeLayout(False)
        Me.PanelVisor.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
