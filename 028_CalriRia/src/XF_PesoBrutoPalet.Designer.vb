Partial Class XF_PesoBrutoPalet
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_PesoBrutoPalet))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BBorrarArticuloFinal = New DevExpress.XtraEditors.SimpleButton()
        Me.LLCodArticuloFinal = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreArticuloFinal = New DevExpress.XtraEditors.LabelControl()
        Me.LCodArticuloFinal = New DevExpress.XtraEditors.LabelControl()
        Me.BCambiarArticulo = New DevExpress.XtraEditors.SimpleButton()
        Me.LArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.LInfoComEti = New System.Windows.Forms.Label()
        Me.TSSCC = New DevExpress.XtraEditors.TextEdit()
        Me.LSSCC = New DevExpress.XtraEditors.LabelControl()
        Me.BCancelar = New DevExpress.XtraEditors.SimpleButton()
        Me.BAceptar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelVisor = New System.Windows.Forms.Panel()
        Me.CoTara = New System.Windows.Forms.ComboBox()
        Me.ChTaraPiezas = New DevExpress.XtraEditors.CheckEdit()
        Me.BTipoPalet = New DevExpress.XtraEditors.SimpleButton()
        Me.BtipoCaja = New DevExpress.XtraEditors.SimpleButton()
        Me.BAjustarPesoBruto = New DevExpress.XtraEditors.SimpleButton()
        Me.BAjustarTaraPalet = New DevExpress.XtraEditors.SimpleButton()
        Me.LTipoRegistro = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoPaletNombre = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoCajaNombre = New DevExpress.XtraEditors.LabelControl()
        Me.TUnidadesCaja = New DevExpress.XtraEditors.TextEdit()
        Me.LLUnidadesCaja = New DevExpress.XtraEditors.LabelControl()
        Me.LLNetoCalc = New System.Windows.Forms.Label()
        Me.LPesoNetoCalc = New System.Windows.Forms.Label()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.TTaraPiezas = New DevExpress.XtraEditors.TextEdit()
        Me.LTaraPiezas = New DevExpress.XtraEditors.LabelControl()
        Me.TTaraPieza = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.TNumPiezas = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LLTipoCaja = New DevExpress.XtraEditors.LabelControl()
        Me.TDiferencia = New DevExpress.XtraEditors.TextEdit()
        Me.LDiferencia = New DevExpress.XtraEditors.LabelControl()
        Me.TTaraReal = New DevExpress.XtraEditors.TextEdit()
        Me.LTaraReal = New DevExpress.XtraEditors.LabelControl()
        Me.TTaraTeorica = New DevExpress.XtraEditors.TextEdit()
        Me.TTaraPalets = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.TTaraCajas = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TTaraPalet = New DevExpress.XtraEditors.TextEdit()
        Me.LTaraPalet = New DevExpress.XtraEditors.LabelControl()
        Me.TTaraCaja = New DevExpress.XtraEditors.TextEdit()
        Me.TNumPalets = New DevExpress.XtraEditors.TextEdit()
        Me.BPesoBruto = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.TNumCajas = New DevExpress.XtraEditors.TextEdit()
        Me.LTaraTeorica = New DevExpress.XtraEditors.LabelControl()
        Me.LNumeroCajas = New DevExpress.XtraEditors.LabelControl()
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.LPesoRecibido = New System.Windows.Forms.Label()
        Me.LLNeto = New System.Windows.Forms.Label()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.LLTara = New System.Windows.Forms.Label()
        Me.CoBasculas = New System.Windows.Forms.ComboBox()
        Me.lkg = New System.Windows.Forms.Label()
        Me.TPesoBruto = New System.Windows.Forms.TextBox()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPagePesaje = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageDetalle = New DevExpress.XtraTab.XtraTabPage()
        Me.GridDetalle = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.BEliminarRegistro = New DevExpress.XtraEditors.SimpleButton()
        Me.BNuevosRegistros = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageTrazabilidad = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelTrazabilidad = New DevExpress.XtraEditors.PanelControl()
        Me.TFechaEnv = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaDes = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaMat = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.BNrsDes = New DevExpress.XtraEditors.SimpleButton()
        Me.BNrsMat = New DevExpress.XtraEditors.SimpleButton()
        Me.BPaisDes = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.BPaisMat = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.BPaisCri = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.BPaisOri = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TimerPeso = New System.Windows.Forms.Timer(Me.components)
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.LLoteDefecto = New DevExpress.XtraEditors.LabelControl()
        Me.LLLoteDefecto = New DevExpress.XtraEditors.LabelControl()
        Me.LReagrupacion = New DevExpress.XtraEditors.LabelControl()
        Me.LLReagrupacion = New DevExpress.XtraEditors.LabelControl()
        Me.LTipoPalet = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TSSCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVisor.SuspendLayout()
        CType(Me.ChTaraPiezas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUnidadesCaja.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraPiezas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraPieza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNumPiezas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDiferencia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraReal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraTeorica.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraPalets.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraCajas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTaraCaja.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNumPalets.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNumCajas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPagePesaje.SuspendLayout()
        Me.XtraTabPageDetalle.SuspendLayout()
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.XtraTabPageTrazabilidad.SuspendLayout()
        CType(Me.PanelTrazabilidad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTrazabilidad.SuspendLayout()
        CType(Me.TFechaEnv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaDes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaMat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BBorrarArticuloFinal)
        Me.PanelTop.Controls.Add(Me.LLCodArticuloFinal)
        Me.PanelTop.Controls.Add(Me.LNombreArticuloFinal)
        Me.PanelTop.Controls.Add(Me.LCodArticuloFinal)
        Me.PanelTop.Controls.Add(Me.BCambiarArticulo)
        Me.PanelTop.Controls.Add(Me.LArticulo)
        Me.PanelTop.Controls.Add(Me.LInfoComEti)
        Me.PanelTop.Controls.Add(Me.TSSCC)
        Me.PanelTop.Controls.Add(Me.LSSCC)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(5, 59)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(944, 139)
        Me.PanelTop.TabIndex = 1
        '
        'BBorrarArticuloFinal
        '
        Me.BBorrarArticuloFinal.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BBorrarArticuloFinal.Appearance.Options.UseFont = True
        Me.BBorrarArticuloFinal.ImageOptions.Image = CType(resources.GetObject("BBorrarArticuloFinal.ImageOptions.Image"), System.Drawing.Image)
        Me.BBorrarArticuloFinal.Location = New System.Drawing.Point(253, 91)
        Me.BBorrarArticuloFinal.Name = "BBorrarArticuloFinal"
        Me.BBorrarArticuloFinal.Size = New System.Drawing.Size(39, 42)
        Me.BBorrarArticuloFinal.TabIndex = 71
        Me.BBorrarArticuloFinal.ToolTip = "Quitar cambio de artículo"
        Me.BBorrarArticuloFinal.Visible = False
        '
        'LLCodArticuloFinal
        '
        Me.LLCodArticuloFinal.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LLCodArticuloFinal.Appearance.Options.UseFont = True
        Me.LLCodArticuloFinal.Location = New System.Drawing.Point(16, 97)
        Me.LLCodArticuloFinal.Name = "LLCodArticuloFinal"
        Me.LLCodArticuloFinal.Size = New System.Drawing.Size(89, 19)
        Me.LLCodArticuloFinal.TabIndex = 70
        Me.LLCodArticuloFinal.Text = "Cambiar a:"
        Me.LLCodArticuloFinal.Visible = False
        '
        'LNombreArticuloFinal
        '
        Me.LNombreArticuloFinal.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LNombreArticuloFinal.Appearance.Options.UseFont = True
        Me.LNombreArticuloFinal.Location = New System.Drawing.Point(304, 97)
        Me.LNombreArticuloFinal.Name = "LNombreArticuloFinal"
        Me.LNombreArticuloFinal.Size = New System.Drawing.Size(15, 19)
        Me.LNombreArticuloFinal.TabIndex = 69
        Me.LNombreArticuloFinal.Text = "..."
        '
        'LCodArticuloFinal
        '
        Me.LCodArticuloFinal.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LCodArticuloFinal.Appearance.Options.UseFont = True
        Me.LCodArticuloFinal.Location = New System.Drawing.Point(143, 97)
        Me.LCodArticuloFinal.Name = "LCodArticuloFinal"
        Me.LCodArticuloFinal.Size = New System.Drawing.Size(15, 19)
        Me.LCodArticuloFinal.TabIndex = 68
        Me.LCodArticuloFinal.Text = "..."
        '
        'BCambiarArticulo
        '
        Me.BCambiarArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BCambiarArticulo.Appearance.Options.UseFont = True
        Me.BCambiarArticulo.ImageOptions.Image = CType(resources.GetObject("BCambiarArticulo.ImageOptions.Image"), System.Drawing.Image)
        Me.BCambiarArticulo.Location = New System.Drawing.Point(767, 9)
        Me.BCambiarArticulo.Name = "BCambiarArticulo"
        Me.BCambiarArticulo.Size = New System.Drawing.Size(172, 47)
        Me.BCambiarArticulo.TabIndex = 67
        Me.BCambiarArticulo.TabStop = False
        Me.BCambiarArticulo.Text = "Cambiar artículo"
        '
        'LArticulo
        '
        Me.LArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LArticulo.Appearance.Options.UseFont = True
        Me.LArticulo.Location = New System.Drawing.Point(90, 66)
        Me.LArticulo.Name = "LArticulo"
        Me.LArticulo.Size = New System.Drawing.Size(15, 19)
        Me.LArticulo.TabIndex = 27
        Me.LArticulo.Text = "..."
        '
        'LInfoComEti
        '
        Me.LInfoComEti.BackColor = System.Drawing.Color.Purple
        Me.LInfoComEti.Location = New System.Drawing.Point(21, 27)
        Me.LInfoComEti.Name = "LInfoComEti"
        Me.LInfoComEti.Size = New System.Drawing.Size(8, 8)
        Me.LInfoComEti.TabIndex = 26
        '
        'TSSCC
        '
        Me.TSSCC.Enabled = False
        Me.TSSCC.Location = New System.Drawing.Point(90, 10)
        Me.TSSCC.Name = "TSSCC"
        Me.TSSCC.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TSSCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 25.0!)
        Me.TSSCC.Properties.Appearance.Options.UseBackColor = True
        Me.TSSCC.Properties.Appearance.Options.UseFont = True
        Me.TSSCC.Size = New System.Drawing.Size(651, 46)
        Me.TSSCC.TabIndex = 25
        '
        'LSSCC
        '
        Me.LSSCC.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LSSCC.Appearance.Options.UseFont = True
        Me.LSSCC.Location = New System.Drawing.Point(35, 22)
        Me.LSSCC.Name = "LSSCC"
        Me.LSSCC.Size = New System.Drawing.Size(42, 19)
        Me.LSSCC.TabIndex = 24
        Me.LSSCC.Text = "SSCC"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.Appearance.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.BCancelar.Appearance.Options.UseFont = True
        Me.BCancelar.ImageOptions.Image = CType(resources.GetObject("BCancelar.ImageOptions.Image"), System.Drawing.Image)
        Me.BCancelar.Location = New System.Drawing.Point(769, 3)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(172, 43)
        Me.BCancelar.TabIndex = 0
        Me.BCancelar.Text = "(F11) Cancelar"
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.BAceptar.Appearance.Options.UseFont = True
        Me.BAceptar.ImageOptions.Image = CType(resources.GetObject("BAceptar.ImageOptions.Image"), System.Drawing.Image)
        Me.BAceptar.Location = New System.Drawing.Point(679, 350)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(203, 92)
        Me.BAceptar.TabIndex = 2
        Me.BAceptar.Text = "(F3) Aceptar"
        '
        'PanelVisor
        '
        Me.PanelVisor.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.PanelVisor.Controls.Add(Me.CoTara)
        Me.PanelVisor.Controls.Add(Me.ChTaraPiezas)
        Me.PanelVisor.Controls.Add(Me.BTipoPalet)
        Me.PanelVisor.Controls.Add(Me.BtipoCaja)
        Me.PanelVisor.Controls.Add(Me.BAjustarPesoBruto)
        Me.PanelVisor.Controls.Add(Me.BAjustarTaraPalet)
        Me.PanelVisor.Controls.Add(Me.LTipoRegistro)
        Me.PanelVisor.Controls.Add(Me.LTipoPaletNombre)
        Me.PanelVisor.Controls.Add(Me.LTipoCajaNombre)
        Me.PanelVisor.Controls.Add(Me.TUnidadesCaja)
        Me.PanelVisor.Controls.Add(Me.LLUnidadesCaja)
        Me.PanelVisor.Controls.Add(Me.LLNetoCalc)
        Me.PanelVisor.Controls.Add(Me.LPesoNetoCalc)
        Me.PanelVisor.Controls.Add(Me.LabelControl10)
        Me.PanelVisor.Controls.Add(Me.TTaraPiezas)
        Me.PanelVisor.Controls.Add(Me.LTaraPiezas)
        Me.PanelVisor.Controls.Add(Me.TTaraPieza)
        Me.PanelVisor.Controls.Add(Me.LabelControl13)
        Me.PanelVisor.Controls.Add(Me.TNumPiezas)
        Me.PanelVisor.Controls.Add(Me.LabelControl14)
        Me.PanelVisor.Controls.Add(Me.LabelControl11)
        Me.PanelVisor.Controls.Add(Me.BAceptar)
        Me.PanelVisor.Controls.Add(Me.LLTipoCaja)
        Me.PanelVisor.Controls.Add(Me.TDiferencia)
        Me.PanelVisor.Controls.Add(Me.LDiferencia)
        Me.PanelVisor.Controls.Add(Me.TTaraReal)
        Me.PanelVisor.Controls.Add(Me.LTaraReal)
        Me.PanelVisor.Controls.Add(Me.TTaraTeorica)
        Me.PanelVisor.Controls.Add(Me.TTaraPalets)
        Me.PanelVisor.Controls.Add(Me.LabelControl5)
        Me.PanelVisor.Controls.Add(Me.TTaraCajas)
        Me.PanelVisor.Controls.Add(Me.LabelControl6)
        Me.PanelVisor.Controls.Add(Me.TTaraPalet)
        Me.PanelVisor.Controls.Add(Me.LTaraPalet)
        Me.PanelVisor.Controls.Add(Me.TTaraCaja)
        Me.PanelVisor.Controls.Add(Me.TNumPalets)
        Me.PanelVisor.Controls.Add(Me.BPesoBruto)
        Me.PanelVisor.Controls.Add(Me.LabelControl3)
        Me.PanelVisor.Controls.Add(Me.LabelControl2)
        Me.PanelVisor.Controls.Add(Me.TNumCajas)
        Me.PanelVisor.Controls.Add(Me.LTaraTeorica)
        Me.PanelVisor.Controls.Add(Me.LNumeroCajas)
        Me.PanelVisor.Controls.Add(Me.LInfoCom)
        Me.PanelVisor.Controls.Add(Me.LPesoRecibido)
        Me.PanelVisor.Controls.Add(Me.LLNeto)
        Me.PanelVisor.Controls.Add(Me.LPesoNeto)
        Me.PanelVisor.Controls.Add(Me.LLTara)
        Me.PanelVisor.Controls.Add(Me.CoBasculas)
        Me.PanelVisor.Controls.Add(Me.lkg)
        Me.PanelVisor.Controls.Add(Me.TPesoBruto)
        Me.PanelVisor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVisor.Location = New System.Drawing.Point(3, 3)
        Me.PanelVisor.Name = "PanelVisor"
        Me.PanelVisor.Size = New System.Drawing.Size(936, 471)
        Me.PanelVisor.TabIndex = 28
        '
        'CoTara
        '
        Me.CoTara.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.CoTara.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CoTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTara.ForeColor = System.Drawing.Color.Lime
        Me.CoTara.Location = New System.Drawing.Point(281, 37)
        Me.CoTara.Name = "CoTara"
        Me.CoTara.Size = New System.Drawing.Size(110, 37)
        Me.CoTara.TabIndex = 28
        Me.CoTara.Text = "0.00"
        Me.CoTara.Visible = False
        '
        'ChTaraPiezas
        '
        Me.ChTaraPiezas.Location = New System.Drawing.Point(494, 148)
        Me.ChTaraPiezas.Name = "ChTaraPiezas"
        Me.ChTaraPiezas.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ChTaraPiezas.Properties.Appearance.Options.UseFont = True
        Me.ChTaraPiezas.Properties.Caption = "DESTARAR PIEZAS"
        Me.ChTaraPiezas.Size = New System.Drawing.Size(178, 20)
        Me.ChTaraPiezas.TabIndex = 88
        '
        'BTipoPalet
        '
        Me.BTipoPalet.Location = New System.Drawing.Point(708, 276)
        Me.BTipoPalet.Name = "BTipoPalet"
        Me.BTipoPalet.Size = New System.Drawing.Size(170, 27)
        Me.BTipoPalet.TabIndex = 87
        '
        'BtipoCaja
        '
        Me.BtipoCaja.Location = New System.Drawing.Point(708, 228)
        Me.BtipoCaja.Name = "BtipoCaja"
        Me.BtipoCaja.Size = New System.Drawing.Size(170, 27)
        Me.BtipoCaja.TabIndex = 86
        '
        'BAjustarPesoBruto
        '
        Me.BAjustarPesoBruto.Location = New System.Drawing.Point(156, 415)
        Me.BAjustarPesoBruto.Name = "BAjustarPesoBruto"
        Me.BAjustarPesoBruto.Size = New System.Drawing.Size(217, 23)
        Me.BAjustarPesoBruto.TabIndex = 85
        Me.BAjustarPesoBruto.Text = "AJUSTAR PESO BRUTO: colocar TEORICO"
        '
        'BAjustarTaraPalet
        '
        Me.BAjustarTaraPalet.Location = New System.Drawing.Point(156, 309)
        Me.BAjustarTaraPalet.Name = "BAjustarTaraPalet"
        Me.BAjustarTaraPalet.Size = New System.Drawing.Size(217, 23)
        Me.BAjustarTaraPalet.TabIndex = 84
        Me.BAjustarTaraPalet.Text = "CUADRAR AJUSTANDO TARA DE PALET"
        '
        'LTipoRegistro
        '
        Me.LTipoRegistro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LTipoRegistro.Appearance.Font = New System.Drawing.Font("Tahoma", 15.0!, System.Drawing.FontStyle.Bold)
        Me.LTipoRegistro.Appearance.Options.UseFont = True
        Me.LTipoRegistro.Location = New System.Drawing.Point(8, 435)
        Me.LTipoRegistro.Name = "LTipoRegistro"
        Me.LTipoRegistro.Size = New System.Drawing.Size(23, 24)
        Me.LTipoRegistro.TabIndex = 83
        Me.LTipoRegistro.Text = "CJ"
        '
        'LTipoPaletNombre
        '
        Me.LTipoPaletNombre.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LTipoPaletNombre.Appearance.Options.UseFont = True
        Me.LTipoPaletNombre.Location = New System.Drawing.Point(710, 309)
        Me.LTipoPaletNombre.Name = "LTipoPaletNombre"
        Me.LTipoPaletNombre.Size = New System.Drawing.Size(69, 19)
        Me.LTipoPaletNombre.TabIndex = 82
        Me.LTipoPaletNombre.Text = "(Nombre)"
        '
        'LTipoCajaNombre
        '
        Me.LTipoCajaNombre.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LTipoCajaNombre.Appearance.Options.UseFont = True
        Me.LTipoCajaNombre.Location = New System.Drawing.Point(710, 255)
        Me.LTipoCajaNombre.Name = "LTipoCajaNombre"
        Me.LTipoCajaNombre.Size = New System.Drawing.Size(69, 19)
        Me.LTipoCajaNombre.TabIndex = 81
        Me.LTipoCajaNombre.Text = "(Nombre)"
        '
        'TUnidadesCaja
        '
        Me.TUnidadesCaja.Enabled = False
        Me.TUnidadesCaja.Location = New System.Drawing.Point(108, 139)
        Me.TUnidadesCaja.Name = "TUnidadesCaja"
        Me.TUnidadesCaja.Properties.Appearance.BackColor = System.Drawing.Color.Lime
        Me.TUnidadesCaja.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.TUnidadesCaja.Properties.Appearance.Options.UseBackColor = True
        Me.TUnidadesCaja.Properties.Appearance.Options.UseFont = True
        Me.TUnidadesCaja.Properties.Appearance.Options.UseTextOptions = True
        Me.TUnidadesCaja.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TUnidadesCaja.Size = New System.Drawing.Size(73, 36)
        Me.TUnidadesCaja.TabIndex = 80
        Me.TUnidadesCaja.Visible = False
        '
        'LLUnidadesCaja
        '
        Me.LLUnidadesCaja.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLUnidadesCaja.Appearance.Options.UseFont = True
        Me.LLUnidadesCaja.Location = New System.Drawing.Point(19, 150)
        Me.LLUnidadesCaja.Name = "LLUnidadesCaja"
        Me.LLUnidadesCaja.Size = New System.Drawing.Size(77, 19)
        Me.LLUnidadesCaja.TabIndex = 79
        Me.LLUnidadesCaja.Text = "Piezas/caja"
        Me.LLUnidadesCaja.Visible = False
        '
        'LLNetoCalc
        '
        Me.LLNetoCalc.AutoSize = True
        Me.LLNetoCalc.BackColor = System.Drawing.Color.Black
        Me.LLNetoCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLNetoCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLNetoCalc.ForeColor = System.Drawing.Color.Yellow
        Me.LLNetoCalc.Location = New System.Drawing.Point(168, 103)
        Me.LLNetoCalc.Name = "LLNetoCalc"
        Me.LLNetoCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLNetoCalc.Size = New System.Drawing.Size(95, 17)
        Me.LLNetoCalc.TabIndex = 77
        Me.LLNetoCalc.Text = "NETO CALC"
        '
        'LPesoNetoCalc
        '
        Me.LPesoNetoCalc.BackColor = System.Drawing.Color.Black
        Me.LPesoNetoCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNetoCalc.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNetoCalc.ForeColor = System.Drawing.Color.Lime
        Me.LPesoNetoCalc.Location = New System.Drawing.Point(270, 94)
        Me.LPesoNetoCalc.Name = "LPesoNetoCalc"
        Me.LPesoNetoCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNetoCalc.Size = New System.Drawing.Size(121, 34)
        Me.LPesoNetoCalc.TabIndex = 78
        Me.LPesoNetoCalc.Text = "13579.82"
        Me.LPesoNetoCalc.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(376, 194)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(15, 19)
        Me.LabelControl10.TabIndex = 76
        Me.LabelControl10.Text = "gr"
        '
        'TTaraPiezas
        '
        Me.TTaraPiezas.Enabled = False
        Me.TTaraPiezas.Location = New System.Drawing.Point(509, 183)
        Me.TTaraPiezas.Name = "TTaraPiezas"
        Me.TTaraPiezas.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTaraPiezas.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TTaraPiezas.Properties.Appearance.Options.UseBackColor = True
        Me.TTaraPiezas.Properties.Appearance.Options.UseFont = True
        Me.TTaraPiezas.Properties.Appearance.Options.UseTextOptions = True
        Me.TTaraPiezas.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TTaraPiezas.Size = New System.Drawing.Size(110, 36)
        Me.TTaraPiezas.TabIndex = 73
        Me.TTaraPiezas.Visible = False
        '
        'LTaraPiezas
        '
        Me.LTaraPiezas.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LTaraPiezas.Appearance.Options.UseFont = True
        Me.LTaraPiezas.Location = New System.Drawing.Point(412, 194)
        Me.LTaraPiezas.Name = "LTaraPiezas"
        Me.LTaraPiezas.Size = New System.Drawing.Size(80, 19)
        Me.LTaraPiezas.TabIndex = 72
        Me.LTaraPiezas.Text = "Tara piezas"
        Me.LTaraPiezas.Visible = False
        '
        'TTaraPieza
        '
        Me.TTaraPieza.EditValue = ""
        Me.TTaraPieza.Enabled = False
        Me.TTaraPieza.Location = New System.Drawing.Point(294, 183)
        Me.TTaraPieza.Name = "TTaraPieza"
        Me.TTaraPieza.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTaraPieza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TTaraPieza.Properties.Appearance.Options.UseBackColor = True
        Me.TTaraPieza.Properties.Appearance.Options.UseFont = True
        Me.TTaraPieza.Properties.Appearance.Options.UseTextOptions = True
        Me.TTaraPieza.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TTaraPieza.Size = New System.Drawing.Size(79, 36)
        Me.TTaraPieza.TabIndex = 71
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(202, 194)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(73, 19)
        Me.LabelControl13.TabIndex = 70
        Me.LabelControl13.Text = "T. plastico"
        '
        'TNumPiezas
        '
        Me.TNumPiezas.Enabled = False
        Me.TNumPiezas.Location = New System.Drawing.Point(108, 183)
        Me.TNumPiezas.Name = "TNumPiezas"
        Me.TNumPiezas.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNumPiezas.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TNumPiezas.Properties.Appearance.Options.UseBackColor = True
        Me.TNumPiezas.Properties.Appearance.Options.UseFont = True
        Me.TNumPiezas.Properties.Appearance.Options.UseTextOptions = True
        Me.TNumPiezas.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TNumPiezas.Size = New System.Drawing.Size(73, 36)
        Me.TNumPiezas.TabIndex = 69
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(22, 194)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(67, 19)
        Me.LabelControl14.TabIndex = 68
        Me.LabelControl14.Text = "Nº piezas"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(658, 278)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(40, 19)
        Me.LabelControl11.TabIndex = 64
        Me.LabelControl11.Text = "Palet:"
        '
        'LLTipoCaja
        '
        Me.LLTipoCaja.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLTipoCaja.Appearance.Options.UseFont = True
        Me.LLTipoCaja.Location = New System.Drawing.Point(658, 236)
        Me.LLTipoCaja.Name = "LLTipoCaja"
        Me.LLTipoCaja.Size = New System.Drawing.Size(37, 19)
        Me.LLTipoCaja.TabIndex = 62
        Me.LLTipoCaja.Text = "Caja:"
        '
        'TDiferencia
        '
        Me.TDiferencia.Enabled = False
        Me.TDiferencia.Location = New System.Drawing.Point(509, 406)
        Me.TDiferencia.Name = "TDiferencia"
        Me.TDiferencia.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TDiferencia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TDiferencia.Properties.Appearance.Options.UseBackColor = True
        Me.TDiferencia.Properties.Appearance.Options.UseFont = True
        Me.TDiferencia.Properties.Appearance.Options.UseTextOptions = True
        Me.TDiferencia.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TDiferencia.Size = New System.Drawing.Size(110, 36)
        Me.TDiferencia.TabIndex = 61
        '
        'LDiferencia
        '
        Me.LDiferencia.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Underline)
        Me.LDiferencia.Appearance.Options.UseFont = True
        Me.LDiferencia.Location = New System.Drawing.Point(385, 415)
        Me.LDiferencia.Name = "LDiferencia"
        Me.LDiferencia.Size = New System.Drawing.Size(97, 19)
        Me.LDiferencia.TabIndex = 60
        Me.LDiferencia.Text = "DIFERENCIA:"
        '
        'TTaraReal
        '
        Me.TTaraReal.Enabled = False
        Me.TTaraReal.Location = New System.Drawing.Point(509, 366)
        Me.TTaraReal.Name = "TTaraReal"
        Me.TTaraReal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TTaraReal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.TTaraReal.Properties.Appearance.Options.UseBackColor = True
        Me.TTaraReal.Properties.Appearance.Options.UseFont = True
        Me.TTaraReal.Properties.Appearance.Options.UseTextOptions = True
        Me.TTaraReal.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TTaraReal.Size = New System.Drawing.Size(110, 36)
        Me.TTaraReal.TabIndex = 59
        '
        'LTaraReal
        '
        Me.LTaraReal.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LTaraReal.Appearance.Options.UseFont = True
        Me.LTaraReal.Location = New System.Drawing.Point(204, 377)
        Me.LTaraReal.Name = "LTaraReal"
        Me.LTaraReal.Size = New System.Drawing.Size(278, 19)
        Me.LTaraReal.TabIndex = 58
        Me.LTaraReal.Text = "TARA REAL TOTAL = BRUTO - NETO "
        '
        'TTaraTeorica
        '
        Me.TTaraTeorica.Enabled = False
        Me.TTaraTeorica.Location = New System.Drawing.Point(509, 327)
        Me.TTaraTeorica.Name = "TTaraTeorica"
        Me.TTaraTeorica.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTaraTeorica.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.TTaraTeorica.Properties.Appearance.Options.UseBackColor = True
        Me.TTaraTeorica.Properties.Appearance.Options.UseFont = True
        Me.TTaraTeorica.Properties.Appearance.Options.UseTextOptions = True
        Me.TTaraTeorica.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TTaraTeorica.Size = New System.Drawing.Size(110, 36)
        Me.TTaraTeorica.TabIndex = 57
        '
        'TTaraPalets
        '
        Me.TTaraPalets.Enabled = False
        Me.TTaraPalets.Location = New System.Drawing.Point(509, 267)
        Me.TTaraPalets.Name = "TTaraPalets"
        Me.TTaraPalets.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTaraPalets.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TTaraPalets.Properties.Appearance.Options.UseBackColor = True
        Me.TTaraPalets.Properties.Appearance.Options.UseFont = True
        Me.TTaraPalets.Properties.Appearance.Options.UseTextOptions = True
        Me.TTaraPalets.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TTaraPalets.Size = New System.Drawing.Size(110, 36)
        Me.TTaraPalets.TabIndex = 56
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(412, 278)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(78, 19)
        Me.LabelControl5.TabIndex = 55
        Me.LabelControl5.Text = "Tara palets"
        '
        'TTaraCajas
        '
        Me.TTaraCajas.Enabled = False
        Me.TTaraCajas.Location = New System.Drawing.Point(509, 225)
        Me.TTaraCajas.Name = "TTaraCajas"
        Me.TTaraCajas.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTaraCajas.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TTaraCajas.Properties.Appearance.Options.UseBackColor = True
        Me.TTaraCajas.Properties.Appearance.Options.UseFont = True
        Me.TTaraCajas.Properties.Appearance.Options.UseTextOptions = True
        Me.TTaraCajas.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TTaraCajas.Size = New System.Drawing.Size(110, 36)
        Me.TTaraCajas.TabIndex = 54
        '
        'LabelControl6
        '
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(412, 236)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(72, 19)
        Me.LabelControl6.TabIndex = 53
        Me.LabelControl6.Text = "Tara cajas"
        '
        'TTaraPalet
        '
        Me.TTaraPalet.Location = New System.Drawing.Point(294, 267)
        Me.TTaraPalet.Name = "TTaraPalet"
        Me.TTaraPalet.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTaraPalet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TTaraPalet.Properties.Appearance.Options.UseBackColor = True
        Me.TTaraPalet.Properties.Appearance.Options.UseFont = True
        Me.TTaraPalet.Properties.Appearance.Options.UseTextOptions = True
        Me.TTaraPalet.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TTaraPalet.Size = New System.Drawing.Size(79, 36)
        Me.TTaraPalet.TabIndex = 52
        '
        'LTaraPalet
        '
        Me.LTaraPalet.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Underline)
        Me.LTaraPalet.Appearance.Options.UseFont = True
        Me.LTaraPalet.Location = New System.Drawing.Point(201, 278)
        Me.LTaraPalet.Name = "LTaraPalet"
        Me.LTaraPalet.Size = New System.Drawing.Size(85, 19)
        Me.LTaraPalet.TabIndex = 51
        Me.LTaraPalet.Text = "Tara 1 palet"
        '
        'TTaraCaja
        '
        Me.TTaraCaja.EditValue = ""
        Me.TTaraCaja.Enabled = False
        Me.TTaraCaja.Location = New System.Drawing.Point(294, 225)
        Me.TTaraCaja.Name = "TTaraCaja"
        Me.TTaraCaja.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTaraCaja.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TTaraCaja.Properties.Appearance.Options.UseBackColor = True
        Me.TTaraCaja.Properties.Appearance.Options.UseFont = True
        Me.TTaraCaja.Properties.Appearance.Options.UseTextOptions = True
        Me.TTaraCaja.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TTaraCaja.Size = New System.Drawing.Size(79, 36)
        Me.TTaraCaja.TabIndex = 50
        '
        'TNumPalets
        '
        Me.TNumPalets.EditValue = "1"
        Me.TNumPalets.Location = New System.Drawing.Point(108, 267)
        Me.TNumPalets.Name = "TNumPalets"
        Me.TNumPalets.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNumPalets.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!)
        Me.TNumPalets.Properties.Appearance.Options.UseBackColor = True
        Me.TNumPalets.Properties.Appearance.Options.UseFont = True
        Me.TNumPalets.Properties.Appearance.Options.UseTextOptions = True
        Me.TNumPalets.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TNumPalets.Size = New System.Drawing.Size(73, 36)
        Me.TNumPalets.TabIndex = 49
        '
        'BPesoBruto
        '
        Me.BPesoBruto.Appearance.BackColor = System.Drawing.Color.DimGray
        Me.BPesoBruto.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BPesoBruto.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BPesoBruto.Appearance.Options.UseBackColor = True
        Me.BPesoBruto.Appearance.Options.UseFont = True
        Me.BPesoBruto.Appearance.Options.UseForeColor = True
        Me.BPesoBruto.AppearanceDisabled.BackColor = System.Drawing.Color.Gray
        Me.BPesoBruto.AppearanceDisabled.Options.UseBackColor = True
        Me.BPesoBruto.AppearanceHovered.BackColor = System.Drawing.Color.Gray
        Me.BPesoBruto.AppearanceHovered.Options.UseBackColor = True
        Me.BPesoBruto.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.BPesoBruto.ImageOptions.Image = CType(resources.GetObject("BPesoBruto.ImageOptions.Image"), System.Drawing.Image)
        Me.BPesoBruto.Location = New System.Drawing.Point(35, 45)
        Me.BPesoBruto.Name = "BPesoBruto"
        Me.BPesoBruto.Size = New System.Drawing.Size(119, 62)
        Me.BPesoBruto.TabIndex = 48
        Me.BPesoBruto.Text = "Peso >"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(202, 236)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(79, 19)
        Me.LabelControl3.TabIndex = 44
        Me.LabelControl3.Text = "Tara 1 caja"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(22, 278)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(65, 19)
        Me.LabelControl2.TabIndex = 43
        Me.LabelControl2.Text = "Nº palets"
        '
        'TNumCajas
        '
        Me.TNumCajas.Enabled = False
        Me.TNumCajas.Location = New System.Drawing.Point(108, 225)
        Me.TNumCajas.Name = "TNumCajas"
        Me.TNumCajas.Properties.Appearance.BackColor = System.Drawing.Color.Lime
        Me.TNumCajas.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.TNumCajas.Properties.Appearance.Options.UseBackColor = True
        Me.TNumCajas.Properties.Appearance.Options.UseFont = True
        Me.TNumCajas.Properties.Appearance.Options.UseTextOptions = True
        Me.TNumCajas.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TNumCajas.Size = New System.Drawing.Size(73, 36)
        Me.TNumCajas.TabIndex = 42
        '
        'LTaraTeorica
        '
        Me.LTaraTeorica.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LTaraTeorica.Appearance.Options.UseFont = True
        Me.LTaraTeorica.Location = New System.Drawing.Point(305, 338)
        Me.LTaraTeorica.Name = "LTaraTeorica"
        Me.LTaraTeorica.Size = New System.Drawing.Size(177, 19)
        Me.LTaraTeorica.TabIndex = 41
        Me.LTaraTeorica.Text = "TARA TEORICA TOTAL:"
        '
        'LNumeroCajas
        '
        Me.LNumeroCajas.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Underline)
        Me.LNumeroCajas.Appearance.Options.UseFont = True
        Me.LNumeroCajas.Location = New System.Drawing.Point(22, 236)
        Me.LNumeroCajas.Name = "LNumeroCajas"
        Me.LNumeroCajas.Size = New System.Drawing.Size(59, 19)
        Me.LNumeroCajas.TabIndex = 39
        Me.LNumeroCajas.Text = "Nº cajas"
        '
        'LInfoCom
        '
        Me.LInfoCom.AutoSize = True
        Me.LInfoCom.BackColor = System.Drawing.Color.Black
        Me.LInfoCom.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfoCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoCom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LInfoCom.Location = New System.Drawing.Point(49, 110)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfoCom.Size = New System.Drawing.Size(37, 13)
        Me.LInfoCom.TabIndex = 31
        Me.LInfoCom.Text = "COM1"
        '
        'LPesoRecibido
        '
        Me.LPesoRecibido.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LPesoRecibido.Location = New System.Drawing.Point(35, 113)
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
        Me.LLNeto.Location = New System.Drawing.Point(168, 77)
        Me.LLNeto.Name = "LLNeto"
        Me.LLNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLNeto.Size = New System.Drawing.Size(104, 17)
        Me.LLNeto.TabIndex = 29
        Me.LLNeto.Text = "NETO CAJAS"
        '
        'LPesoNeto
        '
        Me.LPesoNeto.BackColor = System.Drawing.Color.Black
        Me.LPesoNeto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNeto.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNeto.ForeColor = System.Drawing.Color.Lime
        Me.LPesoNeto.Location = New System.Drawing.Point(270, 68)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNeto.Size = New System.Drawing.Size(121, 34)
        Me.LPesoNeto.TabIndex = 30
        Me.LPesoNeto.Text = "13579.82"
        Me.LPesoNeto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLTara
        '
        Me.LLTara.AutoSize = True
        Me.LLTara.BackColor = System.Drawing.Color.Black
        Me.LLTara.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLTara.ForeColor = System.Drawing.Color.Yellow
        Me.LLTara.Location = New System.Drawing.Point(168, 48)
        Me.LLTara.Name = "LLTara"
        Me.LLTara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTara.Size = New System.Drawing.Size(105, 17)
        Me.LLTara.TabIndex = 27
        Me.LLTara.Text = "TARA TOTAL"
        Me.LLTara.Visible = False
        '
        'CoBasculas
        '
        Me.CoBasculas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBasculas.DropDownWidth = 200
        Me.CoBasculas.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoBasculas.Location = New System.Drawing.Point(19, 5)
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
        Me.lkg.Location = New System.Drawing.Point(412, 50)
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
        Me.TPesoBruto.Location = New System.Drawing.Point(19, 32)
        Me.TPesoBruto.Name = "TPesoBruto"
        Me.TPesoBruto.Size = New System.Drawing.Size(906, 98)
        Me.TPesoBruto.TabIndex = 26
        Me.TPesoBruto.Text = "13579.82"
        Me.TPesoBruto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(5, 198)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPagePesaje
        Me.XtraTabC.Size = New System.Drawing.Size(944, 502)
        Me.XtraTabC.TabIndex = 66
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPagePesaje, Me.XtraTabPageDetalle, Me.XtraTabPageTrazabilidad})
        '
        'XtraTabPagePesaje
        '
        Me.XtraTabPagePesaje.Controls.Add(Me.PanelVisor)
        Me.XtraTabPagePesaje.Name = "XtraTabPagePesaje"
        Me.XtraTabPagePesaje.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPagePesaje.Size = New System.Drawing.Size(942, 477)
        Me.XtraTabPagePesaje.Text = "PESAJE DE PALET"
        '
        'XtraTabPageDetalle
        '
        Me.XtraTabPageDetalle.Controls.Add(Me.GridDetalle)
        Me.XtraTabPageDetalle.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageDetalle.Name = "XtraTabPageDetalle"
        Me.XtraTabPageDetalle.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageDetalle.Size = New System.Drawing.Size(942, 477)
        Me.XtraTabPageDetalle.Text = "DETALLE DE CONTENIDO"
        '
        'GridDetalle
        '
        Me.GridDetalle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridDetalle.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.GridDetalle.Location = New System.Drawing.Point(3, 56)
        Me.GridDetalle.MainView = Me.GridView1
        Me.GridDetalle.Name = "GridDetalle"
        Me.GridDetalle.Size = New System.Drawing.Size(936, 418)
        Me.GridDetalle.TabIndex = 0
        Me.GridDetalle.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Appearance.Row.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridView1.Appearance.Row.Options.UseFont = True
        Me.GridView1.GridControl = Me.GridDetalle
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.BEliminarRegistro)
        Me.PanelControl1.Controls.Add(Me.BNuevosRegistros)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(936, 53)
        Me.PanelControl1.TabIndex = 1
        '
        'BEliminarRegistro
        '
        Me.BEliminarRegistro.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BEliminarRegistro.Appearance.Options.UseFont = True
        Me.BEliminarRegistro.ImageOptions.Image = CType(resources.GetObject("BEliminarRegistro.ImageOptions.Image"), System.Drawing.Image)
        Me.BEliminarRegistro.Location = New System.Drawing.Point(305, 4)
        Me.BEliminarRegistro.Name = "BEliminarRegistro"
        Me.BEliminarRegistro.Size = New System.Drawing.Size(241, 43)
        Me.BEliminarRegistro.TabIndex = 69
        Me.BEliminarRegistro.TabStop = False
        Me.BEliminarRegistro.Text = "Quitar registro del palet"
        Me.BEliminarRegistro.Visible = False
        '
        'BNuevosRegistros
        '
        Me.BNuevosRegistros.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BNuevosRegistros.Appearance.Options.UseFont = True
        Me.BNuevosRegistros.ImageOptions.Image = CType(resources.GetObject("BNuevosRegistros.ImageOptions.Image"), System.Drawing.Image)
        Me.BNuevosRegistros.Location = New System.Drawing.Point(8, 4)
        Me.BNuevosRegistros.Name = "BNuevosRegistros"
        Me.BNuevosRegistros.Size = New System.Drawing.Size(251, 43)
        Me.BNuevosRegistros.TabIndex = 68
        Me.BNuevosRegistros.TabStop = False
        Me.BNuevosRegistros.Text = "Añadir más registros"
        Me.BNuevosRegistros.Visible = False
        '
        'XtraTabPageTrazabilidad
        '
        Me.XtraTabPageTrazabilidad.Controls.Add(Me.PanelTrazabilidad)
        Me.XtraTabPageTrazabilidad.Name = "XtraTabPageTrazabilidad"
        Me.XtraTabPageTrazabilidad.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageTrazabilidad.Size = New System.Drawing.Size(942, 477)
        Me.XtraTabPageTrazabilidad.Text = "TRAZABILIDAD"
        '
        'PanelTrazabilidad
        '
        Me.PanelTrazabilidad.Controls.Add(Me.TFechaEnv)
        Me.PanelTrazabilidad.Controls.Add(Me.LabelControl17)
        Me.PanelTrazabilidad.Controls.Add(Me.TFechaDes)
        Me.PanelTrazabilidad.Controls.Add(Me.LabelControl16)
        Me.PanelTrazabilidad.Controls.Add(Me.TFechaMat)
        Me.PanelTrazabilidad.Controls.Add(Me.LabelControl15)
        Me.PanelTrazabilidad.Controls.Add(Me.LabelControl12)
        Me.PanelTrazabilidad.Controls.Add(Me.LabelControl9)
        Me.PanelTrazabilidad.Controls.Add(Me.BNrsDes)
        Me.PanelTrazabilidad.Controls.Add(Me.BNrsMat)
        Me.PanelTrazabilidad.Controls.Add(Me.BPaisDes)
        Me.PanelTrazabilidad.Controls.Add(Me.LabelControl8)
        Me.PanelTrazabilidad.Controls.Add(Me.BPaisMat)
        Me.PanelTrazabilidad.Controls.Add(Me.LabelControl7)
        Me.PanelTrazabilidad.Controls.Add(Me.BPaisCri)
        Me.PanelTrazabilidad.Controls.Add(Me.LabelControl4)
        Me.PanelTrazabilidad.Controls.Add(Me.BPaisOri)
        Me.PanelTrazabilidad.Controls.Add(Me.LabelControl1)
        Me.PanelTrazabilidad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTrazabilidad.Location = New System.Drawing.Point(4, 4)
        Me.PanelTrazabilidad.Name = "PanelTrazabilidad"
        Me.PanelTrazabilidad.Size = New System.Drawing.Size(934, 469)
        Me.PanelTrazabilidad.TabIndex = 0
        '
        'TFechaEnv
        '
        Me.TFechaEnv.Location = New System.Drawing.Point(735, 274)
        Me.TFechaEnv.Name = "TFechaEnv"
        Me.TFechaEnv.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaEnv.Properties.Appearance.Options.UseFont = True
        Me.TFechaEnv.Properties.ReadOnly = True
        Me.TFechaEnv.Size = New System.Drawing.Size(154, 26)
        Me.TFechaEnv.TabIndex = 104
        '
        'LabelControl17
        '
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(638, 277)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(84, 19)
        Me.LabelControl17.TabIndex = 103
        Me.LabelControl17.Text = "F. envasado"
        '
        'TFechaDes
        '
        Me.TFechaDes.Location = New System.Drawing.Point(735, 213)
        Me.TFechaDes.Name = "TFechaDes"
        Me.TFechaDes.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaDes.Properties.Appearance.Options.UseFont = True
        Me.TFechaDes.Properties.ReadOnly = True
        Me.TFechaDes.Size = New System.Drawing.Size(154, 26)
        Me.TFechaDes.TabIndex = 102
        '
        'LabelControl16
        '
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(671, 216)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(51, 19)
        Me.LabelControl16.TabIndex = 101
        Me.LabelControl16.Text = "F.Prod."
        '
        'TFechaMat
        '
        Me.TFechaMat.Location = New System.Drawing.Point(735, 152)
        Me.TFechaMat.Name = "TFechaMat"
        Me.TFechaMat.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaMat.Properties.Appearance.Options.UseFont = True
        Me.TFechaMat.Properties.ReadOnly = True
        Me.TFechaMat.Size = New System.Drawing.Size(154, 26)
        Me.TFechaMat.TabIndex = 100
        '
        'LabelControl15
        '
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(671, 155)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(43, 19)
        Me.LabelControl15.TabIndex = 98
        Me.LabelControl15.Text = "F.Mat."
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(398, 216)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(79, 19)
        Me.LabelControl12.TabIndex = 97
        Me.LabelControl12.Text = "N.R.S. des."
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(398, 155)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(82, 19)
        Me.LabelControl9.TabIndex = 96
        Me.LabelControl9.Text = "N.R.S. mat."
        '
        'BNrsDes
        '
        Me.BNrsDes.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BNrsDes.Appearance.Options.UseFont = True
        Me.BNrsDes.Enabled = False
        Me.BNrsDes.Location = New System.Drawing.Point(493, 209)
        Me.BNrsDes.Name = "BNrsDes"
        Me.BNrsDes.Size = New System.Drawing.Size(158, 33)
        Me.BNrsDes.TabIndex = 95
        '
        'BNrsMat
        '
        Me.BNrsMat.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BNrsMat.Appearance.Options.UseFont = True
        Me.BNrsMat.Enabled = False
        Me.BNrsMat.Location = New System.Drawing.Point(493, 148)
        Me.BNrsMat.Name = "BNrsMat"
        Me.BNrsMat.Size = New System.Drawing.Size(158, 33)
        Me.BNrsMat.TabIndex = 94
        '
        'BPaisDes
        '
        Me.BPaisDes.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisDes.Appearance.Options.UseFont = True
        Me.BPaisDes.Enabled = False
        Me.BPaisDes.Location = New System.Drawing.Point(192, 209)
        Me.BPaisDes.Name = "BPaisDes"
        Me.BPaisDes.Size = New System.Drawing.Size(182, 33)
        Me.BPaisDes.TabIndex = 93
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(34, 216)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(127, 19)
        Me.LabelControl8.TabIndex = 92
        Me.LabelControl8.Text = "País de DESPIECE"
        '
        'BPaisMat
        '
        Me.BPaisMat.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisMat.Appearance.Options.UseFont = True
        Me.BPaisMat.Enabled = False
        Me.BPaisMat.Location = New System.Drawing.Point(192, 148)
        Me.BPaisMat.Name = "BPaisMat"
        Me.BPaisMat.Size = New System.Drawing.Size(182, 33)
        Me.BPaisMat.TabIndex = 91
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(34, 155)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(143, 19)
        Me.LabelControl7.TabIndex = 90
        Me.LabelControl7.Text = "País de SACRIFICIO"
        '
        'BPaisCri
        '
        Me.BPaisCri.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisCri.Appearance.Options.UseFont = True
        Me.BPaisCri.Enabled = False
        Me.BPaisCri.Location = New System.Drawing.Point(192, 88)
        Me.BPaisCri.Name = "BPaisCri"
        Me.BPaisCri.Size = New System.Drawing.Size(182, 33)
        Me.BPaisCri.TabIndex = 89
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(34, 95)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(123, 19)
        Me.LabelControl4.TabIndex = 88
        Me.LabelControl4.Text = "País de CRIANZA"
        '
        'BPaisOri
        '
        Me.BPaisOri.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BPaisOri.Appearance.Options.UseFont = True
        Me.BPaisOri.Enabled = False
        Me.BPaisOri.Location = New System.Drawing.Point(192, 31)
        Me.BPaisOri.Name = "BPaisOri"
        Me.BPaisOri.Size = New System.Drawing.Size(182, 33)
        Me.BPaisOri.TabIndex = 87
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(34, 38)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(114, 19)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "País de ORIGEN"
        '
        'TimerPeso
        '
        Me.TimerPeso.Interval = 300
        '
        'PanelControl2
        '
        Me.PanelControl2.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl2.Controls.Add(Me.LLoteDefecto)
        Me.PanelControl2.Controls.Add(Me.LLLoteDefecto)
        Me.PanelControl2.Controls.Add(Me.LReagrupacion)
        Me.PanelControl2.Controls.Add(Me.LLReagrupacion)
        Me.PanelControl2.Controls.Add(Me.LTipoPalet)
        Me.PanelControl2.Controls.Add(Me.BCancelar)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(5, 5)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(944, 54)
        Me.PanelControl2.TabIndex = 67
        '
        'LLoteDefecto
        '
        Me.LLoteDefecto.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LLoteDefecto.Appearance.Options.UseFont = True
        Me.LLoteDefecto.Location = New System.Drawing.Point(611, 12)
        Me.LLoteDefecto.Name = "LLoteDefecto"
        Me.LLoteDefecto.Size = New System.Drawing.Size(8, 29)
        Me.LLoteDefecto.TabIndex = 74
        Me.LLoteDefecto.Text = "."
        '
        'LLLoteDefecto
        '
        Me.LLLoteDefecto.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LLLoteDefecto.Appearance.Options.UseFont = True
        Me.LLLoteDefecto.Location = New System.Drawing.Point(498, 20)
        Me.LLLoteDefecto.Name = "LLLoteDefecto"
        Me.LLLoteDefecto.Size = New System.Drawing.Size(107, 19)
        Me.LLLoteDefecto.TabIndex = 73
        Me.LLLoteDefecto.Text = "Lote previsto"
        Me.LLLoteDefecto.Visible = False
        '
        'LReagrupacion
        '
        Me.LReagrupacion.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LReagrupacion.Appearance.Options.UseFont = True
        Me.LReagrupacion.Location = New System.Drawing.Point(374, 12)
        Me.LReagrupacion.Name = "LReagrupacion"
        Me.LReagrupacion.Size = New System.Drawing.Size(75, 29)
        Me.LReagrupacion.TabIndex = 72
        Me.LReagrupacion.Text = "00000"
        '
        'LLReagrupacion
        '
        Me.LLReagrupacion.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LLReagrupacion.Appearance.Options.UseFont = True
        Me.LLReagrupacion.Location = New System.Drawing.Point(253, 20)
        Me.LLReagrupacion.Name = "LLReagrupacion"
        Me.LLReagrupacion.Size = New System.Drawing.Size(112, 19)
        Me.LLReagrupacion.TabIndex = 71
        Me.LLReagrupacion.Text = "Reagrupación"
        Me.LLReagrupacion.Visible = False
        '
        'LTipoPalet
        '
        Me.LTipoPalet.Appearance.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.LTipoPalet.Appearance.Options.UseFont = True
        Me.LTipoPalet.Location = New System.Drawing.Point(13, 12)
        Me.LTipoPalet.Name = "LTipoPalet"
        Me.LTipoPalet.Size = New System.Drawing.Size(155, 29)
        Me.LTipoPalet.TabIndex = 25
        Me.LTipoPalet.Text = "Tipo de palet"
        '
        'XF_PesoBrutoPalet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(954, 705)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.PanelControl2)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(900, 600)
        Me.Name = "XF_PesoBrutoPalet"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Text = "Peso bruto de palet"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TSSCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVisor.ResumeLayout(False)
        Me.PanelVisor.PerformLayout()
        CType(Me.ChTaraPiezas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUnidadesCaja.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraPiezas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraPieza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNumPiezas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDiferencia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraReal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraTeorica.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraPalets.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraCajas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTaraCaja.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNumPalets.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNumCajas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPagePesaje.ResumeLayout(False)
        Me.XtraTabPageDetalle.ResumeLayout(False)
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.XtraTabPageTrazabilidad.ResumeLayout(False)
        CType(Me.PanelTrazabilidad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTrazabilidad.ResumeLayout(False)
        Me.PanelTrazabilidad.PerformLayout()
        CType(Me.TFechaEnv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaDes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaMat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
