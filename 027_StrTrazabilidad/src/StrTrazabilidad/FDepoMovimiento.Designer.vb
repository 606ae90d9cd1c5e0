Namespace StrTrazabilidad
Partial Class FDepoMovimiento
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDepoMovimiento))
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageDatosPrincipales = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.BArticulo = New DevExpress.XtraEditors.SimpleButton()
        Me.TArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.CoTipoDeposito = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.GrLote2 = New DevExpress.XtraEditors.GroupControl()
        Me.BLote2 = New DevExpress.XtraEditors.SimpleButton()
        Me.TLote2 = New DevExpress.XtraEditors.TextEdit()
        Me.GrFecha = New DevExpress.XtraEditors.GroupControl()
        Me.BFecha = New DevExpress.XtraEditors.SimpleButton()
        Me.TFecha = New DevExpress.XtraEditors.TextEdit()
        Me.GrProceso = New DevExpress.XtraEditors.GroupControl()
        Me.CoTipoMovimiento = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ChMermas = New DevExpress.XtraEditors.CheckEdit()
        Me.CoProceso = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.GrCliente = New DevExpress.XtraEditors.GroupControl()
        Me.PanelCentro = New DevExpress.XtraEditors.PanelControl()
        Me.LNCentros = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreCentro = New DevExpress.XtraEditors.LabelControl()
        Me.CoCentro = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LCodCentro = New DevExpress.XtraEditors.LabelControl()
        Me.LCentro = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTercero = New DevExpress.XtraEditors.PanelControl()
        Me.LNTerceros = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreTercero = New DevExpress.XtraEditors.LabelControl()
        Me.LCodTercero = New DevExpress.XtraEditors.LabelControl()
        Me.CoTercero = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LTercero = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTipoTercero = New DevExpress.XtraEditors.PanelControl()
        Me.LNTiposTercero = New DevExpress.XtraEditors.LabelControl()
        Me.LCodTipoTercero = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoTercero = New DevExpress.XtraEditors.LabelControl()
        Me.CoTipoTercero = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LNombreTipoTercero = New DevExpress.XtraEditors.LabelControl()
        Me.GrLote = New DevExpress.XtraEditors.GroupControl()
        Me.BLote = New DevExpress.XtraEditors.SimpleButton()
        Me.TLote = New DevExpress.XtraEditors.TextEdit()
        Me.XtraTabPageExpedicion = New DevExpress.XtraTab.XtraTabPage()
        Me.GrTransporte = New DevExpress.XtraEditors.GroupControl()
        Me.GrDUA = New DevExpress.XtraEditors.GroupControl()
        Me.GrDestinatario = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.LDestNCentros = New DevExpress.XtraEditors.LabelControl()
        Me.LDestCentroNombre = New DevExpress.XtraEditors.LabelControl()
        Me.CoDestCentro = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LDestCentro = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.LDestNTerceros = New DevExpress.XtraEditors.LabelControl()
        Me.LDestTerceroNombre = New DevExpress.XtraEditors.LabelControl()
        Me.LDestTercero = New DevExpress.XtraEditors.LabelControl()
        Me.CoDestTercero = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl()
        Me.LdestNTipos = New DevExpress.XtraEditors.LabelControl()
        Me.LDestTipo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.CoDestTipo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LDestTipoNombre = New DevExpress.XtraEditors.LabelControl()
        Me.GrExpedidor = New DevExpress.XtraEditors.GroupControl()
        Me.XtraTabPageDetalle = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridDepo = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.TTop = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.BRehacerListas = New DevExpress.XtraEditors.SimpleButton()
        Me.LProcesoPrevio = New DevExpress.XtraEditors.LabelControl()
        Me.ChOmitirProcesados = New DevExpress.XtraEditors.CheckEdit()
        Me.LSeleccionBultos = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.GridProcesar = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.BBajarPorId = New DevExpress.XtraEditors.SimpleButton()
        Me.BBajarParte = New DevExpress.XtraEditors.SimpleButton()
        Me.BSubir = New DevExpress.XtraEditors.SimpleButton()
        Me.BBajar = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageObservacion = New DevExpress.XtraTab.XtraTabPage()
        Me.TObservaciones = New DevExpress.XtraEditors.MemoEdit()
        Me.XtraTabPageResumen = New DevExpress.XtraTab.XtraTabPage()
        Me.GridResumen = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl5 = New DevExpress.XtraEditors.PanelControl()
        Me.LUbicacionDefecto = New DevExpress.XtraEditors.LabelControl()
        Me.LLUbicacion = New DevExpress.XtraEditors.LabelControl()
        Me.CoUbicacion = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ChVerLote2 = New DevExpress.XtraEditors.CheckEdit()
        Me.ChVerLote = New DevExpress.XtraEditors.CheckEdit()
        Me.BCambiarPesoSalida = New DevExpress.XtraEditors.SimpleButton()
        Me.BCancelar2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BFinalizar = New DevExpress.XtraEditors.SimpleButton()
        Me.ChMantenerRegistrosDeExpedicionFallida = New DevExpress.XtraEditors.CheckEdit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageDatosPrincipales.SuspendLayout()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.CoTipoDeposito.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrLote2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrLote2.SuspendLayout()
        CType(Me.TLote2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrFecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFecha.SuspendLayout()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrProceso, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrProceso.SuspendLayout()
        CType(Me.CoTipoMovimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMermas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoProceso.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrCliente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrCliente.SuspendLayout()
        CType(Me.PanelCentro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelCentro.SuspendLayout()
        CType(Me.CoCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTercero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTercero.SuspendLayout()
        CType(Me.CoTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTipoTercero, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTipoTercero.SuspendLayout()
        CType(Me.CoTipoTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrLote, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrLote.SuspendLayout()
        CType(Me.TLote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageExpedicion.SuspendLayout()
        CType(Me.GrTransporte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrDUA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrDestinatario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDestinatario.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.CoDestCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.CoDestTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.CoDestTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrExpedidor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageDetalle.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridDepo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        CType(Me.TTop.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChOmitirProcesados.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridProcesar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        Me.XtraTabPageObservacion.SuspendLayout()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageResumen.SuspendLayout()
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl5.SuspendLayout()
        CType(Me.CoUbicacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerLote2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerLote.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChMantenerRegistrosDeExpedicionFallida.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageDatosPrincipales
        Me.XtraTabControl1.Size = New System.Drawing.Size(990, 643)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageDatosPrincipales, Me.XtraTabPageExpedicion, Me.XtraTabPageDetalle, Me.XtraTabPageObservacion, Me.XtraTabPageResumen})
        '
        'XtraTabPageDatosPrincipales
        '
        Me.XtraTabPageDatosPrincipales.Controls.Add(Me.ChMantenerRegistrosDeExpedicionFallida)
        Me.XtraTabPageDatosPrincipales.Controls.Add(Me.GroupControl1)
        Me.XtraTabPageDatosPrincipales.Controls.Add(Me.BCancelar)
        Me.XtraTabPageDatosPrincipales.Controls.Add(Me.BAceptar)
        Me.XtraTabPageDatosPrincipales.Controls.Add(Me.GrLote2)
        Me.XtraTabPageDatosPrincipales.Controls.Add(Me.GrFecha)
        Me.XtraTabPageDatosPrincipales.Controls.Add(Me.GrProceso)
        Me.XtraTabPageDatosPrincipales.Controls.Add(Me.GrCliente)
        Me.XtraTabPageDatosPrincipales.Controls.Add(Me.GrLote)
        Me.XtraTabPageDatosPrincipales.Name = "XtraTabPageDatosPrincipales"
        Me.XtraTabPageDatosPrincipales.Size = New System.Drawing.Size(988, 618)
        Me.XtraTabPageDatosPrincipales.Text = "DATOS PRINCIPALES"
        '
        'GroupControl1
        '
        Me.GroupControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl1.Controls.Add(Me.PanelControl2)
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(15, 314)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(955, 168)
        Me.GroupControl1.TabIndex = 7
        Me.GroupControl1.Text = "OTROS DATOS"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.BArticulo)
        Me.PanelControl2.Controls.Add(Me.TArticulo)
        Me.PanelControl2.Controls.Add(Me.LabelControl7)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(2, 51)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(951, 40)
        Me.PanelControl2.TabIndex = 3
        '
        'BArticulo
        '
        Me.BArticulo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BArticulo.Location = New System.Drawing.Point(842, 6)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.Size = New System.Drawing.Size(47, 29)
        Me.BArticulo.TabIndex = 2
        Me.BArticulo.Text = "..."
        '
        'TArticulo
        '
        Me.TArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TArticulo.Location = New System.Drawing.Point(80, 8)
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 11.0!)
        Me.TArticulo.Properties.Appearance.Options.UseFont = True
        Me.TArticulo.Size = New System.Drawing.Size(756, 24)
        Me.TArticulo.TabIndex = 1
        '
        'LabelControl7
        '
        Me.LabelControl7.Location = New System.Drawing.Point(11, 14)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl7.TabIndex = 0
        Me.LabelControl7.Text = "Artículos"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl1.Controls.Add(Me.LabelControl1)
        Me.PanelControl1.Controls.Add(Me.LabelControl2)
        Me.PanelControl1.Controls.Add(Me.LabelControl3)
        Me.PanelControl1.Controls.Add(Me.CoTipoDeposito)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(2, 23)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(951, 28)
        Me.PanelControl1.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelControl1.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl1.Appearance.Options.UseBackColor = True
        Me.LabelControl1.Appearance.Options.UseForeColor = True
        Me.LabelControl1.Location = New System.Drawing.Point(280, 7)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(18, 13)
        Me.LabelControl1.TabIndex = 2
        Me.LabelControl1.Text = "300"
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(323, 7)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(58, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "CoTipoDepo"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(11, 7)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(64, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "Tipo depósito"
        '
        'CoTipoDeposito
        '
        Me.CoTipoDeposito.Location = New System.Drawing.Point(80, 4)
        Me.CoTipoDeposito.Name = "CoTipoDeposito"
        Me.CoTipoDeposito.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipoDeposito.Size = New System.Drawing.Size(197, 20)
        Me.CoTipoDeposito.TabIndex = 1
        '
        'LabelControl4
        '
        Me.LabelControl4.Location = New System.Drawing.Point(418, 7)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(82, 13)
        Me.LabelControl4.TabIndex = 4
        Me.LabelControl4.Text = "NombreTipoDepo"
        '
        'BCancelar
        '
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.ImageOptions.Image = My.Resources.Imagenes.Cancelar
        Me.BCancelar.Location = New System.Drawing.Point(391, 529)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(185, 48)
        Me.BCancelar.TabIndex = 6
        Me.BCancelar.Text = "Cancelar"
        '
        'BAceptar
        '
        Me.BAceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BAceptar.Appearance.Options.UseFont = True
        Me.BAceptar.ImageOptions.Image = My.Resources.Imagenes.Aceptar_16
        Me.BAceptar.Location = New System.Drawing.Point(130, 529)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(185, 48)
        Me.BAceptar.TabIndex = 5
        Me.BAceptar.Text = "(F3) &Aceptar"
        '
        'GrLote2
        '
        Me.GrLote2.Controls.Add(Me.BLote2)
        Me.GrLote2.Controls.Add(Me.TLote2)
        Me.GrLote2.Location = New System.Drawing.Point(210, 16)
        Me.GrLote2.Name = "GrLote2"
        Me.GrLote2.Size = New System.Drawing.Size(239, 84)
        Me.GrLote2.TabIndex = 4
        Me.GrLote2.Text = "LOTE2"
        '
        'BLote2
        '
        Me.BLote2.Location = New System.Drawing.Point(187, 34)
        Me.BLote2.Name = "BLote2"
        Me.BLote2.Size = New System.Drawing.Size(47, 29)
        Me.BLote2.TabIndex = 1
        Me.BLote2.Text = "..."
        '
        'TLote2
        '
        Me.TLote2.Location = New System.Drawing.Point(12, 33)
        Me.TLote2.Name = "TLote2"
        Me.TLote2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote2.Properties.Appearance.Options.UseFont = True
        Me.TLote2.Size = New System.Drawing.Size(169, 32)
        Me.TLote2.TabIndex = 0
        '
        'GrFecha
        '
        Me.GrFecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrFecha.Controls.Add(Me.BFecha)
        Me.GrFecha.Controls.Add(Me.TFecha)
        Me.GrFecha.Location = New System.Drawing.Point(455, 16)
        Me.GrFecha.Name = "GrFecha"
        Me.GrFecha.Size = New System.Drawing.Size(515, 84)
        Me.GrFecha.TabIndex = 3
        Me.GrFecha.Text = "FECHA"
        '
        'BFecha
        '
        Me.BFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BFecha.Location = New System.Drawing.Point(457, 34)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.Size = New System.Drawing.Size(47, 29)
        Me.BFecha.TabIndex = 3
        Me.BFecha.Text = "..."
        '
        'TFecha
        '
        Me.TFecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TFecha.EditValue = ""
        Me.TFecha.Location = New System.Drawing.Point(5, 33)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFecha.Properties.Appearance.Options.UseFont = True
        Me.TFecha.Size = New System.Drawing.Size(446, 32)
        Me.TFecha.TabIndex = 2
        '
        'GrProceso
        '
        Me.GrProceso.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrProceso.Controls.Add(Me.CoTipoMovimiento)
        Me.GrProceso.Controls.Add(Me.ChMermas)
        Me.GrProceso.Controls.Add(Me.CoProceso)
        Me.GrProceso.Location = New System.Drawing.Point(15, 106)
        Me.GrProceso.Name = "GrProceso"
        Me.GrProceso.Size = New System.Drawing.Size(955, 84)
        Me.GrProceso.TabIndex = 2
        Me.GrProceso.Text = "TIPO DE PROCESO"
        '
        'CoTipoMovimiento
        '
        Me.CoTipoMovimiento.Location = New System.Drawing.Point(603, 39)
        Me.CoTipoMovimiento.Name = "CoTipoMovimiento"
        Me.CoTipoMovimiento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CoTipoMovimiento.Properties.Appearance.Options.UseFont = True
        Me.CoTipoMovimiento.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipoMovimiento.Size = New System.Drawing.Size(117, 26)
        Me.CoTipoMovimiento.TabIndex = 3
        Me.CoTipoMovimiento.Visible = False
        '
        'ChMermas
        '
        Me.ChMermas.Enabled = False
        Me.ChMermas.Location = New System.Drawing.Point(542, 43)
        Me.ChMermas.Name = "ChMermas"
        Me.ChMermas.Properties.Caption = "Mermas"
        Me.ChMermas.Size = New System.Drawing.Size(75, 20)
        Me.ChMermas.TabIndex = 2
        '
        'CoProceso
        '
        Me.CoProceso.Location = New System.Drawing.Point(52, 39)
        Me.CoProceso.Name = "CoProceso"
        Me.CoProceso.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.CoProceso.Properties.Appearance.Options.UseFont = True
        Me.CoProceso.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoProceso.Size = New System.Drawing.Size(447, 26)
        Me.CoProceso.TabIndex = 1
        '
        'GrCliente
        '
        Me.GrCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrCliente.Controls.Add(Me.PanelCentro)
        Me.GrCliente.Controls.Add(Me.PanelTercero)
        Me.GrCliente.Controls.Add(Me.PanelTipoTercero)
        Me.GrCliente.Location = New System.Drawing.Point(15, 196)
        Me.GrCliente.Name = "GrCliente"
        Me.GrCliente.Size = New System.Drawing.Size(955, 110)
        Me.GrCliente.TabIndex = 1
        Me.GrCliente.Text = "CLIENTE"
        '
        'PanelCentro
        '
        Me.PanelCentro.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelCentro.Appearance.Options.UseBackColor = True
        Me.PanelCentro.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelCentro.Controls.Add(Me.LNCentros)
        Me.PanelCentro.Controls.Add(Me.LNombreCentro)
        Me.PanelCentro.Controls.Add(Me.CoCentro)
        Me.PanelCentro.Controls.Add(Me.LCodCentro)
        Me.PanelCentro.Controls.Add(Me.LCentro)
        Me.PanelCentro.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCentro.Location = New System.Drawing.Point(2, 79)
        Me.PanelCentro.Name = "PanelCentro"
        Me.PanelCentro.Size = New System.Drawing.Size(951, 28)
        Me.PanelCentro.TabIndex = 3
        '
        'LNCentros
        '
        Me.LNCentros.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LNCentros.Appearance.ForeColor = System.Drawing.Color.White
        Me.LNCentros.Appearance.Options.UseBackColor = True
        Me.LNCentros.Appearance.Options.UseForeColor = True
        Me.LNCentros.Location = New System.Drawing.Point(280, 7)
        Me.LNCentros.Name = "LNCentros"
        Me.LNCentros.Size = New System.Drawing.Size(18, 13)
        Me.LNCentros.TabIndex = 5
        Me.LNCentros.Text = "300"
        '
        'LNombreCentro
        '
        Me.LNombreCentro.Location = New System.Drawing.Point(418, 7)
        Me.LNombreCentro.Name = "LNombreCentro"
        Me.LNombreCentro.Size = New System.Drawing.Size(70, 13)
        Me.LNombreCentro.TabIndex = 4
        Me.LNombreCentro.Text = "NombreCentro"
        '
        'CoCentro
        '
        Me.CoCentro.Location = New System.Drawing.Point(80, 4)
        Me.CoCentro.Name = "CoCentro"
        Me.CoCentro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoCentro.Size = New System.Drawing.Size(197, 20)
        Me.CoCentro.TabIndex = 1
        '
        'LCodCentro
        '
        Me.LCodCentro.Location = New System.Drawing.Point(323, 7)
        Me.LCodCentro.Name = "LCodCentro"
        Me.LCodCentro.Size = New System.Drawing.Size(52, 13)
        Me.LCodCentro.TabIndex = 3
        Me.LCodCentro.Text = "CodCentro"
        '
        'LCentro
        '
        Me.LCentro.Location = New System.Drawing.Point(16, 7)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.Size = New System.Drawing.Size(33, 13)
        Me.LCentro.TabIndex = 0
        Me.LCentro.Text = "Centro"
        '
        'PanelTercero
        '
        Me.PanelTercero.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTercero.Appearance.Options.UseBackColor = True
        Me.PanelTercero.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTercero.Controls.Add(Me.LNTerceros)
        Me.PanelTercero.Controls.Add(Me.LNombreTercero)
        Me.PanelTercero.Controls.Add(Me.LCodTercero)
        Me.PanelTercero.Controls.Add(Me.CoTercero)
        Me.PanelTercero.Controls.Add(Me.LTercero)
        Me.PanelTercero.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTercero.Location = New System.Drawing.Point(2, 51)
        Me.PanelTercero.Name = "PanelTercero"
        Me.PanelTercero.Size = New System.Drawing.Size(951, 28)
        Me.PanelTercero.TabIndex = 2
        '
        'LNTerceros
        '
        Me.LNTerceros.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LNTerceros.Appearance.ForeColor = System.Drawing.Color.White
        Me.LNTerceros.Appearance.Options.UseBackColor = True
        Me.LNTerceros.Appearance.Options.UseForeColor = True
        Me.LNTerceros.Location = New System.Drawing.Point(280, 7)
        Me.LNTerceros.Name = "LNTerceros"
        Me.LNTerceros.Size = New System.Drawing.Size(18, 13)
        Me.LNTerceros.TabIndex = 5
        Me.LNTerceros.Text = "300"
        '
        'LNombreTercero
        '
        Me.LNombreTercero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNombreTercero.Appearance.Options.UseFont = True
        Me.LNombreTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LNombreTercero.Location = New System.Drawing.Point(418, 5)
        Me.LNombreTercero.Name = "LNombreTercero"
        Me.LNombreTercero.Size = New System.Drawing.Size(99, 16)
        Me.LNombreTercero.TabIndex = 4
        Me.LNombreTercero.Text = "NombreTercero"
        '
        'LCodTercero
        '
        Me.LCodTercero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCodTercero.Appearance.Options.UseFont = True
        Me.LCodTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LCodTercero.Location = New System.Drawing.Point(323, 5)
        Me.LCodTercero.Name = "LCodTercero"
        Me.LCodTercero.Size = New System.Drawing.Size(74, 16)
        Me.LCodTercero.TabIndex = 3
        Me.LCodTercero.Text = "CodTercero"
        '
        'CoTercero
        '
        Me.CoTercero.Location = New System.Drawing.Point(80, 4)
        Me.CoTercero.Name = "CoTercero"
        Me.CoTercero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTercero.Size = New System.Drawing.Size(197, 20)
        Me.CoTercero.TabIndex = 1
        '
        'LTercero
        '
        Me.LTercero.Location = New System.Drawing.Point(16, 7)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.Size = New System.Drawing.Size(37, 13)
        Me.LTercero.TabIndex = 0
        Me.LTercero.Text = "Tercero"
        '
        'PanelTipoTercero
        '
        Me.PanelTipoTercero.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTipoTercero.Appearance.Options.UseBackColor = True
        Me.PanelTipoTercero.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelTipoTercero.Controls.Add(Me.LNTiposTercero)
        Me.PanelTipoTercero.Controls.Add(Me.LCodTipoTercero)
        Me.PanelTipoTercero.Controls.Add(Me.LTipoTercero)
        Me.PanelTipoTercero.Controls.Add(Me.CoTipoTercero)
        Me.PanelTipoTercero.Controls.Add(Me.LNombreTipoTercero)
        Me.PanelTipoTercero.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTipoTercero.Location = New System.Drawing.Point(2, 23)
        Me.PanelTipoTercero.Name = "PanelTipoTercero"
        Me.PanelTipoTercero.Size = New System.Drawing.Size(951, 28)
        Me.PanelTipoTercero.TabIndex = 1
        '
        'LNTiposTercero
        '
        Me.LNTiposTercero.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LNTiposTercero.Appearance.ForeColor = System.Drawing.Color.White
        Me.LNTiposTercero.Appearance.Options.UseBackColor = True
        Me.LNTiposTercero.Appearance.Options.UseForeColor = True
        Me.LNTiposTercero.Location = New System.Drawing.Point(280, 7)
        Me.LNTiposTercero.Name = "LNTiposTercero"
        Me.LNTiposTercero.Size = New System.Drawing.Size(18, 13)
        Me.LNTiposTercero.TabIndex = 2
        Me.LNTiposTercero.Text = "300"
        '
        'LCodTipoTercero
        '
        Me.LCodTipoTercero.Location = New System.Drawing.Point(323, 7)
        Me.LCodTipoTercero.Name = "LCodTipoTercero"
        Me.LCodTipoTercero.Size = New System.Drawing.Size(39, 13)
        Me.LCodTipoTercero.TabIndex = 3
        Me.LCodTipoTercero.Text = "CodTipo"
        '
        'LTipoTercero
        '
        Me.LTipoTercero.Location = New System.Drawing.Point(16, 7)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.Size = New System.Drawing.Size(20, 13)
        Me.LTipoTercero.TabIndex = 0
        Me.LTipoTercero.Text = "Tipo"
        '
        'CoTipoTercero
        '
        Me.CoTipoTercero.Location = New System.Drawing.Point(80, 4)
        Me.CoTipoTercero.Name = "CoTipoTercero"
        Me.CoTipoTercero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipoTercero.Size = New System.Drawing.Size(197, 20)
        Me.CoTipoTercero.TabIndex = 1
        '
        'LNombreTipoTercero
        '
        Me.LNombreTipoTercero.Location = New System.Drawing.Point(418, 7)
        Me.LNombreTipoTercero.Name = "LNombreTipoTercero"
        Me.LNombreTipoTercero.Size = New System.Drawing.Size(57, 13)
        Me.LNombreTipoTercero.TabIndex = 4
        Me.LNombreTipoTercero.Text = "NombreTipo"
        '
        'GrLote
        '
        Me.GrLote.Controls.Add(Me.BLote)
        Me.GrLote.Controls.Add(Me.TLote)
        Me.GrLote.Location = New System.Drawing.Point(15, 16)
        Me.GrLote.Name = "GrLote"
        Me.GrLote.Size = New System.Drawing.Size(189, 84)
        Me.GrLote.TabIndex = 0
        Me.GrLote.Text = "LOTE"
        '
        'BLote
        '
        Me.BLote.Location = New System.Drawing.Point(137, 34)
        Me.BLote.Name = "BLote"
        Me.BLote.Size = New System.Drawing.Size(47, 29)
        Me.BLote.TabIndex = 1
        Me.BLote.Text = "..."
        '
        'TLote
        '
        Me.TLote.Location = New System.Drawing.Point(12, 33)
        Me.TLote.Name = "TLote"
        Me.TLote.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote.Properties.Appearance.Options.UseFont = True
        Me.TLote.Size = New System.Drawing.Size(119, 32)
        Me.TLote.TabIndex = 0
        '
        'XtraTabPageExpedicion
        '
        Me.XtraTabPageExpedicion.Controls.Add(Me.GrTransporte)
        Me.XtraTabPageExpedicion.Controls.Add(Me.GrDUA)
        Me.XtraTabPageExpedicion.Controls.Add(Me.GrDestinatario)
        Me.XtraTabPageExpedicion.Controls.Add(Me.GrExpedidor)
        Me.XtraTabPageExpedicion.Name = "XtraTabPageExpedicion"
        Me.XtraTabPageExpedicion.Size = New System.Drawing.Size(988, 618)
        Me.XtraTabPageExpedicion.Text = "EXPEDICIÓN"
        '
        'GrTransporte
        '
        Me.GrTransporte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTransporte.Location = New System.Drawing.Point(13, 300)
        Me.GrTransporte.Name = "GrTransporte"
        Me.GrTransporte.Size = New System.Drawing.Size(730, 181)
        Me.GrTransporte.TabIndex = 4
        Me.GrTransporte.Text = "DATOS DE TRANSPORTE"
        '
        'GrDUA
        '
        Me.GrDUA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDUA.Location = New System.Drawing.Point(13, 234)
        Me.GrDUA.Name = "GrDUA"
        Me.GrDUA.Size = New System.Drawing.Size(730, 60)
        Me.GrDUA.TabIndex = 3
        Me.GrDUA.Text = "DUA DE SALIDA"
        '
        'GrDestinatario
        '
        Me.GrDestinatario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDestinatario.Controls.Add(Me.PanelControl6)
        Me.GrDestinatario.Controls.Add(Me.PanelControl7)
        Me.GrDestinatario.Controls.Add(Me.PanelControl8)
        Me.GrDestinatario.Location = New System.Drawing.Point(13, 117)
        Me.GrDestinatario.Name = "GrDestinatario"
        Me.GrDestinatario.Size = New System.Drawing.Size(730, 111)
        Me.GrDestinatario.TabIndex = 2
        Me.GrDestinatario.Text = "DESTINATARIO"
        '
        'PanelControl6
        '
        Me.PanelControl6.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelControl6.Appearance.Options.UseBackColor = True
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.LDestNCentros)
        Me.PanelControl6.Controls.Add(Me.LDestCentroNombre)
        Me.PanelControl6.Controls.Add(Me.CoDestCentro)
        Me.PanelControl6.Controls.Add(Me.LDestCentro)
        Me.PanelControl6.Controls.Add(Me.LabelControl11)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(2, 79)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(726, 28)
        Me.PanelControl6.TabIndex = 6
        '
        'LDestNCentros
        '
        Me.LDestNCentros.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LDestNCentros.Appearance.ForeColor = System.Drawing.Color.White
        Me.LDestNCentros.Appearance.Options.UseBackColor = True
        Me.LDestNCentros.Appearance.Options.UseForeColor = True
        Me.LDestNCentros.Location = New System.Drawing.Point(280, 7)
        Me.LDestNCentros.Name = "LDestNCentros"
        Me.LDestNCentros.Size = New System.Drawing.Size(18, 13)
        Me.LDestNCentros.TabIndex = 5
        Me.LDestNCentros.Text = "300"
        '
        'LDestCentroNombre
        '
        Me.LDestCentroNombre.Location = New System.Drawing.Point(418, 7)
        Me.LDestCentroNombre.Name = "LDestCentroNombre"
        Me.LDestCentroNombre.Size = New System.Drawing.Size(70, 13)
        Me.LDestCentroNombre.TabIndex = 4
        Me.LDestCentroNombre.Text = "NombreCentro"
        '
        'CoDestCentro
        '
        Me.CoDestCentro.Location = New System.Drawing.Point(80, 4)
        Me.CoDestCentro.Name = "CoDestCentro"
        Me.CoDestCentro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoDestCentro.Size = New System.Drawing.Size(197, 20)
        Me.CoDestCentro.TabIndex = 1
        '
        'LDestCentro
        '
        Me.LDestCentro.Location = New System.Drawing.Point(323, 7)
        Me.LDestCentro.Name = "LDestCentro"
        Me.LDestCentro.Size = New System.Drawing.Size(52, 13)
        Me.LDestCentro.TabIndex = 3
        Me.LDestCentro.Text = "CodCentro"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(16, 7)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl11.TabIndex = 0
        Me.LabelControl11.Text = "Centro"
        '
        'PanelControl7
        '
        Me.PanelControl7.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelControl7.Appearance.Options.UseBackColor = True
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.LDestNTerceros)
        Me.PanelControl7.Controls.Add(Me.LDestTerceroNombre)
        Me.PanelControl7.Controls.Add(Me.LDestTercero)
        Me.PanelControl7.Controls.Add(Me.CoDestTercero)
        Me.PanelControl7.Controls.Add(Me.LabelControl15)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(2, 51)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(726, 28)
        Me.PanelControl7.TabIndex = 5
        '
        'LDestNTerceros
        '
        Me.LDestNTerceros.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LDestNTerceros.Appearance.ForeColor = System.Drawing.Color.White
        Me.LDestNTerceros.Appearance.Options.UseBackColor = True
        Me.LDestNTerceros.Appearance.Options.UseForeColor = True
        Me.LDestNTerceros.Location = New System.Drawing.Point(280, 7)
        Me.LDestNTerceros.Name = "LDestNTerceros"
        Me.LDestNTerceros.Size = New System.Drawing.Size(18, 13)
        Me.LDestNTerceros.TabIndex = 5
        Me.LDestNTerceros.Text = "300"
        '
        'LDestTerceroNombre
        '
        Me.LDestTerceroNombre.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDestTerceroNombre.Appearance.Options.UseFont = True
        Me.LDestTerceroNombre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LDestTerceroNombre.Location = New System.Drawing.Point(418, 5)
        Me.LDestTerceroNombre.Name = "LDestTerceroNombre"
        Me.LDestTerceroNombre.Size = New System.Drawing.Size(99, 16)
        Me.LDestTerceroNombre.TabIndex = 4
        Me.LDestTerceroNombre.Text = "NombreTercero"
        '
        'LDestTercero
        '
        Me.LDestTercero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDestTercero.Appearance.Options.UseFont = True
        Me.LDestTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LDestTercero.Location = New System.Drawing.Point(323, 5)
        Me.LDestTercero.Name = "LDestTercero"
        Me.LDestTercero.Size = New System.Drawing.Size(74, 16)
        Me.LDestTercero.TabIndex = 3
        Me.LDestTercero.Text = "CodTercero"
        '
        'CoDestTercero
        '
        Me.CoDestTercero.Location = New System.Drawing.Point(80, 4)
        Me.CoDestTercero.Name = "CoDestTercero"
        Me.CoDestTercero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoDestTercero.Size = New System.Drawing.Size(197, 20)
        Me.CoDestTercero.TabIndex = 1
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(16, 7)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl15.TabIndex = 0
        Me.LabelControl15.Text = "Tercero"
        '
        'PanelControl8
        '
        Me.PanelControl8.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelControl8.Appearance.Options.UseBackColor = True
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.LdestNTipos)
        Me.PanelControl8.Controls.Add(Me.LDestTipo)
        Me.PanelControl8.Controls.Add(Me.LabelControl18)
        Me.PanelControl8.Controls.Add(Me.CoDestTipo)
        Me.PanelControl8.Controls.Add(Me.LDestTipoNombre)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl8.Location = New System.Drawing.Point(2, 23)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(726, 28)
        Me.PanelControl8.TabIndex = 4
        '
        'LdestNTipos
        '
        Me.LdestNTipos.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LdestNTipos.Appearance.ForeColor = System.Drawing.Color.White
        Me.LdestNTipos.Appearance.Options.UseBackColor = True
        Me.LdestNTipos.Appearance.Options.UseForeColor = True
        Me.LdestNTipos.Location = New System.Drawing.Point(280, 7)
        Me.LdestNTipos.Name = "LdestNTipos"
        Me.LdestNTipos.Size = New System.Drawing.Size(18, 13)
        Me.LdestNTipos.TabIndex = 2
        Me.LdestNTipos.Text = "300"
        '
        'LDestTipo
        '
        Me.LDestTipo.Location = New System.Drawing.Point(323, 7)
        Me.LDestTipo.Name = "LDestTipo"
        Me.LDestTipo.Size = New System.Drawing.Size(39, 13)
        Me.LDestTipo.TabIndex = 3
        Me.LDestTipo.Text = "CodTipo"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(16, 7)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl18.TabIndex = 0
        Me.LabelControl18.Text = "Tipo"
        '
        'CoDestTipo
        '
        Me.CoDestTipo.Location = New System.Drawing.Point(80, 4)
        Me.CoDestTipo.Name = "CoDestTipo"
        Me.CoDestTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoDestTipo.Size = New System.Drawing.Size(197, 20)
        Me.CoDestTipo.TabIndex = 1
        '
        'LDestTipoNombre
        '
        Me.LDestTipoNombre.Location = New System.Drawing.Point(418, 7)
        Me.LDestTipoNombre.Name = "LDestTipoNombre"
        Me.LDestTipoNombre.Size = New System.Drawing.Size(57, 13)
        Me.LDestTipoNombre.TabIndex = 4
        Me.LDestTipoNombre.Text = "NombreTipo"
        '
        'GrExpedidor
        '
        Me.GrExpedidor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrExpedidor.Location = New System.Drawing.Point(13, 12)
        Me.GrExpedidor.Name = "GrExpedidor"
        Me.GrExpedidor.Size = New System.Drawing.Size(730, 99)
        Me.GrExpedidor.TabIndex = 1
        Me.GrExpedidor.Text = "EXPEDIDOR / REMITENTE"
        '
        'XtraTabPageDetalle
        '
        Me.XtraTabPageDetalle.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPageDetalle.Name = "XtraTabPageDetalle"
        Me.XtraTabPageDetalle.Size = New System.Drawing.Size(988, 618)
        Me.XtraTabPageDetalle.Text = "DETALLE"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridDepo)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.PanelControl3)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridProcesar)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.PanelControl4)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(988, 618)
        Me.SplitContainerControl1.SplitterPosition = 328
        Me.SplitContainerControl1.TabIndex = 4
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GridDepo
        '
        Me.GridDepo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDepo.Location = New System.Drawing.Point(0, 42)
        Me.GridDepo.MainView = Me.GridView1
        Me.GridDepo.Name = "GridDepo"
        Me.GridDepo.Size = New System.Drawing.Size(988, 286)
        Me.GridDepo.TabIndex = 54
        Me.GridDepo.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridDepo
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
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.TTop)
        Me.PanelControl3.Controls.Add(Me.LabelControl9)
        Me.PanelControl3.Controls.Add(Me.BRehacerListas)
        Me.PanelControl3.Controls.Add(Me.LProcesoPrevio)
        Me.PanelControl3.Controls.Add(Me.ChOmitirProcesados)
        Me.PanelControl3.Controls.Add(Me.LSeleccionBultos)
        Me.PanelControl3.Controls.Add(Me.LabelControl8)
        Me.PanelControl3.Controls.Add(Me.LabelControl5)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(988, 42)
        Me.PanelControl3.TabIndex = 0
        '
        'TTop
        '
        Me.TTop.Location = New System.Drawing.Point(240, 19)
        Me.TTop.Name = "TTop"
        Me.TTop.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.TTop.Size = New System.Drawing.Size(72, 20)
        Me.TTop.TabIndex = 1
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(212, 23)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(22, 13)
        Me.LabelControl9.TabIndex = 64
        Me.LabelControl9.Text = "TOP"
        '
        'BRehacerListas
        '
        Me.BRehacerListas.ImageOptions.Image = CType(resources.GetObject("BRehacerListas.ImageOptions.Image"), System.Drawing.Image)
        Me.BRehacerListas.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.BRehacerListas.Location = New System.Drawing.Point(5, 6)
        Me.BRehacerListas.Name = "BRehacerListas"
        Me.BRehacerListas.Size = New System.Drawing.Size(46, 31)
        Me.BRehacerListas.TabIndex = 63
        '
        'LProcesoPrevio
        '
        Me.LProcesoPrevio.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LProcesoPrevio.Appearance.Options.UseFont = True
        Me.LProcesoPrevio.Location = New System.Drawing.Point(356, 23)
        Me.LProcesoPrevio.Name = "LProcesoPrevio"
        Me.LProcesoPrevio.Size = New System.Drawing.Size(91, 13)
        Me.LProcesoPrevio.TabIndex = 62
        Me.LProcesoPrevio.Text = "(ProcesoPrevio)"
        '
        'ChOmitirProcesados
        '
        Me.ChOmitirProcesados.EditValue = True
        Me.ChOmitirProcesados.Location = New System.Drawing.Point(688, 20)
        Me.ChOmitirProcesados.Name = "ChOmitirProcesados"
        Me.ChOmitirProcesados.Properties.Caption = "Omitir elementos que han pasado por este proceso"
        Me.ChOmitirProcesados.Size = New System.Drawing.Size(291, 20)
        Me.ChOmitirProcesados.TabIndex = 61
        '
        'LSeleccionBultos
        '
        Me.LSeleccionBultos.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LSeleccionBultos.Appearance.Options.UseFont = True
        Me.LSeleccionBultos.Location = New System.Drawing.Point(661, 23)
        Me.LSeleccionBultos.Name = "LSeleccionBultos"
        Me.LSeleccionBultos.Size = New System.Drawing.Size(7, 13)
        Me.LSeleccionBultos.TabIndex = 60
        Me.LSeleccionBultos.Text = "0"
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(522, 23)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(123, 13)
        Me.LabelControl8.TabIndex = 59
        Me.LabelControl8.Text = "Nº bultos en selección"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(57, 24)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(138, 13)
        Me.LabelControl5.TabIndex = 0
        Me.LabelControl5.Text = "ELEMENTOS EN DEPÓSITO"
        '
        'GridProcesar
        '
        Me.GridProcesar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridProcesar.Location = New System.Drawing.Point(0, 42)
        Me.GridProcesar.MainView = Me.GridView2
        Me.GridProcesar.Name = "GridProcesar"
        Me.GridProcesar.Size = New System.Drawing.Size(988, 238)
        Me.GridProcesar.TabIndex = 55
        Me.GridProcesar.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridProcesar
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
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.BBajarPorId)
        Me.PanelControl4.Controls.Add(Me.BBajarParte)
        Me.PanelControl4.Controls.Add(Me.BSubir)
        Me.PanelControl4.Controls.Add(Me.BBajar)
        Me.PanelControl4.Controls.Add(Me.LabelControl6)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(988, 42)
        Me.PanelControl4.TabIndex = 1
        '
        'BBajarPorId
        '
        Me.BBajarPorId.ImageOptions.Image = CType(resources.GetObject("BBajarPorId.ImageOptions.Image"), System.Drawing.Image)
        Me.BBajarPorId.Location = New System.Drawing.Point(406, 5)
        Me.BBajarPorId.Name = "BBajarPorId"
        Me.BBajarPorId.Size = New System.Drawing.Size(108, 31)
        Me.BBajarPorId.TabIndex = 58
        Me.BBajarPorId.Text = "Bajar por ID"
        '
        'BBajarParte
        '
        Me.BBajarParte.ImageOptions.Image = CType(resources.GetObject("BBajarParte.ImageOptions.Image"), System.Drawing.Image)
        Me.BBajarParte.Location = New System.Drawing.Point(298, 5)
        Me.BBajarParte.Name = "BBajarParte"
        Me.BBajarParte.Size = New System.Drawing.Size(102, 31)
        Me.BBajarParte.TabIndex = 57
        Me.BBajarParte.Text = "Bajar parte"
        '
        'BSubir
        '
        Me.BSubir.ImageOptions.Image = CType(resources.GetObject("BSubir.ImageOptions.Image"), System.Drawing.Image)
        Me.BSubir.Location = New System.Drawing.Point(572, 6)
        Me.BSubir.Name = "BSubir"
        Me.BSubir.Size = New System.Drawing.Size(39, 31)
        Me.BSubir.TabIndex = 56
        Me.BSubir.ToolTip = "Subir selección"
        '
        'BBajar
        '
        Me.BBajar.ImageOptions.Image = CType(resources.GetObject("BBajar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBajar.Location = New System.Drawing.Point(170, 5)
        Me.BBajar.Name = "BBajar"
        Me.BBajar.Size = New System.Drawing.Size(122, 31)
        Me.BBajar.TabIndex = 55
        Me.BBajar.Text = "Bajar selección"
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(5, 24)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(137, 13)
        Me.LabelControl6.TabIndex = 0
        Me.LabelControl6.Text = "ELEMENTOS A PROCESAR"
        '
        'XtraTabPageObservacion
        '
        Me.XtraTabPageObservacion.Controls.Add(Me.TObservaciones)
        Me.XtraTabPageObservacion.Name = "XtraTabPageObservacion"
        Me.XtraTabPageObservacion.Size = New System.Drawing.Size(988, 618)
        Me.XtraTabPageObservacion.Text = "OBSERVACIONES"
        '
        'TObservaciones
        '
        Me.TObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Size = New System.Drawing.Size(988, 618)
        Me.TObservaciones.TabIndex = 5
        '
        'XtraTabPageResumen
        '
        Me.XtraTabPageResumen.Controls.Add(Me.GridResumen)
        Me.XtraTabPageResumen.Controls.Add(Me.PanelControl5)
        Me.XtraTabPageResumen.Name = "XtraTabPageResumen"
        Me.XtraTabPageResumen.Size = New System.Drawing.Size(988, 618)
        Me.XtraTabPageResumen.Text = "RESUMEN"
        '
        'GridResumen
        '
        Me.GridResumen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridResumen.Location = New System.Drawing.Point(0, 53)
        Me.GridResumen.MainView = Me.GridView3
        Me.GridResumen.Name = "GridResumen"
        Me.GridResumen.Size = New System.Drawing.Size(988, 565)
        Me.GridResumen.TabIndex = 55
        Me.GridResumen.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridResumen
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
        'PanelControl5
        '
        Me.PanelControl5.Controls.Add(Me.LUbicacionDefecto)
        Me.PanelControl5.Controls.Add(Me.LLUbicacion)
        Me.PanelControl5.Controls.Add(Me.CoUbicacion)
        Me.PanelControl5.Controls.Add(Me.ChVerLote2)
        Me.PanelControl5.Controls.Add(Me.ChVerLote)
        Me.PanelControl5.Controls.Add(Me.BCambiarPesoSalida)
        Me.PanelControl5.Controls.Add(Me.BCancelar2)
        Me.PanelControl5.Controls.Add(Me.BFinalizar)
        Me.PanelControl5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl5.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl5.Name = "PanelControl5"
        Me.PanelControl5.Size = New System.Drawing.Size(988, 53)
        Me.PanelControl5.TabIndex = 5
        '
        'LUbicacionDefecto
        '
        Me.LUbicacionDefecto.Location = New System.Drawing.Point(777, 3)
        Me.LUbicacionDefecto.Name = "LUbicacionDefecto"
        Me.LUbicacionDefecto.Size = New System.Drawing.Size(12, 13)
        Me.LUbicacionDefecto.TabIndex = 14
        Me.LUbicacionDefecto.Text = "..."
        '
        'LLUbicacion
        '
        Me.LLUbicacion.Location = New System.Drawing.Point(728, 22)
        Me.LLUbicacion.Name = "LLUbicacion"
        Me.LLUbicacion.Size = New System.Drawing.Size(45, 13)
        Me.LLUbicacion.TabIndex = 12
        Me.LLUbicacion.Text = "Ubicación"
        '
        'CoUbicacion
        '
        Me.CoUbicacion.Location = New System.Drawing.Point(777, 19)
        Me.CoUbicacion.Name = "CoUbicacion"
        Me.CoUbicacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoUbicacion.Size = New System.Drawing.Size(197, 20)
        Me.CoUbicacion.TabIndex = 13
        '
        'ChVerLote2
        '
        Me.ChVerLote2.Location = New System.Drawing.Point(443, 28)
        Me.ChVerLote2.Name = "ChVerLote2"
        Me.ChVerLote2.Properties.Caption = "Ver lote2"
        Me.ChVerLote2.Size = New System.Drawing.Size(75, 20)
        Me.ChVerLote2.TabIndex = 11
        '
        'ChVerLote
        '
        Me.ChVerLote.Location = New System.Drawing.Point(443, 10)
        Me.ChVerLote.Name = "ChVerLote"
        Me.ChVerLote.Properties.Caption = "Ver lote"
        Me.ChVerLote.Size = New System.Drawing.Size(75, 20)
        Me.ChVerLote.TabIndex = 10
        '
        'BCambiarPesoSalida
        '
        Me.BCambiarPesoSalida.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BCambiarPesoSalida.Appearance.Options.UseFont = True
        Me.BCambiarPesoSalida.ImageOptions.Image = My.Resources.Imagenes.services
        Me.BCambiarPesoSalida.Location = New System.Drawing.Point(524, 10)
        Me.BCambiarPesoSalida.Name = "BCambiarPesoSalida"
        Me.BCambiarPesoSalida.Size = New System.Drawing.Size(187, 33)
        Me.BCambiarPesoSalida.TabIndex = 9
        Me.BCambiarPesoSalida.Text = "Cambiar peso de salida"
        '
        'BCancelar2
        '
        Me.BCancelar2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BCancelar2.Appearance.Options.UseFont = True
        Me.BCancelar2.ImageOptions.Image = My.Resources.Imagenes.Cancelar
        Me.BCancelar2.Location = New System.Drawing.Point(198, 10)
        Me.BCancelar2.Name = "BCancelar2"
        Me.BCancelar2.Size = New System.Drawing.Size(131, 33)
        Me.BCancelar2.TabIndex = 8
        Me.BCancelar2.Text = "Cancelar"
        '
        'BFinalizar
        '
        Me.BFinalizar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BFinalizar.Appearance.Options.UseFont = True
        Me.BFinalizar.ImageOptions.Image = My.Resources.Imagenes.Aceptar_16
        Me.BFinalizar.Location = New System.Drawing.Point(21, 9)
        Me.BFinalizar.Name = "BFinalizar"
        Me.BFinalizar.Size = New System.Drawing.Size(150, 33)
        Me.BFinalizar.TabIndex = 7
        Me.BFinalizar.Text = "(F3) &Finalizar"
        '
        'ChMantenerRegistrosDeExpedicionFallida
        '
        Me.ChMantenerRegistrosDeExpedicionFallida.Location = New System.Drawing.Point(82, 496)
        Me.ChMantenerRegistrosDeExpedicionFallida.Name = "ChMantenerRegistrosDeExpedicionFallida"
        Me.ChMantenerRegistrosDeExpedicionFallida.Properties.Caption = "Mantener registros de una expedición anterior fallida"
        Me.ChMantenerRegistrosDeExpedicionFallida.Size = New System.Drawing.Size(297, 20)
        Me.ChMantenerRegistrosDeExpedicionFallida.TabIndex = 8
        '
        'FDepoMovimiento
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 662)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabControl1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FDepoMovimiento"
        Me.Text = "PROCESOS DE MERCANCIA EN DEPOSITO"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageDatosPrincipales.ResumeLayout(False)
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.CoTipoDeposito.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrLote2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrLote2.ResumeLayout(False)
        CType(Me.TLote2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrFecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFecha.ResumeLayout(False)
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrProceso, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrProceso.ResumeLayout(False)
        CType(Me.CoTipoMovimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMermas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoProceso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrCliente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrCliente.ResumeLayout(False)
        CType(Me.PanelCentro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelCentro.ResumeLayout(False)
        Me.PanelCentro.PerformLayout()
        CType(Me.CoCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTercero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTercero.ResumeLayout(False)
        Me.PanelTercero.PerformLayout()
        CType(Me.CoTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTipoTercero, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTipoTercero.ResumeLayout(False)
        Me.PanelTipoTercero.PerformLayout()
        CType(Me.CoTipoTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrLote, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrLote.ResumeLayout(False)
        CType(Me.TLote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageExpedicion.ResumeLayout(False)
        CType(Me.GrTransporte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrDUA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrDestinatario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDestinatario.ResumeLayout(False)
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.CoDestCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.CoDestTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.CoDestTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrExpedidor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageDetalle.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridDepo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        CType(Me.TTop.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChOmitirProcesados.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridProcesar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        Me.XtraTabPageObservacion.ResumeLayout(False)
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageResumen.ResumeLayout(False)
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl5.ResumeLayout(False)
        Me.PanelControl5.PerformLayout()
        CType(Me.CoUbicacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVerLote2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVerLote.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChMantenerRegistrosDeExpedicionFallida.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
