Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FOpFoss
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
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.ChDetener = New DevExpress.XtraEditors.CheckButton()
        Me.ChIniciar = New DevExpress.XtraEditors.CheckButton()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageFoss = New DevExpress.XtraTab.XtraTabPage()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.BCerrarLote = New DevExpress.XtraEditors.SimpleButton()
        Me.BIniciarContador = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.LMagroLote = New DevExpress.XtraEditors.LabelControl()
        Me.LMagroUltimo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.LSSCC = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.LUltimoObjetoExtrano = New DevExpress.XtraEditors.LabelControl()
        Me.LNObjetosExtranos = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.LGrasaLote = New DevExpress.XtraEditors.LabelControl()
        Me.LGrasaUltimo = New DevExpress.XtraEditors.LabelControl()
        Me.LLote = New DevExpress.XtraEditors.LabelControl()
        Me.LNLotes = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl20 = New DevExpress.XtraEditors.LabelControl()
        Me.LFechaUltimo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.LPesoUltimo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.LUltimoRegistro = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.LPesoLote = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.LNRegLote = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.LPesoTotal = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.LNRegTotal = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageConfiguracion = New DevExpress.XtraTab.XtraTabPage()
        Me.GrFoss = New DevExpress.XtraEditors.GroupControl()
        Me.TCarpetaDestino = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.TAlarma = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TRutaCsv = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.GroupControl1 = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.ChLoteEtiPieza = New DevExpress.XtraEditors.CheckEdit()
        Me.ChLoteEtiPt = New DevExpress.XtraEditors.CheckEdit()
        Me.ChLoteEtiPalet = New DevExpress.XtraEditors.CheckEdit()
        Me.TLoteEti = New DevExpress.XtraEditors.ButtonEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.GrElemento = New DevExpress.XtraEditors.GroupControl()
        Me.TElementoEti = New DevExpress.XtraEditors.ButtonEdit()
        Me.LElementoEti = New DevExpress.XtraEditors.LabelControl()
        Me.RaElemento = New DevExpress.XtraEditors.RadioGroup()
        Me.FileSystemWatcher1 = New System.IO.FileSystemWatcher()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageFoss.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        Me.XtraTabPageConfiguracion.SuspendLayout()
        CType(Me.GrFoss, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrFoss.SuspendLayout()
        CType(Me.TCarpetaDestino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAlarma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TRutaCsv.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl1.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.ChLoteEtiPieza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChLoteEtiPt.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChLoteEtiPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLoteEti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrElemento, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrElemento.SuspendLayout()
        CType(Me.TElementoEti.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RaElemento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.SimpleButton1)
        Me.PanelTop.Controls.Add(Me.ChDetener)
        Me.PanelTop.Controls.Add(Me.ChIniciar)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(784, 57)
        Me.PanelTop.TabIndex = 0
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(428, 19)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(75, 23)
        Me.SimpleButton1.TabIndex = 2
        Me.SimpleButton1.Text = "SimpleButton1"
        Me.SimpleButton1.Visible = False
        '
        'ChDetener
        '
        Me.ChDetener.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChDetener.Appearance.Options.UseFont = True
        Me.ChDetener.Checked = True
        Me.ChDetener.Image = My.Resources.Imagenes.Stop_16
        Me.ChDetener.Location = New System.Drawing.Point(184, 5)
        Me.ChDetener.Name = "ChDetener"
        Me.ChDetener.Size = New System.Drawing.Size(152, 46)
        Me.ChDetener.TabIndex = 3
        Me.ChDetener.Text = "-- Detenido --"
        '
        'ChIniciar
        '
        Me.ChIniciar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChIniciar.Appearance.Options.UseFont = True
        Me.ChIniciar.Image = My.Resources.Imagenes.Start_32x32
        Me.ChIniciar.Location = New System.Drawing.Point(12, 5)
        Me.ChIniciar.Name = "ChIniciar"
        Me.ChIniciar.Size = New System.Drawing.Size(152, 46)
        Me.ChIniciar.TabIndex = 2
        Me.ChIniciar.Text = "F3 - &Iniciar"
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.BCerrar.Location = New System.Drawing.Point(630, 5)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(142, 46)
        Me.BCerrar.TabIndex = 1
        Me.BCerrar.Text = "F11 - &Cerrar"
        '
        'XtraTabC
        '
        Me.XtraTabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabC.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.XtraTabC.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabC.Location = New System.Drawing.Point(12, 73)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageFoss
        Me.XtraTabC.Size = New System.Drawing.Size(760, 593)
        Me.XtraTabC.TabIndex = 1
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageFoss, Me.XtraTabPageConfiguracion})
        '
        'XtraTabPageFoss
        '
        Me.XtraTabPageFoss.Controls.Add(Me.GroupControl2)
        Me.XtraTabPageFoss.Name = "XtraTabPageFoss"
        Me.XtraTabPageFoss.Size = New System.Drawing.Size(754, 559)
        Me.XtraTabPageFoss.Text = "Proceso"
        '
        'GroupControl2
        '
        Me.GroupControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupControl2.Controls.Add(Me.BCerrarLote)
        Me.GroupControl2.Controls.Add(Me.BIniciarContador)
        Me.GroupControl2.Controls.Add(Me.LabelControl3)
        Me.GroupControl2.Controls.Add(Me.LabelControl8)
        Me.GroupControl2.Controls.Add(Me.LabelControl12)
        Me.GroupControl2.Controls.Add(Me.LabelControl14)
        Me.GroupControl2.Controls.Add(Me.LMagroLote)
        Me.GroupControl2.Controls.Add(Me.LMagroUltimo)
        Me.GroupControl2.Controls.Add(Me.LabelControl19)
        Me.GroupControl2.Controls.Add(Me.LabelControl29)
        Me.GroupControl2.Controls.Add(Me.LabelControl28)
        Me.GroupControl2.Controls.Add(Me.LSSCC)
        Me.GroupControl2.Controls.Add(Me.LabelControl10)
        Me.GroupControl2.Controls.Add(Me.LabelControl27)
        Me.GroupControl2.Controls.Add(Me.LUltimoObjetoExtrano)
        Me.GroupControl2.Controls.Add(Me.LNObjetosExtranos)
        Me.GroupControl2.Controls.Add(Me.LabelControl25)
        Me.GroupControl2.Controls.Add(Me.LGrasaLote)
        Me.GroupControl2.Controls.Add(Me.LGrasaUltimo)
        Me.GroupControl2.Controls.Add(Me.LLote)
        Me.GroupControl2.Controls.Add(Me.LNLotes)
        Me.GroupControl2.Controls.Add(Me.LabelControl21)
        Me.GroupControl2.Controls.Add(Me.LabelControl20)
        Me.GroupControl2.Controls.Add(Me.LFechaUltimo)
        Me.GroupControl2.Controls.Add(Me.LabelControl11)
        Me.GroupControl2.Controls.Add(Me.LPesoUltimo)
        Me.GroupControl2.Controls.Add(Me.LabelControl13)
        Me.GroupControl2.Controls.Add(Me.LUltimoRegistro)
        Me.GroupControl2.Controls.Add(Me.LabelControl7)
        Me.GroupControl2.Controls.Add(Me.LPesoLote)
        Me.GroupControl2.Controls.Add(Me.LabelControl9)
        Me.GroupControl2.Controls.Add(Me.LNRegLote)
        Me.GroupControl2.Controls.Add(Me.LabelControl5)
        Me.GroupControl2.Controls.Add(Me.LPesoTotal)
        Me.GroupControl2.Controls.Add(Me.LabelControl4)
        Me.GroupControl2.Controls.Add(Me.LNRegTotal)
        Me.GroupControl2.Location = New System.Drawing.Point(12, 12)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(725, 529)
        Me.GroupControl2.TabIndex = 0
        Me.GroupControl2.Text = "REGISTRO"
        '
        'BCerrarLote
        '
        Me.BCerrarLote.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BCerrarLote.Appearance.Options.UseFont = True
        Me.BCerrarLote.Location = New System.Drawing.Point(247, 30)
        Me.BCerrarLote.Name = "BCerrarLote"
        Me.BCerrarLote.Size = New System.Drawing.Size(231, 34)
        Me.BCerrarLote.TabIndex = 40
        Me.BCerrarLote.Text = "CERRAR LOTE"
        '
        'BIniciarContador
        '
        Me.BIniciarContador.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BIniciarContador.Appearance.Options.UseFont = True
        Me.BIniciarContador.Location = New System.Drawing.Point(10, 30)
        Me.BIniciarContador.Name = "BIniciarContador"
        Me.BIniciarContador.Size = New System.Drawing.Size(231, 34)
        Me.BIniciarContador.TabIndex = 39
        Me.BIniciarContador.Text = "INICIAR"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl3.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl3.Appearance.Options.UseBackColor = True
        Me.LabelControl3.Appearance.Options.UseForeColor = True
        Me.LabelControl3.Location = New System.Drawing.Point(541, 450)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(141, 13)
        Me.LabelControl3.TabIndex = 38
        Me.LabelControl3.Text = "  MAGRO ULTIMO REGISTRO "
        '
        'LabelControl8
        '
        Me.LabelControl8.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl8.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl8.Appearance.Options.UseBackColor = True
        Me.LabelControl8.Appearance.Options.UseForeColor = True
        Me.LabelControl8.Location = New System.Drawing.Point(315, 449)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl8.TabIndex = 37
        Me.LabelControl8.Text = " MAGRO MEDIO LOTE"
        '
        'LabelControl12
        '
        Me.LabelControl12.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl12.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl12.Appearance.Options.UseBackColor = True
        Me.LabelControl12.Appearance.Options.UseForeColor = True
        Me.LabelControl12.Location = New System.Drawing.Point(62, 407)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(12, 13)
        Me.LabelControl12.TabIndex = 36
        Me.LabelControl12.Text = "..."
        '
        'LabelControl14
        '
        Me.LabelControl14.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Arial", 40.0!)
        Me.LabelControl14.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LabelControl14.Appearance.Options.UseBackColor = True
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Appearance.Options.UseForeColor = True
        Me.LabelControl14.Appearance.Options.UseTextOptions = True
        Me.LabelControl14.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl14.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LabelControl14.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl14.Location = New System.Drawing.Point(10, 443)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(231, 80)
        Me.LabelControl14.TabIndex = 35
        '
        'LMagroLote
        '
        Me.LMagroLote.Appearance.BackColor = System.Drawing.Color.Black
        Me.LMagroLote.Appearance.Font = New System.Drawing.Font("Arial", 40.0!)
        Me.LMagroLote.Appearance.ForeColor = System.Drawing.Color.Yellow
        Me.LMagroLote.Appearance.Options.UseBackColor = True
        Me.LMagroLote.Appearance.Options.UseFont = True
        Me.LMagroLote.Appearance.Options.UseForeColor = True
        Me.LMagroLote.Appearance.Options.UseTextOptions = True
        Me.LMagroLote.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LMagroLote.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LMagroLote.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LMagroLote.Location = New System.Drawing.Point(247, 443)
        Me.LMagroLote.Name = "LMagroLote"
        Me.LMagroLote.Size = New System.Drawing.Size(231, 80)
        Me.LMagroLote.TabIndex = 34
        Me.LMagroLote.Text = ".."
        '
        'LMagroUltimo
        '
        Me.LMagroUltimo.Appearance.BackColor = System.Drawing.Color.Black
        Me.LMagroUltimo.Appearance.Font = New System.Drawing.Font("Arial", 40.0!)
        Me.LMagroUltimo.Appearance.ForeColor = System.Drawing.Color.White
        Me.LMagroUltimo.Appearance.Options.UseBackColor = True
        Me.LMagroUltimo.Appearance.Options.UseFont = True
        Me.LMagroUltimo.Appearance.Options.UseForeColor = True
        Me.LMagroUltimo.Appearance.Options.UseTextOptions = True
        Me.LMagroUltimo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LMagroUltimo.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LMagroUltimo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LMagroUltimo.Location = New System.Drawing.Point(484, 442)
        Me.LMagroUltimo.Name = "LMagroUltimo"
        Me.LMagroUltimo.Size = New System.Drawing.Size(231, 81)
        Me.LMagroUltimo.TabIndex = 33
        Me.LMagroUltimo.Text = ".."
        '
        'LabelControl19
        '
        Me.LabelControl19.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl19.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl19.Appearance.Options.UseBackColor = True
        Me.LabelControl19.Appearance.Options.UseForeColor = True
        Me.LabelControl19.Location = New System.Drawing.Point(541, 363)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(135, 13)
        Me.LabelControl19.TabIndex = 32
        Me.LabelControl19.Text = "  GRASA ULTIMO REGISTRO"
        '
        'LabelControl29
        '
        Me.LabelControl29.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl29.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl29.Appearance.Options.UseBackColor = True
        Me.LabelControl29.Appearance.Options.UseForeColor = True
        Me.LabelControl29.Location = New System.Drawing.Point(315, 363)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl29.TabIndex = 31
        Me.LabelControl29.Text = "  GRASA MEDIA LOTE"
        '
        'LabelControl28
        '
        Me.LabelControl28.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.LabelControl28.Appearance.ForeColor = System.Drawing.Color.White
        Me.LabelControl28.Appearance.Options.UseBackColor = True
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Appearance.Options.UseForeColor = True
        Me.LabelControl28.Appearance.Options.UseTextOptions = True
        Me.LabelControl28.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LabelControl28.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl28.Location = New System.Drawing.Point(484, 322)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(231, 29)
        Me.LabelControl28.TabIndex = 30
        '
        'LSSCC
        '
        Me.LSSCC.Appearance.BackColor = System.Drawing.Color.Black
        Me.LSSCC.Appearance.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.LSSCC.Appearance.ForeColor = System.Drawing.Color.Yellow
        Me.LSSCC.Appearance.Options.UseBackColor = True
        Me.LSSCC.Appearance.Options.UseFont = True
        Me.LSSCC.Appearance.Options.UseForeColor = True
        Me.LSSCC.Appearance.Options.UseTextOptions = True
        Me.LSSCC.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LSSCC.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LSSCC.Location = New System.Drawing.Point(296, 322)
        Me.LSSCC.Name = "LSSCC"
        Me.LSSCC.Size = New System.Drawing.Size(182, 29)
        Me.LSSCC.TabIndex = 28
        Me.LSSCC.Text = "123456789012345678"
        '
        'LabelControl10
        '
        Me.LabelControl10.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl10.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl10.Appearance.Options.UseBackColor = True
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Appearance.Options.UseForeColor = True
        Me.LabelControl10.Appearance.Options.UseTextOptions = True
        Me.LabelControl10.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl10.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl10.Location = New System.Drawing.Point(247, 322)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(54, 29)
        Me.LabelControl10.TabIndex = 29
        Me.LabelControl10.Text = "  SSCC"
        '
        'LabelControl27
        '
        Me.LabelControl27.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl27.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl27.Appearance.Options.UseBackColor = True
        Me.LabelControl27.Appearance.Options.UseForeColor = True
        Me.LabelControl27.Location = New System.Drawing.Point(63, 364)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(130, 13)
        Me.LabelControl27.TabIndex = 27
        Me.LabelControl27.Text = "ULTIMO OBJETO EXTRAÑO"
        '
        'LUltimoObjetoExtrano
        '
        Me.LUltimoObjetoExtrano.Appearance.BackColor = System.Drawing.Color.Black
        Me.LUltimoObjetoExtrano.Appearance.Font = New System.Drawing.Font("Arial", 40.0!)
        Me.LUltimoObjetoExtrano.Appearance.ForeColor = System.Drawing.Color.Red
        Me.LUltimoObjetoExtrano.Appearance.Options.UseBackColor = True
        Me.LUltimoObjetoExtrano.Appearance.Options.UseFont = True
        Me.LUltimoObjetoExtrano.Appearance.Options.UseForeColor = True
        Me.LUltimoObjetoExtrano.Appearance.Options.UseTextOptions = True
        Me.LUltimoObjetoExtrano.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LUltimoObjetoExtrano.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LUltimoObjetoExtrano.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LUltimoObjetoExtrano.Location = New System.Drawing.Point(10, 357)
        Me.LUltimoObjetoExtrano.Name = "LUltimoObjetoExtrano"
        Me.LUltimoObjetoExtrano.Size = New System.Drawing.Size(231, 80)
        Me.LUltimoObjetoExtrano.TabIndex = 26
        Me.LUltimoObjetoExtrano.Text = "8"
        '
        'LNObjetosExtranos
        '
        Me.LNObjetosExtranos.Appearance.BackColor = System.Drawing.Color.Black
        Me.LNObjetosExtranos.Appearance.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.LNObjetosExtranos.Appearance.ForeColor = System.Drawing.Color.GreenYellow
        Me.LNObjetosExtranos.Appearance.Options.UseBackColor = True
        Me.LNObjetosExtranos.Appearance.Options.UseFont = True
        Me.LNObjetosExtranos.Appearance.Options.UseForeColor = True
        Me.LNObjetosExtranos.Appearance.Options.UseTextOptions = True
        Me.LNObjetosExtranos.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LNObjetosExtranos.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNObjetosExtranos.Location = New System.Drawing.Point(160, 322)
        Me.LNObjetosExtranos.Name = "LNObjetosExtranos"
        Me.LNObjetosExtranos.Size = New System.Drawing.Size(81, 29)
        Me.LNObjetosExtranos.TabIndex = 24
        Me.LNObjetosExtranos.Text = "99"
        '
        'LabelControl25
        '
        Me.LabelControl25.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl25.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl25.Appearance.Options.UseBackColor = True
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Appearance.Options.UseForeColor = True
        Me.LabelControl25.Appearance.Options.UseTextOptions = True
        Me.LabelControl25.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl25.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl25.Location = New System.Drawing.Point(10, 322)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(167, 29)
        Me.LabelControl25.TabIndex = 25
        Me.LabelControl25.Text = "  Nº objetos extraños"
        '
        'LGrasaLote
        '
        Me.LGrasaLote.Appearance.BackColor = System.Drawing.Color.Black
        Me.LGrasaLote.Appearance.Font = New System.Drawing.Font("Arial", 40.0!)
        Me.LGrasaLote.Appearance.ForeColor = System.Drawing.Color.Yellow
        Me.LGrasaLote.Appearance.Options.UseBackColor = True
        Me.LGrasaLote.Appearance.Options.UseFont = True
        Me.LGrasaLote.Appearance.Options.UseForeColor = True
        Me.LGrasaLote.Appearance.Options.UseTextOptions = True
        Me.LGrasaLote.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LGrasaLote.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LGrasaLote.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LGrasaLote.Location = New System.Drawing.Point(247, 357)
        Me.LGrasaLote.Name = "LGrasaLote"
        Me.LGrasaLote.Size = New System.Drawing.Size(231, 80)
        Me.LGrasaLote.TabIndex = 22
        Me.LGrasaLote.Text = "4,56"
        '
        'LGrasaUltimo
        '
        Me.LGrasaUltimo.Appearance.BackColor = System.Drawing.Color.Black
        Me.LGrasaUltimo.Appearance.Font = New System.Drawing.Font("Arial", 40.0!)
        Me.LGrasaUltimo.Appearance.ForeColor = System.Drawing.Color.White
        Me.LGrasaUltimo.Appearance.Options.UseBackColor = True
        Me.LGrasaUltimo.Appearance.Options.UseFont = True
        Me.LGrasaUltimo.Appearance.Options.UseForeColor = True
        Me.LGrasaUltimo.Appearance.Options.UseTextOptions = True
        Me.LGrasaUltimo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LGrasaUltimo.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LGrasaUltimo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LGrasaUltimo.Location = New System.Drawing.Point(484, 356)
        Me.LGrasaUltimo.Name = "LGrasaUltimo"
        Me.LGrasaUltimo.Size = New System.Drawing.Size(231, 81)
        Me.LGrasaUltimo.TabIndex = 20
        Me.LGrasaUltimo.Text = "4,56"
        '
        'LLote
        '
        Me.LLote.Appearance.BackColor = System.Drawing.Color.Black
        Me.LLote.Appearance.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.LLote.Appearance.ForeColor = System.Drawing.Color.Yellow
        Me.LLote.Appearance.Options.UseBackColor = True
        Me.LLote.Appearance.Options.UseFont = True
        Me.LLote.Appearance.Options.UseForeColor = True
        Me.LLote.Appearance.Options.UseTextOptions = True
        Me.LLote.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LLote.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LLote.Location = New System.Drawing.Point(325, 287)
        Me.LLote.Name = "LLote"
        Me.LLote.Size = New System.Drawing.Size(153, 29)
        Me.LLote.TabIndex = 12
        Me.LLote.Text = "123456"
        '
        'LNLotes
        '
        Me.LNLotes.Appearance.BackColor = System.Drawing.Color.Black
        Me.LNLotes.Appearance.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.LNLotes.Appearance.ForeColor = System.Drawing.Color.GreenYellow
        Me.LNLotes.Appearance.Options.UseBackColor = True
        Me.LNLotes.Appearance.Options.UseFont = True
        Me.LNLotes.Appearance.Options.UseForeColor = True
        Me.LNLotes.Appearance.Options.UseTextOptions = True
        Me.LNLotes.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LNLotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNLotes.Location = New System.Drawing.Point(160, 287)
        Me.LNLotes.Name = "LNLotes"
        Me.LNLotes.Size = New System.Drawing.Size(81, 29)
        Me.LNLotes.TabIndex = 18
        Me.LNLotes.Text = "99"
        '
        'LabelControl21
        '
        Me.LabelControl21.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl21.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl21.Appearance.Options.UseBackColor = True
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Appearance.Options.UseForeColor = True
        Me.LabelControl21.Appearance.Options.UseTextOptions = True
        Me.LabelControl21.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl21.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl21.Location = New System.Drawing.Point(10, 287)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(152, 29)
        Me.LabelControl21.TabIndex = 19
        Me.LabelControl21.Text = "  Nº de LOTES"
        '
        'LabelControl20
        '
        Me.LabelControl20.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl20.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl20.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl20.Appearance.Options.UseBackColor = True
        Me.LabelControl20.Appearance.Options.UseFont = True
        Me.LabelControl20.Appearance.Options.UseForeColor = True
        Me.LabelControl20.Appearance.Options.UseTextOptions = True
        Me.LabelControl20.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LabelControl20.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LabelControl20.Location = New System.Drawing.Point(247, 287)
        Me.LabelControl20.Name = "LabelControl20"
        Me.LabelControl20.Size = New System.Drawing.Size(96, 29)
        Me.LabelControl20.TabIndex = 17
        Me.LabelControl20.Text = "  LOTE"
        '
        'LFechaUltimo
        '
        Me.LFechaUltimo.Appearance.BackColor = System.Drawing.Color.Black
        Me.LFechaUltimo.Appearance.Font = New System.Drawing.Font("Arial", 16.0!)
        Me.LFechaUltimo.Appearance.ForeColor = System.Drawing.Color.White
        Me.LFechaUltimo.Appearance.Options.UseBackColor = True
        Me.LFechaUltimo.Appearance.Options.UseFont = True
        Me.LFechaUltimo.Appearance.Options.UseForeColor = True
        Me.LFechaUltimo.Appearance.Options.UseTextOptions = True
        Me.LFechaUltimo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LFechaUltimo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LFechaUltimo.Location = New System.Drawing.Point(484, 287)
        Me.LFechaUltimo.Name = "LFechaUltimo"
        Me.LFechaUltimo.Size = New System.Drawing.Size(231, 29)
        Me.LFechaUltimo.TabIndex = 13
        Me.LFechaUltimo.Text = "12/06/2018 09:00:34"
        '
        'LabelControl11
        '
        Me.LabelControl11.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl11.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl11.Appearance.Options.UseBackColor = True
        Me.LabelControl11.Appearance.Options.UseForeColor = True
        Me.LabelControl11.Location = New System.Drawing.Point(562, 208)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(80, 13)
        Me.LabelControl11.TabIndex = 11
        Me.LabelControl11.Text = "Peso ULTIMO KG"
        '
        'LPesoUltimo
        '
        Me.LPesoUltimo.Appearance.BackColor = System.Drawing.Color.Black
        Me.LPesoUltimo.Appearance.Font = New System.Drawing.Font("Arial", 40.0!)
        Me.LPesoUltimo.Appearance.ForeColor = System.Drawing.Color.White
        Me.LPesoUltimo.Appearance.Options.UseBackColor = True
        Me.LPesoUltimo.Appearance.Options.UseFont = True
        Me.LPesoUltimo.Appearance.Options.UseForeColor = True
        Me.LPesoUltimo.Appearance.Options.UseTextOptions = True
        Me.LPesoUltimo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LPesoUltimo.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LPesoUltimo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LPesoUltimo.Location = New System.Drawing.Point(484, 201)
        Me.LPesoUltimo.Name = "LPesoUltimo"
        Me.LPesoUltimo.Size = New System.Drawing.Size(231, 80)
        Me.LPesoUltimo.TabIndex = 10
        Me.LPesoUltimo.Text = "18888,88"
        '
        'LabelControl13
        '
        Me.LabelControl13.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl13.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl13.Appearance.Options.UseBackColor = True
        Me.LabelControl13.Appearance.Options.UseForeColor = True
        Me.LabelControl13.Location = New System.Drawing.Point(562, 85)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(78, 13)
        Me.LabelControl13.TabIndex = 9
        Me.LabelControl13.Text = "ULTIMO registro"
        '
        'LUltimoRegistro
        '
        Me.LUltimoRegistro.Appearance.BackColor = System.Drawing.Color.Black
        Me.LUltimoRegistro.Appearance.Font = New System.Drawing.Font("Arial", 70.0!)
        Me.LUltimoRegistro.Appearance.ForeColor = System.Drawing.Color.LightGreen
        Me.LUltimoRegistro.Appearance.Options.UseBackColor = True
        Me.LUltimoRegistro.Appearance.Options.UseFont = True
        Me.LUltimoRegistro.Appearance.Options.UseForeColor = True
        Me.LUltimoRegistro.Appearance.Options.UseTextOptions = True
        Me.LUltimoRegistro.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LUltimoRegistro.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LUltimoRegistro.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LUltimoRegistro.Location = New System.Drawing.Point(484, 75)
        Me.LUltimoRegistro.Name = "LUltimoRegistro"
        Me.LUltimoRegistro.Size = New System.Drawing.Size(231, 120)
        Me.LUltimoRegistro.TabIndex = 8
        Me.LUltimoRegistro.Text = "OK"
        '
        'LabelControl7
        '
        Me.LabelControl7.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl7.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl7.Appearance.Options.UseBackColor = True
        Me.LabelControl7.Appearance.Options.UseForeColor = True
        Me.LabelControl7.Location = New System.Drawing.Point(325, 208)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(67, 13)
        Me.LabelControl7.TabIndex = 7
        Me.LabelControl7.Text = "Peso LOTE KG"
        '
        'LPesoLote
        '
        Me.LPesoLote.Appearance.BackColor = System.Drawing.Color.Black
        Me.LPesoLote.Appearance.Font = New System.Drawing.Font("Arial", 40.0!)
        Me.LPesoLote.Appearance.ForeColor = System.Drawing.Color.Yellow
        Me.LPesoLote.Appearance.Options.UseBackColor = True
        Me.LPesoLote.Appearance.Options.UseFont = True
        Me.LPesoLote.Appearance.Options.UseForeColor = True
        Me.LPesoLote.Appearance.Options.UseTextOptions = True
        Me.LPesoLote.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LPesoLote.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LPesoLote.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LPesoLote.Location = New System.Drawing.Point(247, 201)
        Me.LPesoLote.Name = "LPesoLote"
        Me.LPesoLote.Size = New System.Drawing.Size(231, 80)
        Me.LPesoLote.TabIndex = 6
        Me.LPesoLote.Text = "18888,88"
        '
        'LabelControl9
        '
        Me.LabelControl9.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl9.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl9.Appearance.Options.UseBackColor = True
        Me.LabelControl9.Appearance.Options.UseForeColor = True
        Me.LabelControl9.Location = New System.Drawing.Point(305, 85)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(127, 13)
        Me.LabelControl9.TabIndex = 5
        Me.LabelControl9.Text = "Nº registros LOTE ACTUAL"
        '
        'LNRegLote
        '
        Me.LNRegLote.Appearance.BackColor = System.Drawing.Color.Black
        Me.LNRegLote.Appearance.Font = New System.Drawing.Font("Arial", 70.0!)
        Me.LNRegLote.Appearance.ForeColor = System.Drawing.Color.Yellow
        Me.LNRegLote.Appearance.Options.UseBackColor = True
        Me.LNRegLote.Appearance.Options.UseFont = True
        Me.LNRegLote.Appearance.Options.UseForeColor = True
        Me.LNRegLote.Appearance.Options.UseTextOptions = True
        Me.LNRegLote.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LNRegLote.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LNRegLote.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNRegLote.Location = New System.Drawing.Point(247, 75)
        Me.LNRegLote.Name = "LNRegLote"
        Me.LNRegLote.Size = New System.Drawing.Size(231, 120)
        Me.LNRegLote.TabIndex = 4
        Me.LNRegLote.Text = "8888"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl5.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl5.Appearance.Options.UseBackColor = True
        Me.LabelControl5.Appearance.Options.UseForeColor = True
        Me.LabelControl5.Location = New System.Drawing.Point(88, 208)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(74, 13)
        Me.LabelControl5.TabIndex = 3
        Me.LabelControl5.Text = "Peso TOTAL KG"
        '
        'LPesoTotal
        '
        Me.LPesoTotal.Appearance.BackColor = System.Drawing.Color.Black
        Me.LPesoTotal.Appearance.Font = New System.Drawing.Font("Arial", 40.0!)
        Me.LPesoTotal.Appearance.ForeColor = System.Drawing.Color.GreenYellow
        Me.LPesoTotal.Appearance.Options.UseBackColor = True
        Me.LPesoTotal.Appearance.Options.UseFont = True
        Me.LPesoTotal.Appearance.Options.UseForeColor = True
        Me.LPesoTotal.Appearance.Options.UseTextOptions = True
        Me.LPesoTotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LPesoTotal.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LPesoTotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LPesoTotal.Location = New System.Drawing.Point(10, 201)
        Me.LPesoTotal.Name = "LPesoTotal"
        Me.LPesoTotal.Size = New System.Drawing.Size(231, 80)
        Me.LPesoTotal.TabIndex = 2
        Me.LPesoTotal.Text = "18888,88"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.BackColor = System.Drawing.Color.Black
        Me.LabelControl4.Appearance.ForeColor = System.Drawing.Color.Cyan
        Me.LabelControl4.Appearance.Options.UseBackColor = True
        Me.LabelControl4.Appearance.Options.UseForeColor = True
        Me.LabelControl4.Location = New System.Drawing.Point(73, 85)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(104, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Nº registros TOTALES"
        '
        'LNRegTotal
        '
        Me.LNRegTotal.Appearance.BackColor = System.Drawing.Color.Black
        Me.LNRegTotal.Appearance.Font = New System.Drawing.Font("Arial", 70.0!)
        Me.LNRegTotal.Appearance.ForeColor = System.Drawing.Color.GreenYellow
        Me.LNRegTotal.Appearance.Options.UseBackColor = True
        Me.LNRegTotal.Appearance.Options.UseFont = True
        Me.LNRegTotal.Appearance.Options.UseForeColor = True
        Me.LNRegTotal.Appearance.Options.UseTextOptions = True
        Me.LNRegTotal.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LNRegTotal.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.LNRegTotal.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LNRegTotal.Location = New System.Drawing.Point(10, 75)
        Me.LNRegTotal.Name = "LNRegTotal"
        Me.LNRegTotal.Size = New System.Drawing.Size(231, 120)
        Me.LNRegTotal.TabIndex = 0
        Me.LNRegTotal.Text = "8888"
        '
        'XtraTabPageConfiguracion
        '
        Me.XtraTabPageConfiguracion.Controls.Add(Me.GrFoss)
        Me.XtraTabPageConfiguracion.Controls.Add(Me.GroupControl1)
        Me.XtraTabPageConfiguracion.Controls.Add(Me.GrElemento)
        Me.XtraTabPageConfiguracion.Name = "XtraTabPageConfiguracion"
        Me.XtraTabPageConfiguracion.Size = New System.Drawing.Size(754, 559)
        Me.XtraTabPageConfiguracion.Text = "Configuración"
        '
        'GrFoss
        '
        Me.GrFoss.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrFoss.Controls.Add(Me.TCarpetaDestino)
        Me.GrFoss.Controls.Add(Me.LabelControl15)
        Me.GrFoss.Controls.Add(Me.TAlarma)
        Me.GrFoss.Controls.Add(Me.LabelControl6)
        Me.GrFoss.Controls.Add(Me.TRutaCsv)
        Me.GrFoss.Controls.Add(Me.LabelControl2)
        Me.GrFoss.Location = New System.Drawing.Point(15, 195)
        Me.GrFoss.Name = "GrFoss"
        Me.GrFoss.Size = New System.Drawing.Size(724, 164)
        Me.GrFoss.TabIndex = 2
        Me.GrFoss.Text = "Ordenador Foss"
        '
        'TCarpetaDestino
        '
        Me.TCarpetaDestino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCarpetaDestino.Location = New System.Drawing.Point(144, 59)
        Me.TCarpetaDestino.Name = "TCarpetaDestino"
        Me.TCarpetaDestino.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TCarpetaDestino.Size = New System.Drawing.Size(557, 20)
        Me.TCarpetaDestino.TabIndex = 8
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(18, 62)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(118, 13)
        Me.LabelControl15.TabIndex = 7
        Me.LabelControl15.Text = "Carpeta destino lecturas"
        '
        'TAlarma
        '
        Me.TAlarma.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAlarma.Location = New System.Drawing.Point(144, 118)
        Me.TAlarma.Name = "TAlarma"
        Me.TAlarma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TAlarma.Size = New System.Drawing.Size(557, 20)
        Me.TAlarma.TabIndex = 6
        '
        'LabelControl6
        '
        Me.LabelControl6.Location = New System.Drawing.Point(18, 121)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(118, 13)
        Me.LabelControl6.TabIndex = 5
        Me.LabelControl6.Text = "Alarma objetos extraños"
        '
        'TRutaCsv
        '
        Me.TRutaCsv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRutaCsv.Location = New System.Drawing.Point(144, 33)
        Me.TRutaCsv.Name = "TRutaCsv"
        Me.TRutaCsv.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TRutaCsv.Size = New System.Drawing.Size(557, 20)
        Me.TRutaCsv.TabIndex = 4
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(18, 36)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(88, 13)
        Me.LabelControl2.TabIndex = 3
        Me.LabelControl2.Text = "Ruta archivos CSV"
        '
        'GroupControl1
        '
        Me.GroupControl1.Controls.Add(Me.PanelControl1)
        Me.GroupControl1.Controls.Add(Me.TLoteEti)
        Me.GroupControl1.Controls.Add(Me.LabelControl1)
        Me.GroupControl1.Location = New System.Drawing.Point(307, 12)
        Me.GroupControl1.Name = "GroupControl1"
        Me.GroupControl1.Size = New System.Drawing.Size(275, 168)
        Me.GroupControl1.TabIndex = 1
        Me.GroupControl1.Text = "Para cada LOTE (conjunto de elementos)"
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.White
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.ChLoteEtiPieza)
        Me.PanelControl1.Controls.Add(Me.ChLoteEtiPt)
        Me.PanelControl1.Controls.Add(Me.ChLoteEtiPalet)
        Me.PanelControl1.Location = New System.Drawing.Point(18, 33)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(235, 98)
        Me.PanelControl1.TabIndex = 3
        '
        'ChLoteEtiPieza
        '
        Me.ChLoteEtiPieza.Location = New System.Drawing.Point(5, 59)
        Me.ChLoteEtiPieza.Name = "ChLoteEtiPieza"
        Me.ChLoteEtiPieza.Properties.Caption = "Generar etiqueta de pieza"
        Me.ChLoteEtiPieza.Size = New System.Drawing.Size(225, 19)
        Me.ChLoteEtiPieza.TabIndex = 2
        '
        'ChLoteEtiPt
        '
        Me.ChLoteEtiPt.Location = New System.Drawing.Point(5, 34)
        Me.ChLoteEtiPt.Name = "ChLoteEtiPt"
        Me.ChLoteEtiPt.Properties.Caption = "Generar etiqueta de producto terminado"
        Me.ChLoteEtiPt.Size = New System.Drawing.Size(225, 19)
        Me.ChLoteEtiPt.TabIndex = 1
        '
        'ChLoteEtiPalet
        '
        Me.ChLoteEtiPalet.EditValue = True
        Me.ChLoteEtiPalet.Location = New System.Drawing.Point(5, 9)
        Me.ChLoteEtiPalet.Name = "ChLoteEtiPalet"
        Me.ChLoteEtiPalet.Properties.Caption = "Generar etiqueta de agrupación (palet)"
        Me.ChLoteEtiPalet.Size = New System.Drawing.Size(225, 19)
        Me.ChLoteEtiPalet.TabIndex = 0
        '
        'TLoteEti
        '
        Me.TLoteEti.Location = New System.Drawing.Point(144, 137)
        Me.TLoteEti.Name = "TLoteEti"
        Me.TLoteEti.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TLoteEti.Size = New System.Drawing.Size(109, 20)
        Me.TLoteEti.TabIndex = 2
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(98, 140)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(40, 13)
        Me.LabelControl1.TabIndex = 1
        Me.LabelControl1.Text = "Etiqueta"
        '
        'GrElemento
        '
        Me.GrElemento.Controls.Add(Me.TElementoEti)
        Me.GrElemento.Controls.Add(Me.LElementoEti)
        Me.GrElemento.Controls.Add(Me.RaElemento)
        Me.GrElemento.Location = New System.Drawing.Point(15, 12)
        Me.GrElemento.Name = "GrElemento"
        Me.GrElemento.Size = New System.Drawing.Size(274, 168)
        Me.GrElemento.TabIndex = 0
        Me.GrElemento.Text = "Para cada ELEMENTO"
        '
        'TElementoEti
        '
        Me.TElementoEti.Location = New System.Drawing.Point(144, 137)
        Me.TElementoEti.Name = "TElementoEti"
        Me.TElementoEti.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TElementoEti.Size = New System.Drawing.Size(109, 20)
        Me.TElementoEti.TabIndex = 2
        '
        'LElementoEti
        '
        Me.LElementoEti.Location = New System.Drawing.Point(98, 140)
        Me.LElementoEti.Name = "LElementoEti"
        Me.LElementoEti.Size = New System.Drawing.Size(40, 13)
        Me.LElementoEti.TabIndex = 1
        Me.LElementoEti.Text = "Etiqueta"
        '
        'RaElemento
        '
        Me.RaElemento.Location = New System.Drawing.Point(18, 35)
        Me.RaElemento.Name = "RaElemento"
        Me.RaElemento.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Generar etiqueta de producto terminado"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Generar etiqueta de pieza"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Ignorar")})
        Me.RaElemento.Size = New System.Drawing.Size(235, 96)
        Me.RaElemento.TabIndex = 0
        '
        'FileSystemWatcher1
        '
        Me.FileSystemWatcher1.EnableRaisingEvents = True
        Me.FileSystemWatcher1.SynchronizingObject = Me
        '
        'FOpFoss
        '
        Me.Appearance.BackColor = System.Drawing.Color.Red
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 678)
        Me.ControlBox = False
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FOpFoss"
        Me.Text = "FOSS"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageFoss.ResumeLayout(False)
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        Me.XtraTabPageConfiguracion.ResumeLayout(False)
        CType(Me.GrFoss, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFoss.ResumeLayout(False)
        Me.GrFoss.PerformLayout()
        CType(Me.TCarpetaDestino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAlarma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TRutaCsv.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GroupControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl1.ResumeLayout(False)
        Me.GroupControl1.PerformLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.ChLoteEtiPieza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChLoteEtiPt.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChLoteEtiPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLoteEti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrElemento, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrElemento.ResumeLayout(False)
        Me.GrElemento.PerformLayout()
        CType(Me.TElementoEti.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RaElemento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FileSystemWatcher1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ChIniciar As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChDetener As DevExpress.XtraEditors.CheckButton
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageFoss As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageConfiguracion As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GrElemento As DevExpress.XtraEditors.GroupControl
    Friend WithEvents RaElemento As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents TElementoEti As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LElementoEti As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TLoteEti As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents GrFoss As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TRutaCsv As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ChLoteEtiPieza As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChLoteEtiPt As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ChLoteEtiPalet As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents GroupControl2 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents LNRegTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LFechaUltimo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPesoUltimo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl13 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUltimoRegistro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPesoLote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNRegLote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LPesoTotal As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LGrasaUltimo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNLotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl21 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl20 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNObjetosExtranos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl25 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LGrasaLote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl27 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LUltimoObjetoExtrano As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl19 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl29 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl28 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LSSCC As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TAlarma As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents FileSystemWatcher1 As IO.FileSystemWatcher
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl8 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LMagroLote As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LMagroUltimo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCarpetaDestino As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCerrarLote As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BIniciarContador As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
