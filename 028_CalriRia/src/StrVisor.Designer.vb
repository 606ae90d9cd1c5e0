Partial Class StrVisor
    Inherits System.Windows.Forms.UserControl

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.PanelInf = New DevExpress.XtraEditors.PanelControl()
        Me.PanelVisor = New DevExpress.XtraEditors.PanelControl()
        Me.PanelPalets = New DevExpress.XtraEditors.PanelControl()
        Me.PanelCajas = New DevExpress.XtraEditors.PanelControl()
        Me.PanelPiezas = New DevExpress.XtraEditors.PanelControl()
        Me.FlyoutPanel1 = New DevExpress.Utils.FlyoutPanel()
        Me.FlyoutPanelControl1 = New DevExpress.Utils.FlyoutPanelControl()
        Me.CoBasculas = New System.Windows.Forms.ComboBox()
        Me.ChSeleccionarBascula = New DevExpress.XtraEditors.CheckEdit()
        Me.BTipoRegistro = New DevExpress.XtraEditors.SimpleButton()
        Me.LTipoRegistro = New DevExpress.XtraEditors.LabelControl()
        Me.LLCodArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.LCodArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.BArticulo = New DevExpress.XtraEditors.SimpleButton()
        Me.LNombreArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.LLParte = New DevExpress.XtraEditors.LabelControl()
        Me.LParte = New DevExpress.XtraEditors.LabelControl()
        Me.LLineaParte = New DevExpress.XtraEditors.LabelControl()
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.LRellenando = New System.Windows.Forms.Label()
        Me.BTimer = New DevExpress.XtraEditors.SimpleButton()
        Me.BSetup = New DevExpress.XtraEditors.SimpleButton()
        Me.TPesoBrutoVisor = New System.Windows.Forms.TextBox()
        Me.lkg = New System.Windows.Forms.Label()
        Me.BPeso = New DevExpress.XtraEditors.SimpleButton()
        Me.LPesoRecibido = New System.Windows.Forms.Label()
        Me.ChPesoManual = New DevExpress.XtraEditors.CheckEdit()
        Me.LLTara = New System.Windows.Forms.Label()
        Me.LTara = New System.Windows.Forms.Label()
        Me.LLNeto = New System.Windows.Forms.Label()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.LTaraDefecto = New DevExpress.XtraEditors.LabelControl()
        Me.LPesoFijoBruto = New System.Windows.Forms.Label()
        Me.LPesoNetoUdFijo = New System.Windows.Forms.Label()
        Me.LPesoNetoMedioPieza = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LPesoMaximo = New System.Windows.Forms.Label()
        Me.LPesoMinimo = New System.Windows.Forms.Label()
        Me.LCajasPalet = New DevExpress.XtraEditors.LabelControl()
        Me.LLTipoPalet = New DevExpress.XtraEditors.LabelControl()
        Me.BTipoPalet = New DevExpress.XtraEditors.SimpleButton()
        Me.LNombrePalet = New DevExpress.XtraEditors.LabelControl()
        Me.LLNPalets = New DevExpress.XtraEditors.LabelControl()
        Me.CoNPalets = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BNPalets = New DevExpress.XtraEditors.SimpleButton()
        Me.LTaraPalet = New System.Windows.Forms.Label()
        Me.LTaraPalets = New System.Windows.Forms.Label()
        Me.LLTipoCaja = New DevExpress.XtraEditors.LabelControl()
        Me.BTipoCaja = New DevExpress.XtraEditors.SimpleButton()
        Me.LNombreCaja = New DevExpress.XtraEditors.LabelControl()
        Me.LLNCajas = New DevExpress.XtraEditors.LabelControl()
        Me.CoNCajas = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BNCajas = New DevExpress.XtraEditors.SimpleButton()
        Me.LNumeroFlejes = New System.Windows.Forms.Label()
        Me.LTaraCaja = New System.Windows.Forms.Label()
        Me.LTaraCajas = New System.Windows.Forms.Label()
        Me.LTaraTapa = New System.Windows.Forms.Label()
        Me.LTaraTapas = New System.Windows.Forms.Label()
        Me.LLTaraPieza = New DevExpress.XtraEditors.LabelControl()
        Me.LTaraPieza = New System.Windows.Forms.Label()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.CoNPiezas = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BNPiezas = New DevExpress.XtraEditors.SimpleButton()
        Me.LLUnidadesCaja = New DevExpress.XtraEditors.LabelControl()
        Me.LUnidadesCaja = New System.Windows.Forms.Label()
        Me.LTaraPiezas = New System.Windows.Forms.Label()
        Me.ChDestararUnidades = New DevExpress.XtraEditors.CheckEdit()
        Me.ChFijarUds = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.LNumeroReintentos = New DevExpress.XtraEditors.LabelControl()
        Me.TReintentos = New DevExpress.XtraEditors.TextEdit()
        Me.BReintentos = New DevExpress.XtraEditors.SimpleButton()
        Me.LMilisegundos = New DevExpress.XtraEditors.LabelControl()
        Me.TMilisegundosReintento = New DevExpress.XtraEditors.TextEdit()
        Me.BMilisegundos = New DevExpress.XtraEditors.SimpleButton()
        Me.BOcultarSetup = New DevExpress.XtraEditors.SimpleButton()
        Me._TimerPeso = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Size = New System.Drawing.Size(856, 46)
        '
        'PanelInf
        '
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Size = New System.Drawing.Size(856, 100)
        '
        'PanelVisor
        '
        Me.PanelVisor.Name = "PanelVisor"
        Me.PanelVisor.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'PanelPalets
        '
        Me.PanelPalets.Name = "PanelPalets"
        Me.PanelPalets.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelPalets.Size = New System.Drawing.Size(276, 96)
        '
        'PanelCajas
        '
        Me.PanelCajas.Name = "PanelCajas"
        Me.PanelCajas.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelCajas.Size = New System.Drawing.Size(300, 96)
        '
        'PanelPiezas
        '
        Me.PanelPiezas.Name = "PanelPiezas"
        Me.PanelPiezas.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'CoBasculas
        '
        Me.CoBasculas.Name = "CoBasculas"
        Me.CoBasculas.Location = New System.Drawing.Point(4, 4)
        Me.CoBasculas.Size = New System.Drawing.Size(170, 21)
        Me.CoBasculas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'ChSeleccionarBascula
        '
        Me.ChSeleccionarBascula.Name = "ChSeleccionarBascula"
        Me.ChSeleccionarBascula.Location = New System.Drawing.Point(4, 26)
        Me.ChSeleccionarBascula.Size = New System.Drawing.Size(170, 18)
        Me.ChSeleccionarBascula.Properties.Caption = "Seleccionar báscula"
        '
        'BTipoRegistro
        '
        Me.BTipoRegistro.Name = "BTipoRegistro"
        Me.BTipoRegistro.Location = New System.Drawing.Point(180, 4)
        Me.BTipoRegistro.Size = New System.Drawing.Size(36, 36)
        Me.BTipoRegistro.Text = "..."
        '
        'LTipoRegistro
        '
        Me.LTipoRegistro.Name = "LTipoRegistro"
        Me.LTipoRegistro.Location = New System.Drawing.Point(220, 4)
        Me.LTipoRegistro.Size = New System.Drawing.Size(60, 18)
        '
        'LLCodArticulo
        '
        Me.LLCodArticulo.Name = "LLCodArticulo"
        Me.LLCodArticulo.Location = New System.Drawing.Point(290, 4)
        Me.LLCodArticulo.Size = New System.Drawing.Size(60, 18)
        Me.LLCodArticulo.Text = "Artículo"
        '
        'LCodArticulo
        '
        Me.LCodArticulo.Name = "LCodArticulo"
        Me.LCodArticulo.Location = New System.Drawing.Point(350, 4)
        Me.LCodArticulo.Size = New System.Drawing.Size(90, 18)
        '
        'BArticulo
        '
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.Location = New System.Drawing.Point(444, 2)
        Me.BArticulo.Size = New System.Drawing.Size(28, 22)
        Me.BArticulo.Text = "..."
        '
        'LNombreArticulo
        '
        Me.LNombreArticulo.Name = "LNombreArticulo"
        Me.LNombreArticulo.Location = New System.Drawing.Point(476, 4)
        Me.LNombreArticulo.Size = New System.Drawing.Size(250, 18)
        '
        'LLParte
        '
        Me.LLParte.Name = "LLParte"
        Me.LLParte.Location = New System.Drawing.Point(290, 26)
        Me.LLParte.Size = New System.Drawing.Size(60, 18)
        Me.LLParte.Text = "Parte"
        '
        'LParte
        '
        Me.LParte.Name = "LParte"
        Me.LParte.Location = New System.Drawing.Point(350, 26)
        Me.LParte.Size = New System.Drawing.Size(90, 18)
        '
        'LLineaParte
        '
        Me.LLineaParte.Name = "LLineaParte"
        Me.LLineaParte.Location = New System.Drawing.Point(444, 26)
        Me.LLineaParte.Size = New System.Drawing.Size(90, 18)
        '
        'LInfoCom
        '
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.Location = New System.Drawing.Point(540, 26)
        Me.LInfoCom.Size = New System.Drawing.Size(120, 18)
        Me.LInfoCom.Text = "..."
        '
        'LRellenando
        '
        Me.LRellenando.Name = "LRellenando"
        Me.LRellenando.Location = New System.Drawing.Point(664, 26)
        Me.LRellenando.Size = New System.Drawing.Size(70, 18)
        Me.LRellenando.Text = "·"
        '
        'BTimer
        '
        Me.BTimer.Name = "BTimer"
        Me.BTimer.Location = New System.Drawing.Point(736, 2)
        Me.BTimer.Size = New System.Drawing.Size(56, 40)
        Me.BTimer.Text = "Timer"
        '
        'BSetup
        '
        Me.BSetup.Name = "BSetup"
        Me.BSetup.Location = New System.Drawing.Point(796, 2)
        Me.BSetup.Size = New System.Drawing.Size(52, 40)
        Me.BSetup.Text = "..."
        '
        'TPesoBrutoVisor
        '
        Me.TPesoBrutoVisor.Name = "TPesoBrutoVisor"
        Me.TPesoBrutoVisor.Location = New System.Drawing.Point(8, 8)
        Me.TPesoBrutoVisor.Size = New System.Drawing.Size(220, 50)
        Me.TPesoBrutoVisor.Font = New System.Drawing.Font("Tahoma", 28.0!, System.Drawing.FontStyle.Bold)
        Me.TPesoBrutoVisor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lkg
        '
        Me.lkg.Name = "lkg"
        Me.lkg.Location = New System.Drawing.Point(232, 20)
        Me.lkg.Size = New System.Drawing.Size(36, 30)
        Me.lkg.Text = "kg"
        Me.lkg.Font = New System.Drawing.Font("Tahoma", 14.0!)
        '
        'BPeso
        '
        Me.BPeso.Name = "BPeso"
        Me.BPeso.Location = New System.Drawing.Point(272, 8)
        Me.BPeso.Size = New System.Drawing.Size(70, 50)
        Me.BPeso.Text = "Peso >"
        '
        'LPesoRecibido
        '
        Me.LPesoRecibido.Name = "LPesoRecibido"
        Me.LPesoRecibido.Location = New System.Drawing.Point(8, 62)
        Me.LPesoRecibido.Size = New System.Drawing.Size(220, 18)
        '
        'ChPesoManual
        '
        Me.ChPesoManual.Name = "ChPesoManual"
        Me.ChPesoManual.Location = New System.Drawing.Point(232, 62)
        Me.ChPesoManual.Size = New System.Drawing.Size(110, 18)
        Me.ChPesoManual.Properties.Caption = "Peso manual"
        '
        'LLTara
        '
        Me.LLTara.Name = "LLTara"
        Me.LLTara.Location = New System.Drawing.Point(352, 8)
        Me.LLTara.Size = New System.Drawing.Size(90, 22)
        Me.LLTara.Text = "TARA"
        Me.LLTara.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        '
        'LTara
        '
        Me.LTara.Name = "LTara"
        Me.LTara.Location = New System.Drawing.Point(446, 8)
        Me.LTara.Size = New System.Drawing.Size(120, 22)
        Me.LTara.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LTara.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLNeto
        '
        Me.LLNeto.Name = "LLNeto"
        Me.LLNeto.Location = New System.Drawing.Point(352, 34)
        Me.LLNeto.Size = New System.Drawing.Size(90, 28)
        Me.LLNeto.Text = "NETO"
        Me.LLNeto.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        '
        'LPesoNeto
        '
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.Location = New System.Drawing.Point(446, 34)
        Me.LPesoNeto.Size = New System.Drawing.Size(120, 28)
        Me.LPesoNeto.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.LPesoNeto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LTaraDefecto
        '
        Me.LTaraDefecto.Name = "LTaraDefecto"
        Me.LTaraDefecto.Location = New System.Drawing.Point(352, 66)
        Me.LTaraDefecto.Size = New System.Drawing.Size(214, 18)
        '
        'LPesoFijoBruto
        '
        Me.LPesoFijoBruto.Name = "LPesoFijoBruto"
        Me.LPesoFijoBruto.Location = New System.Drawing.Point(8, 84)
        Me.LPesoFijoBruto.Size = New System.Drawing.Size(334, 18)
        Me.LPesoFijoBruto.Visible = False
        '
        'LPesoNetoUdFijo
        '
        Me.LPesoNetoUdFijo.Name = "LPesoNetoUdFijo"
        Me.LPesoNetoUdFijo.Location = New System.Drawing.Point(576, 8)
        Me.LPesoNetoUdFijo.Size = New System.Drawing.Size(130, 36)
        '
        'LPesoNetoMedioPieza
        '
        Me.LPesoNetoMedioPieza.Name = "LPesoNetoMedioPieza"
        Me.LPesoNetoMedioPieza.Location = New System.Drawing.Point(576, 48)
        Me.LPesoNetoMedioPieza.Size = New System.Drawing.Size(130, 18)
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.Location = New System.Drawing.Point(710, 8)
        Me.Label1.Size = New System.Drawing.Size(60, 18)
        Me.Label1.Text = "Máx./mín."
        '
        'LPesoMaximo
        '
        Me.LPesoMaximo.Name = "LPesoMaximo"
        Me.LPesoMaximo.Location = New System.Drawing.Point(710, 28)
        Me.LPesoMaximo.Size = New System.Drawing.Size(130, 18)
        '
        'LPesoMinimo
        '
        Me.LPesoMinimo.Name = "LPesoMinimo"
        Me.LPesoMinimo.Location = New System.Drawing.Point(710, 48)
        Me.LPesoMinimo.Size = New System.Drawing.Size(130, 18)
        '
        'LCajasPalet
        '
        Me.LCajasPalet.Name = "LCajasPalet"
        Me.LCajasPalet.Location = New System.Drawing.Point(576, 70)
        Me.LCajasPalet.Size = New System.Drawing.Size(130, 18)
        '
        'LLTipoPalet
        '
        Me.LLTipoPalet.Name = "LLTipoPalet"
        Me.LLTipoPalet.Location = New System.Drawing.Point(4, 4)
        Me.LLTipoPalet.Size = New System.Drawing.Size(60, 18)
        Me.LLTipoPalet.Text = "Palet"
        '
        'BTipoPalet
        '
        Me.BTipoPalet.Name = "BTipoPalet"
        Me.BTipoPalet.Location = New System.Drawing.Point(68, 2)
        Me.BTipoPalet.Size = New System.Drawing.Size(80, 22)
        Me.BTipoPalet.Text = "..."
        '
        'LNombrePalet
        '
        Me.LNombrePalet.Name = "LNombrePalet"
        Me.LNombrePalet.Location = New System.Drawing.Point(152, 4)
        Me.LNombrePalet.Size = New System.Drawing.Size(120, 18)
        '
        'LLNPalets
        '
        Me.LLNPalets.Name = "LLNPalets"
        Me.LLNPalets.Location = New System.Drawing.Point(4, 30)
        Me.LLNPalets.Size = New System.Drawing.Size(60, 18)
        Me.LLNPalets.Text = "Nº palets"
        '
        'CoNPalets
        '
        Me.CoNPalets.Name = "CoNPalets"
        Me.CoNPalets.Location = New System.Drawing.Point(68, 28)
        Me.CoNPalets.Size = New System.Drawing.Size(50, 20)
        '
        'BNPalets
        '
        Me.BNPalets.Name = "BNPalets"
        Me.BNPalets.Location = New System.Drawing.Point(122, 27)
        Me.BNPalets.Size = New System.Drawing.Size(26, 22)
        Me.BNPalets.Text = "..."
        '
        'LTaraPalet
        '
        Me.LTaraPalet.Name = "LTaraPalet"
        Me.LTaraPalet.Location = New System.Drawing.Point(4, 56)
        Me.LTaraPalet.Size = New System.Drawing.Size(110, 18)
        '
        'LTaraPalets
        '
        Me.LTaraPalets.Name = "LTaraPalets"
        Me.LTaraPalets.Location = New System.Drawing.Point(118, 56)
        Me.LTaraPalets.Size = New System.Drawing.Size(150, 18)
        '
        'LLTipoCaja
        '
        Me.LLTipoCaja.Name = "LLTipoCaja"
        Me.LLTipoCaja.Location = New System.Drawing.Point(4, 4)
        Me.LLTipoCaja.Size = New System.Drawing.Size(60, 18)
        Me.LLTipoCaja.Text = "Caja"
        '
        'BTipoCaja
        '
        Me.BTipoCaja.Name = "BTipoCaja"
        Me.BTipoCaja.Location = New System.Drawing.Point(68, 2)
        Me.BTipoCaja.Size = New System.Drawing.Size(80, 22)
        Me.BTipoCaja.Text = "..."
        '
        'LNombreCaja
        '
        Me.LNombreCaja.Name = "LNombreCaja"
        Me.LNombreCaja.Location = New System.Drawing.Point(152, 4)
        Me.LNombreCaja.Size = New System.Drawing.Size(140, 18)
        '
        'LLNCajas
        '
        Me.LLNCajas.Name = "LLNCajas"
        Me.LLNCajas.Location = New System.Drawing.Point(4, 30)
        Me.LLNCajas.Size = New System.Drawing.Size(60, 18)
        Me.LLNCajas.Text = "Nº cajas"
        '
        'CoNCajas
        '
        Me.CoNCajas.Name = "CoNCajas"
        Me.CoNCajas.Location = New System.Drawing.Point(68, 28)
        Me.CoNCajas.Size = New System.Drawing.Size(50, 20)
        '
        'BNCajas
        '
        Me.BNCajas.Name = "BNCajas"
        Me.BNCajas.Location = New System.Drawing.Point(122, 27)
        Me.BNCajas.Size = New System.Drawing.Size(26, 22)
        Me.BNCajas.Text = "..."
        '
        'LNumeroFlejes
        '
        Me.LNumeroFlejes.Name = "LNumeroFlejes"
        Me.LNumeroFlejes.Location = New System.Drawing.Point(152, 30)
        Me.LNumeroFlejes.Size = New System.Drawing.Size(140, 18)
        '
        'LTaraCaja
        '
        Me.LTaraCaja.Name = "LTaraCaja"
        Me.LTaraCaja.Location = New System.Drawing.Point(4, 56)
        Me.LTaraCaja.Size = New System.Drawing.Size(90, 18)
        '
        'LTaraCajas
        '
        Me.LTaraCajas.Name = "LTaraCajas"
        Me.LTaraCajas.Location = New System.Drawing.Point(96, 56)
        Me.LTaraCajas.Size = New System.Drawing.Size(90, 18)
        '
        'LTaraTapa
        '
        Me.LTaraTapa.Name = "LTaraTapa"
        Me.LTaraTapa.Location = New System.Drawing.Point(4, 76)
        Me.LTaraTapa.Size = New System.Drawing.Size(90, 18)
        '
        'LTaraTapas
        '
        Me.LTaraTapas.Name = "LTaraTapas"
        Me.LTaraTapas.Location = New System.Drawing.Point(96, 76)
        Me.LTaraTapas.Size = New System.Drawing.Size(90, 18)
        '
        'LLTaraPieza
        '
        Me.LLTaraPieza.Name = "LLTaraPieza"
        Me.LLTaraPieza.Location = New System.Drawing.Point(4, 4)
        Me.LLTaraPieza.Size = New System.Drawing.Size(70, 18)
        Me.LLTaraPieza.Text = "Tara pieza"
        '
        'LTaraPieza
        '
        Me.LTaraPieza.Name = "LTaraPieza"
        Me.LTaraPieza.Location = New System.Drawing.Point(78, 4)
        Me.LTaraPieza.Size = New System.Drawing.Size(70, 18)
        '
        'LabelControl8
        '
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Location = New System.Drawing.Point(4, 30)
        Me.LabelControl8.Size = New System.Drawing.Size(70, 18)
        Me.LabelControl8.Text = "Nº piezas"
        '
        'CoNPiezas
        '
        Me.CoNPiezas.Name = "CoNPiezas"
        Me.CoNPiezas.Location = New System.Drawing.Point(78, 28)
        Me.CoNPiezas.Size = New System.Drawing.Size(50, 20)
        '
        'BNPiezas
        '
        Me.BNPiezas.Name = "BNPiezas"
        Me.BNPiezas.Location = New System.Drawing.Point(132, 27)
        Me.BNPiezas.Size = New System.Drawing.Size(26, 22)
        Me.BNPiezas.Text = "..."
        '
        'LLUnidadesCaja
        '
        Me.LLUnidadesCaja.Name = "LLUnidadesCaja"
        Me.LLUnidadesCaja.Location = New System.Drawing.Point(164, 4)
        Me.LLUnidadesCaja.Size = New System.Drawing.Size(60, 18)
        Me.LLUnidadesCaja.Text = "Uds/caja"
        '
        'LUnidadesCaja
        '
        Me.LUnidadesCaja.Name = "LUnidadesCaja"
        Me.LUnidadesCaja.Location = New System.Drawing.Point(228, 4)
        Me.LUnidadesCaja.Size = New System.Drawing.Size(40, 18)
        '
        'LTaraPiezas
        '
        Me.LTaraPiezas.Name = "LTaraPiezas"
        Me.LTaraPiezas.Location = New System.Drawing.Point(164, 30)
        Me.LTaraPiezas.Size = New System.Drawing.Size(100, 18)
        '
        'ChDestararUnidades
        '
        Me.ChDestararUnidades.Name = "ChDestararUnidades"
        Me.ChDestararUnidades.Location = New System.Drawing.Point(4, 56)
        Me.ChDestararUnidades.Size = New System.Drawing.Size(120, 18)
        Me.ChDestararUnidades.Properties.Caption = "Destarar uds."
        '
        'ChFijarUds
        '
        Me.ChFijarUds.Name = "ChFijarUds"
        Me.ChFijarUds.Location = New System.Drawing.Point(130, 56)
        Me.ChFijarUds.Size = New System.Drawing.Size(100, 18)
        Me.ChFijarUds.Properties.Caption = "Fijar uds."
        '
        'LabelControl1
        '
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Location = New System.Drawing.Point(8, 8)
        Me.LabelControl1.Size = New System.Drawing.Size(200, 18)
        Me.LabelControl1.Text = "Lectura de peso"
        '
        'LNumeroReintentos
        '
        Me.LNumeroReintentos.Name = "LNumeroReintentos"
        Me.LNumeroReintentos.Location = New System.Drawing.Point(8, 34)
        Me.LNumeroReintentos.Size = New System.Drawing.Size(90, 18)
        Me.LNumeroReintentos.Text = "Reintentos"
        '
        'TReintentos
        '
        Me.TReintentos.Name = "TReintentos"
        Me.TReintentos.Location = New System.Drawing.Point(102, 32)
        Me.TReintentos.Size = New System.Drawing.Size(60, 20)
        '
        'BReintentos
        '
        Me.BReintentos.Name = "BReintentos"
        Me.BReintentos.Location = New System.Drawing.Point(166, 31)
        Me.BReintentos.Size = New System.Drawing.Size(40, 22)
        Me.BReintentos.Text = "OK"
        '
        'LMilisegundos
        '
        Me.LMilisegundos.Name = "LMilisegundos"
        Me.LMilisegundos.Location = New System.Drawing.Point(8, 60)
        Me.LMilisegundos.Size = New System.Drawing.Size(90, 18)
        Me.LMilisegundos.Text = "Milisegundos"
        '
        'TMilisegundosReintento
        '
        Me.TMilisegundosReintento.Name = "TMilisegundosReintento"
        Me.TMilisegundosReintento.Location = New System.Drawing.Point(102, 58)
        Me.TMilisegundosReintento.Size = New System.Drawing.Size(60, 20)
        '
        'BMilisegundos
        '
        Me.BMilisegundos.Name = "BMilisegundos"
        Me.BMilisegundos.Location = New System.Drawing.Point(166, 57)
        Me.BMilisegundos.Size = New System.Drawing.Size(40, 22)
        Me.BMilisegundos.Text = "OK"
        '
        'BOcultarSetup
        '
        Me.BOcultarSetup.Name = "BOcultarSetup"
        Me.BOcultarSetup.Location = New System.Drawing.Point(8, 90)
        Me.BOcultarSetup.Size = New System.Drawing.Size(198, 26)
        Me.BOcultarSetup.Text = "Ocultar"
        '
        'FlyoutPanel1
        '
        Me.FlyoutPanel1.Name = "FlyoutPanel1"
        Me.FlyoutPanel1.OwnerControl = Me.BSetup
        Me.FlyoutPanel1.Size = New System.Drawing.Size(216, 124)
        Me.FlyoutPanel1.Controls.Add(Me.FlyoutPanelControl1)
        Me.FlyoutPanelControl1.Name = "FlyoutPanelControl1"
        Me.FlyoutPanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me._TimerPeso.Interval = 500
        Me.PanelTop.Controls.Add(Me.CoBasculas)
        Me.PanelTop.Controls.Add(Me.ChSeleccionarBascula)
        Me.PanelTop.Controls.Add(Me.BTipoRegistro)
        Me.PanelTop.Controls.Add(Me.LTipoRegistro)
        Me.PanelTop.Controls.Add(Me.LLCodArticulo)
        Me.PanelTop.Controls.Add(Me.LCodArticulo)
        Me.PanelTop.Controls.Add(Me.BArticulo)
        Me.PanelTop.Controls.Add(Me.LNombreArticulo)
        Me.PanelTop.Controls.Add(Me.LLParte)
        Me.PanelTop.Controls.Add(Me.LParte)
        Me.PanelTop.Controls.Add(Me.LLineaParte)
        Me.PanelTop.Controls.Add(Me.LInfoCom)
        Me.PanelTop.Controls.Add(Me.LRellenando)
        Me.PanelTop.Controls.Add(Me.BTimer)
        Me.PanelTop.Controls.Add(Me.BSetup)
        Me.PanelVisor.Controls.Add(Me.TPesoBrutoVisor)
        Me.PanelVisor.Controls.Add(Me.lkg)
        Me.PanelVisor.Controls.Add(Me.BPeso)
        Me.PanelVisor.Controls.Add(Me.LPesoRecibido)
        Me.PanelVisor.Controls.Add(Me.ChPesoManual)
        Me.PanelVisor.Controls.Add(Me.LLTara)
        Me.PanelVisor.Controls.Add(Me.LTara)
        Me.PanelVisor.Controls.Add(Me.LLNeto)
        Me.PanelVisor.Controls.Add(Me.LPesoNeto)
        Me.PanelVisor.Controls.Add(Me.LTaraDefecto)
        Me.PanelVisor.Controls.Add(Me.LPesoFijoBruto)
        Me.PanelVisor.Controls.Add(Me.LPesoNetoUdFijo)
        Me.PanelVisor.Controls.Add(Me.LPesoNetoMedioPieza)
        Me.PanelVisor.Controls.Add(Me.Label1)
        Me.PanelVisor.Controls.Add(Me.LPesoMaximo)
        Me.PanelVisor.Controls.Add(Me.LPesoMinimo)
        Me.PanelVisor.Controls.Add(Me.LCajasPalet)
        Me.PanelPalets.Controls.Add(Me.LLTipoPalet)
        Me.PanelPalets.Controls.Add(Me.BTipoPalet)
        Me.PanelPalets.Controls.Add(Me.LNombrePalet)
        Me.PanelPalets.Controls.Add(Me.LLNPalets)
        Me.PanelPalets.Controls.Add(Me.CoNPalets)
        Me.PanelPalets.Controls.Add(Me.BNPalets)
        Me.PanelPalets.Controls.Add(Me.LTaraPalet)
        Me.PanelPalets.Controls.Add(Me.LTaraPalets)
        Me.PanelCajas.Controls.Add(Me.LLTipoCaja)
        Me.PanelCajas.Controls.Add(Me.BTipoCaja)
        Me.PanelCajas.Controls.Add(Me.LNombreCaja)
        Me.PanelCajas.Controls.Add(Me.LLNCajas)
        Me.PanelCajas.Controls.Add(Me.CoNCajas)
        Me.PanelCajas.Controls.Add(Me.BNCajas)
        Me.PanelCajas.Controls.Add(Me.LNumeroFlejes)
        Me.PanelCajas.Controls.Add(Me.LTaraCaja)
        Me.PanelCajas.Controls.Add(Me.LTaraCajas)
        Me.PanelCajas.Controls.Add(Me.LTaraTapa)
        Me.PanelCajas.Controls.Add(Me.LTaraTapas)
        Me.PanelPiezas.Controls.Add(Me.LLTaraPieza)
        Me.PanelPiezas.Controls.Add(Me.LTaraPieza)
        Me.PanelPiezas.Controls.Add(Me.LabelControl8)
        Me.PanelPiezas.Controls.Add(Me.CoNPiezas)
        Me.PanelPiezas.Controls.Add(Me.BNPiezas)
        Me.PanelPiezas.Controls.Add(Me.LLUnidadesCaja)
        Me.PanelPiezas.Controls.Add(Me.LUnidadesCaja)
        Me.PanelPiezas.Controls.Add(Me.LTaraPiezas)
        Me.PanelPiezas.Controls.Add(Me.ChDestararUnidades)
        Me.PanelPiezas.Controls.Add(Me.ChFijarUds)
        Me.FlyoutPanelControl1.Controls.Add(Me.LabelControl1)
        Me.FlyoutPanelControl1.Controls.Add(Me.LNumeroReintentos)
        Me.FlyoutPanelControl1.Controls.Add(Me.TReintentos)
        Me.FlyoutPanelControl1.Controls.Add(Me.BReintentos)
        Me.FlyoutPanelControl1.Controls.Add(Me.LMilisegundos)
        Me.FlyoutPanelControl1.Controls.Add(Me.TMilisegundosReintento)
        Me.FlyoutPanelControl1.Controls.Add(Me.BMilisegundos)
        Me.FlyoutPanelControl1.Controls.Add(Me.BOcultarSetup)
        Me.PanelInf.Controls.Add(Me.PanelPiezas)
        Me.PanelInf.Controls.Add(Me.PanelCajas)
        Me.PanelInf.Controls.Add(Me.PanelPalets)
        Me.Controls.Add(Me.FlyoutPanel1)
        Me.Controls.Add(Me.PanelVisor)
        Me.Controls.Add(Me.PanelInf)
        Me.Controls.Add(Me.PanelTop)
        '
        'StrVisor
        '
        Me.Name = "StrVisor"
        Me.Size = New System.Drawing.Size(856, 272)
        Me.ResumeLayout(False)
    End Sub

End Class
