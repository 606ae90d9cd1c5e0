<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAsistenteAgrupacionPalets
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAsistenteAgrupacionPalets))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.LInfo = New DevExpress.XtraEditors.LabelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.BAnterior = New DevExpress.XtraEditors.SimpleButton()
        Me.BSiguiente = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageTipoPalet = New DevExpress.XtraTab.XtraTabPage()
        Me.PictBloques = New DevExpress.XtraEditors.PictureEdit()
        Me.PictCarton = New DevExpress.XtraEditors.PictureEdit()
        Me.LInfoBloques = New DevExpress.XtraEditors.LabelControl()
        Me.LInfoCajas = New DevExpress.XtraEditors.LabelControl()
        Me.ChPaletBloques = New DevExpress.XtraEditors.CheckButton()
        Me.ChPaletCajas = New DevExpress.XtraEditors.CheckButton()
        Me.XtraTabPageCajas = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.PictCajasVarios = New DevExpress.XtraEditors.PictureEdit()
        Me.PictCajasUno = New DevExpress.XtraEditors.PictureEdit()
        Me.LInfoCajasVarios = New DevExpress.XtraEditors.LabelControl()
        Me.LInfoCajasUno = New DevExpress.XtraEditors.LabelControl()
        Me.ChAgruparPaletCajasEnVarios = New DevExpress.XtraEditors.CheckButton()
        Me.ChAgruparPaletCajasEnUno = New DevExpress.XtraEditors.CheckButton()
        Me.XtraTabPageBloques = New DevExpress.XtraTab.XtraTabPage()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.PictBloquesVarios = New DevExpress.XtraEditors.PictureEdit()
        Me.PictBloquesUno = New DevExpress.XtraEditors.PictureEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.ChDividirPalet = New DevExpress.XtraEditors.CheckButton()
        Me.LInfoBloquesVarios = New DevExpress.XtraEditors.LabelControl()
        Me.LInfoBloquesUno = New DevExpress.XtraEditors.LabelControl()
        Me.ChAgruparPaletBloquesEnVarios = New DevExpress.XtraEditors.CheckButton()
        Me.ChAgruparPaletBloquesEnUno = New DevExpress.XtraEditors.CheckButton()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageTipoPalet.SuspendLayout()
        CType(Me.PictBloques.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictCarton.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageCajas.SuspendLayout()
        CType(Me.PictCajasVarios.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictCajasUno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageBloques.SuspendLayout()
        CType(Me.PictBloquesVarios.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictBloquesUno.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.LInfo)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(4, 4)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1068, 72)
        Me.PanelTop.TabIndex = 2
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LInfo.Appearance.Options.UseFont = True
        Me.LInfo.Appearance.Options.UseTextOptions = True
        Me.LInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LInfo.Location = New System.Drawing.Point(34, 5)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(818, 61)
        Me.LInfo.TabIndex = 9
        Me.LInfo.Text = "Indique el tipo de palet"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.ImageOptions.Image = CType(resources.GetObject("BCerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCerrar.Location = New System.Drawing.Point(886, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(170, 47)
        Me.BCerrar.TabIndex = 0
        Me.BCerrar.Text = "(F12) Cerrar"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.BAnterior)
        Me.PanelControl1.Controls.Add(Me.BSiguiente)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(4, 622)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1068, 72)
        Me.PanelControl1.TabIndex = 3
        '
        'BAnterior
        '
        Me.BAnterior.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BAnterior.Appearance.Options.UseFont = True
        Me.BAnterior.ImageOptions.SvgImage = My.Resources.Resources.prev
        Me.BAnterior.Location = New System.Drawing.Point(12, 13)
        Me.BAnterior.Name = "BAnterior"
        Me.BAnterior.Size = New System.Drawing.Size(191, 47)
        Me.BAnterior.TabIndex = 1
        Me.BAnterior.Text = "(F2) Anterior"
        Me.BAnterior.Visible = False
        '
        'BSiguiente
        '
        Me.BSiguiente.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSiguiente.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BSiguiente.Appearance.Options.UseFont = True
        Me.BSiguiente.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BSiguiente.ImageOptions.SvgImage = My.Resources.Resources._next
        Me.BSiguiente.Location = New System.Drawing.Point(860, 13)
        Me.BSiguiente.Name = "BSiguiente"
        Me.BSiguiente.Size = New System.Drawing.Size(196, 47)
        Me.BSiguiente.TabIndex = 0
        Me.BSiguiente.Text = "(F3) Siguiente"
        '
        'XtraTabC
        '
        Me.XtraTabC.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.XtraTabC.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(4, 76)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageTipoPalet
        Me.XtraTabC.Size = New System.Drawing.Size(1068, 546)
        Me.XtraTabC.TabIndex = 4
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageTipoPalet, Me.XtraTabPageCajas, Me.XtraTabPageBloques})
        '
        'XtraTabPageTipoPalet
        '
        Me.XtraTabPageTipoPalet.Controls.Add(Me.PictBloques)
        Me.XtraTabPageTipoPalet.Controls.Add(Me.PictCarton)
        Me.XtraTabPageTipoPalet.Controls.Add(Me.LInfoBloques)
        Me.XtraTabPageTipoPalet.Controls.Add(Me.LInfoCajas)
        Me.XtraTabPageTipoPalet.Controls.Add(Me.ChPaletBloques)
        Me.XtraTabPageTipoPalet.Controls.Add(Me.ChPaletCajas)
        Me.XtraTabPageTipoPalet.Name = "XtraTabPageTipoPalet"
        Me.XtraTabPageTipoPalet.Size = New System.Drawing.Size(1066, 515)
        Me.XtraTabPageTipoPalet.Text = "Tipo de palets a agrupar"
        '
        'PictBloques
        '
        Me.PictBloques.EditValue = CType(resources.GetObject("PictBloques.EditValue"), Object)
        Me.PictBloques.Location = New System.Drawing.Point(811, 223)
        Me.PictBloques.Name = "PictBloques"
        Me.PictBloques.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictBloques.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictBloques.Size = New System.Drawing.Size(226, 201)
        Me.PictBloques.TabIndex = 10
        '
        'PictCarton
        '
        Me.PictCarton.EditValue = CType(resources.GetObject("PictCarton.EditValue"), Object)
        Me.PictCarton.Location = New System.Drawing.Point(811, 16)
        Me.PictCarton.Name = "PictCarton"
        Me.PictCarton.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictCarton.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictCarton.Size = New System.Drawing.Size(226, 201)
        Me.PictCarton.TabIndex = 9
        '
        'LInfoBloques
        '
        Me.LInfoBloques.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LInfoBloques.Appearance.Options.UseFont = True
        Me.LInfoBloques.Appearance.Options.UseTextOptions = True
        Me.LInfoBloques.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LInfoBloques.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LInfoBloques.Location = New System.Drawing.Point(350, 261)
        Me.LInfoBloques.Name = "LInfoBloques"
        Me.LInfoBloques.Size = New System.Drawing.Size(464, 113)
        Me.LInfoBloques.TabIndex = 8
        Me.LInfoBloques.Text = "Seleccione esta opción para reagrupar palets de bloques o cajas de plástico que NO" & _
    " están pesadas individualmente." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cada bl" & _
    "oque o caja NO tiene etiqueta." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hay una etiqueta por pale" & _
    "t con su ID o SSCC" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LInfoCajas
        '
        Me.LInfoCajas.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LInfoCajas.Appearance.Options.UseFont = True
        Me.LInfoCajas.Appearance.Options.UseTextOptions = True
        Me.LInfoCajas.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LInfoCajas.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LInfoCajas.Location = New System.Drawing.Point(350, 67)
        Me.LInfoCajas.Name = "LInfoCajas"
        Me.LInfoCajas.Size = New System.Drawing.Size(464, 99)
        Me.LInfoCajas.TabIndex = 7
        Me.LInfoCajas.Text = "Seleccione esta opción para reagrupar palets de cajas que están pesadas y etiqueta" & _
    "das, cada una con su ID." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cada caja tiene su etiqueta con" & _
    " su ID."
        '
        'ChPaletBloques
        '
        Me.ChPaletBloques.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChPaletBloques.Appearance.Options.UseFont = True
        Me.ChPaletBloques.GroupIndex = 1
        Me.ChPaletBloques.Location = New System.Drawing.Point(46, 278)
        Me.ChPaletBloques.Name = "ChPaletBloques"
        Me.ChPaletBloques.Size = New System.Drawing.Size(276, 74)
        Me.ChPaletBloques.TabIndex = 6
        Me.ChPaletBloques.TabStop = False
        Me.ChPaletBloques.Text = "BLOQUES ó CAJAS PLASTICO"
        '
        'ChPaletCajas
        '
        Me.ChPaletCajas.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ChPaletCajas.Appearance.Options.UseFont = True
        Me.ChPaletCajas.Checked = True
        Me.ChPaletCajas.GroupIndex = 1
        Me.ChPaletCajas.Location = New System.Drawing.Point(46, 79)
        Me.ChPaletCajas.Name = "ChPaletCajas"
        Me.ChPaletCajas.Size = New System.Drawing.Size(276, 74)
        Me.ChPaletCajas.TabIndex = 5
        Me.ChPaletCajas.Text = "CAJAS DE CARTON"
        '
        'XtraTabPageCajas
        '
        Me.XtraTabPageCajas.Controls.Add(Me.LabelControl1)
        Me.XtraTabPageCajas.Controls.Add(Me.LabelControl8)
        Me.XtraTabPageCajas.Controls.Add(Me.LabelControl7)
        Me.XtraTabPageCajas.Controls.Add(Me.LabelControl3)
        Me.XtraTabPageCajas.Controls.Add(Me.PictCajasVarios)
        Me.XtraTabPageCajas.Controls.Add(Me.PictCajasUno)
        Me.XtraTabPageCajas.Controls.Add(Me.LInfoCajasVarios)
        Me.XtraTabPageCajas.Controls.Add(Me.LInfoCajasUno)
        Me.XtraTabPageCajas.Controls.Add(Me.ChAgruparPaletCajasEnVarios)
        Me.XtraTabPageCajas.Controls.Add(Me.ChAgruparPaletCajasEnUno)
        Me.XtraTabPageCajas.Name = "XtraTabPageCajas"
        Me.XtraTabPageCajas.PageVisible = False
        Me.XtraTabPageCajas.Size = New System.Drawing.Size(1066, 515)
        Me.XtraTabPageCajas.Text = "Agrupación de cajas con ID"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Appearance.Options.UseTextOptions = True
        Me.LabelControl1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl1.Location = New System.Drawing.Point(42, 5)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(621, 23)
        Me.LabelControl1.TabIndex = 18
        Me.LabelControl1.Text = "Los palets podrán ser MULTI-LOTE y MULTI-REFERENCIA"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Appearance.Options.UseTextOptions = True
        Me.LabelControl8.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl8.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl8.Location = New System.Drawing.Point(58, 166)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(646, 31)
        Me.LabelControl8.TabIndex = 17
        Me.LabelControl8.Text = "*** Esta opción sólo es válida si los palets que quiere agrupar disponen de su SS" & _
    "CC ***"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Appearance.Options.UseTextOptions = True
        Me.LabelControl7.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl7.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl7.Location = New System.Drawing.Point(98, 397)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(559, 42)
        Me.LabelControl7.TabIndex = 16
        Me.LabelControl7.Text = "Escanearemos cada CAJA"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Appearance.Options.UseTextOptions = True
        Me.LabelControl3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl3.Location = New System.Drawing.Point(88, 133)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(559, 36)
        Me.LabelControl3.TabIndex = 15
        Me.LabelControl3.Text = "Escanearemos cada SSCC de PALET"
        '
        'PictCajasVarios
        '
        Me.PictCajasVarios.EditValue = CType(resources.GetObject("PictCajasVarios.EditValue"), Object)
        Me.PictCajasVarios.Location = New System.Drawing.Point(710, 208)
        Me.PictCajasVarios.Name = "PictCajasVarios"
        Me.PictCajasVarios.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictCajasVarios.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictCajasVarios.Size = New System.Drawing.Size(292, 277)
        Me.PictCajasVarios.TabIndex = 14
        '
        'PictCajasUno
        '
        Me.PictCajasUno.EditValue = CType(resources.GetObject("PictCajasUno.EditValue"), Object)
        Me.PictCajasUno.Location = New System.Drawing.Point(710, 5)
        Me.PictCajasUno.Name = "PictCajasUno"
        Me.PictCajasUno.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictCajasUno.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictCajasUno.Size = New System.Drawing.Size(292, 192)
        Me.PictCajasUno.TabIndex = 13
        '
        'LInfoCajasVarios
        '
        Me.LInfoCajasVarios.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LInfoCajasVarios.Appearance.Options.UseFont = True
        Me.LInfoCajasVarios.Appearance.Options.UseTextOptions = True
        Me.LInfoCajasVarios.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LInfoCajasVarios.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LInfoCajasVarios.Location = New System.Drawing.Point(385, 293)
        Me.LInfoCajasVarios.Name = "LInfoCajasVarios"
        Me.LInfoCajasVarios.Size = New System.Drawing.Size(319, 113)
        Me.LInfoCajasVarios.TabIndex = 12
        Me.LInfoCajasVarios.Text = "Disponemos de uno o varios palets que queremos reorganizar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "El resulta" & _
    "do puede ser uno o varios palets." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LInfoCajasUno
        '
        Me.LInfoCajasUno.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LInfoCajasUno.Appearance.Options.UseFont = True
        Me.LInfoCajasUno.Appearance.Options.UseTextOptions = True
        Me.LInfoCajasUno.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LInfoCajasUno.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LInfoCajasUno.Location = New System.Drawing.Point(385, 40)
        Me.LInfoCajasUno.Name = "LInfoCajasUno"
        Me.LInfoCajasUno.Size = New System.Drawing.Size(319, 99)
        Me.LInfoCajasUno.TabIndex = 11
        Me.LInfoCajasUno.Text = "Disponemos de varios palets que queremos reorganizar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "El resulta" & _
    "do será un único palet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ChAgruparPaletCajasEnVarios
        '
        Me.ChAgruparPaletCajasEnVarios.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChAgruparPaletCajasEnVarios.Appearance.Options.UseFont = True
        Me.ChAgruparPaletCajasEnVarios.GroupIndex = 3
        Me.ChAgruparPaletCajasEnVarios.Location = New System.Drawing.Point(42, 317)
        Me.ChAgruparPaletCajasEnVarios.Name = "ChAgruparPaletCajasEnVarios"
        Me.ChAgruparPaletCajasEnVarios.Size = New System.Drawing.Size(337, 74)
        Me.ChAgruparPaletCajasEnVarios.TabIndex = 10
        Me.ChAgruparPaletCajasEnVarios.TabStop = False
        Me.ChAgruparPaletCajasEnVarios.Text = "AGRUPAR CAJAS EN VARIOS PALETS"
        '
        'ChAgruparPaletCajasEnUno
        '
        Me.ChAgruparPaletCajasEnUno.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ChAgruparPaletCajasEnUno.Appearance.Options.UseFont = True
        Me.ChAgruparPaletCajasEnUno.Checked = True
        Me.ChAgruparPaletCajasEnUno.GroupIndex = 3
        Me.ChAgruparPaletCajasEnUno.Location = New System.Drawing.Point(42, 55)
        Me.ChAgruparPaletCajasEnUno.Name = "ChAgruparPaletCajasEnUno"
        Me.ChAgruparPaletCajasEnUno.Size = New System.Drawing.Size(337, 74)
        Me.ChAgruparPaletCajasEnUno.TabIndex = 9
        Me.ChAgruparPaletCajasEnUno.Text = "AGRUPAR VARIOS PALETS EN UNO"
        '
        'XtraTabPageBloques
        '
        Me.XtraTabPageBloques.Controls.Add(Me.LabelControl6)
        Me.XtraTabPageBloques.Controls.Add(Me.LabelControl5)
        Me.XtraTabPageBloques.Controls.Add(Me.LabelControl2)
        Me.XtraTabPageBloques.Controls.Add(Me.LabelControl12)
        Me.XtraTabPageBloques.Controls.Add(Me.LabelControl11)
        Me.XtraTabPageBloques.Controls.Add(Me.PictBloquesVarios)
        Me.XtraTabPageBloques.Controls.Add(Me.PictBloquesUno)
        Me.XtraTabPageBloques.Controls.Add(Me.LabelControl4)
        Me.XtraTabPageBloques.Controls.Add(Me.ChDividirPalet)
        Me.XtraTabPageBloques.Controls.Add(Me.LInfoBloquesVarios)
        Me.XtraTabPageBloques.Controls.Add(Me.LInfoBloquesUno)
        Me.XtraTabPageBloques.Controls.Add(Me.ChAgruparPaletBloquesEnVarios)
        Me.XtraTabPageBloques.Controls.Add(Me.ChAgruparPaletBloquesEnUno)
        Me.XtraTabPageBloques.Name = "XtraTabPageBloques"
        Me.XtraTabPageBloques.PageVisible = False
        Me.XtraTabPageBloques.Size = New System.Drawing.Size(1066, 515)
        Me.XtraTabPageBloques.Text = "Agrupación de bloques (o cajas plástico) sin ID"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Appearance.Options.UseForeColor = True
        Me.LabelControl6.Appearance.Options.UseTextOptions = True
        Me.LabelControl6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl6.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl6.Location = New System.Drawing.Point(385, 376)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(316, 26)
        Me.LabelControl6.TabIndex = 27
        Me.LabelControl6.Text = "* Pesamos y etiquetamos los nuevos"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Appearance.Options.UseTextOptions = True
        Me.LabelControl5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl5.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl5.Location = New System.Drawing.Point(385, 352)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(316, 26)
        Me.LabelControl5.TabIndex = 26
        Me.LabelControl5.Text = "* Escaneamos los palets originales"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.ForeColor = System.Drawing.Color.Blue
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Appearance.Options.UseForeColor = True
        Me.LabelControl2.Appearance.Options.UseTextOptions = True
        Me.LabelControl2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl2.Location = New System.Drawing.Point(42, 10)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(621, 23)
        Me.LabelControl2.TabIndex = 25
        Me.LabelControl2.Text = "Los palets que agrupamos deben tener la MISMA REFERENCIA y LOTE"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.Appearance.Options.UseTextOptions = True
        Me.LabelControl12.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl12.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl12.Location = New System.Drawing.Point(131, 355)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(248, 26)
        Me.LabelControl12.TabIndex = 24
        Me.LabelControl12.Text = "Usaremos REAGRUPACION:"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.Appearance.Options.UseTextOptions = True
        Me.LabelControl11.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl11.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl11.Location = New System.Drawing.Point(131, 139)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(559, 48)
        Me.LabelControl11.TabIndex = 23
        Me.LabelControl11.Text = "ESCANEAREMOS LOS SSCC DE LOS PALETS ORIGINALES"
        '
        'PictBloquesVarios
        '
        Me.PictBloquesVarios.EditValue = CType(resources.GetObject("PictBloquesVarios.EditValue"), Object)
        Me.PictBloquesVarios.Location = New System.Drawing.Point(717, 216)
        Me.PictBloquesVarios.Name = "PictBloquesVarios"
        Me.PictBloquesVarios.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictBloquesVarios.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictBloquesVarios.Size = New System.Drawing.Size(292, 277)
        Me.PictBloquesVarios.TabIndex = 22
        '
        'PictBloquesUno
        '
        Me.PictBloquesUno.EditValue = CType(resources.GetObject("PictBloquesUno.EditValue"), Object)
        Me.PictBloquesUno.Location = New System.Drawing.Point(717, 13)
        Me.PictBloquesUno.Name = "PictBloquesUno"
        Me.PictBloquesUno.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictBloquesUno.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictBloquesUno.Size = New System.Drawing.Size(292, 192)
        Me.PictBloquesUno.TabIndex = 21
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Appearance.Options.UseTextOptions = True
        Me.LabelControl4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LabelControl4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LabelControl4.Location = New System.Drawing.Point(398, 399)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(278, 113)
        Me.LabelControl4.TabIndex = 20
        Me.LabelControl4.Text = "Disponemos de un palet pesado como un registro único, que queremos dividir en dos" & _
    ""
        Me.LabelControl4.Visible = False
        '
        'ChDividirPalet
        '
        Me.ChDividirPalet.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChDividirPalet.Appearance.Options.UseFont = True
        Me.ChDividirPalet.GroupIndex = 4
        Me.ChDividirPalet.Location = New System.Drawing.Point(33, 419)
        Me.ChDividirPalet.Name = "ChDividirPalet"
        Me.ChDividirPalet.Size = New System.Drawing.Size(337, 74)
        Me.ChDividirPalet.TabIndex = 19
        Me.ChDividirPalet.TabStop = False
        Me.ChDividirPalet.Text = "DIVIDIR UN PALET EN DOS"
        Me.ChDividirPalet.Visible = False
        '
        'LInfoBloquesVarios
        '
        Me.LInfoBloquesVarios.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LInfoBloquesVarios.Appearance.Options.UseFont = True
        Me.LInfoBloquesVarios.Appearance.Options.UseTextOptions = True
        Me.LInfoBloquesVarios.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LInfoBloquesVarios.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LInfoBloquesVarios.Location = New System.Drawing.Point(398, 268)
        Me.LInfoBloquesVarios.Name = "LInfoBloquesVarios"
        Me.LInfoBloquesVarios.Size = New System.Drawing.Size(278, 89)
        Me.LInfoBloquesVarios.TabIndex = 18
        Me.LInfoBloquesVarios.Text = "Disponemos de uno o varios palets que queremos reorganizar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "El resulta" & _
    "do no será un único palet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LInfoBloquesUno
        '
        Me.LInfoBloquesUno.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LInfoBloquesUno.Appearance.Options.UseFont = True
        Me.LInfoBloquesUno.Appearance.Options.UseTextOptions = True
        Me.LInfoBloquesUno.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.LInfoBloquesUno.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LInfoBloquesUno.Location = New System.Drawing.Point(412, 34)
        Me.LInfoBloquesUno.Name = "LInfoBloquesUno"
        Me.LInfoBloquesUno.Size = New System.Drawing.Size(278, 99)
        Me.LInfoBloquesUno.TabIndex = 17
        Me.LInfoBloquesUno.Text = "Disponemos de varios palets que queremos reorganizar." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "El resulta" & _
    "do será un único palet." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'ChAgruparPaletBloquesEnVarios
        '
        Me.ChAgruparPaletBloquesEnVarios.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChAgruparPaletBloquesEnVarios.Appearance.Options.UseFont = True
        Me.ChAgruparPaletBloquesEnVarios.GroupIndex = 4
        Me.ChAgruparPaletBloquesEnVarios.Location = New System.Drawing.Point(33, 275)
        Me.ChAgruparPaletBloquesEnVarios.Name = "ChAgruparPaletBloquesEnVarios"
        Me.ChAgruparPaletBloquesEnVarios.Size = New System.Drawing.Size(337, 74)
        Me.ChAgruparPaletBloquesEnVarios.TabIndex = 16
        Me.ChAgruparPaletBloquesEnVarios.TabStop = False
        Me.ChAgruparPaletBloquesEnVarios.Text = "AGRUPAR BLOQUES EN VARIOS PALETS"
        '
        'ChAgruparPaletBloquesEnUno
        '
        Me.ChAgruparPaletBloquesEnUno.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.ChAgruparPaletBloquesEnUno.Appearance.Options.UseFont = True
        Me.ChAgruparPaletBloquesEnUno.Checked = True
        Me.ChAgruparPaletBloquesEnUno.GroupIndex = 4
        Me.ChAgruparPaletBloquesEnUno.Location = New System.Drawing.Point(42, 49)
        Me.ChAgruparPaletBloquesEnUno.Name = "ChAgruparPaletBloquesEnUno"
        Me.ChAgruparPaletBloquesEnUno.Size = New System.Drawing.Size(337, 74)
        Me.ChAgruparPaletBloquesEnUno.TabIndex = 15
        Me.ChAgruparPaletBloquesEnUno.Text = "AGRUPAR VARIOS PALETS EN UNO"
        '
        'FrmAsistenteAgrupacionPalets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1076, 698)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.Name = "FrmAsistenteAgrupacionPalets"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "Asistente de agrupación en palets"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageTipoPalet.ResumeLayout(False)
        CType(Me.PictBloques.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictCarton.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageCajas.ResumeLayout(False)
        CType(Me.PictCajasVarios.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictCajasUno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageBloques.ResumeLayout(False)
        CType(Me.PictBloquesVarios.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictBloquesUno.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BAnterior As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BSiguiente As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageTipoPalet As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LInfoBloques As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LInfoCajas As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChPaletBloques As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChPaletCajas As DevExpress.XtraEditors.CheckButton
    Friend WithEvents XtraTabPageCajas As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageBloques As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LInfoCajasVarios As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LInfoCajasUno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChAgruparPaletCajasEnVarios As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChAgruparPaletCajasEnUno As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChDividirPalet As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LInfoBloquesVarios As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LInfoBloquesUno As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChAgruparPaletBloquesEnVarios As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChAgruparPaletBloquesEnUno As DevExpress.XtraEditors.CheckButton
    Friend WithEvents PictCarton As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictBloques As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictCajasVarios As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictCajasUno As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PictBloquesVarios As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents PictBloquesUno As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
End Class
