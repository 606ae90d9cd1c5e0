Namespace StrTrazabilidad
Partial Class FFra
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FFra))
        Me.StrPanelCabecera = New StrControles.StrPanel
        Me.LTipoFactura = New DevExpress.XtraEditors.LabelControl
        Me.Label2 = New System.Windows.Forms.Label
        Me.LIdContrato = New System.Windows.Forms.Label
        Me.ChBloquearPago = New System.Windows.Forms.CheckBox
        Me.ChSimplificada = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TFechaTercero = New System.Windows.Forms.TextBox
        Me.CoDelegacion = New System.Windows.Forms.ComboBox
        Me.LDelegacion = New System.Windows.Forms.Label
        Me.TRefTercero = New System.Windows.Forms.TextBox
        Me.TRectifica = New System.Windows.Forms.TextBox
        Me.ChRectificativa = New System.Windows.Forms.CheckBox
        Me.BEditarCabecera = New System.Windows.Forms.Button
        Me.BNuevoTercero = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.LCaja = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LAgencia = New System.Windows.Forms.Label
        Me.LReferenciaTercero = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.LFormaPago = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LEstado = New System.Windows.Forms.Label
        Me.LCentro = New System.Windows.Forms.Label
        Me.LTercero = New System.Windows.Forms.Label
        Me.LTipo = New System.Windows.Forms.Label
        Me.BTercero = New System.Windows.Forms.Button
        Me.BFecha = New System.Windows.Forms.Button
        Me.BTipoTercero = New System.Windows.Forms.Button
        Me.TCentro = New System.Windows.Forms.TextBox
        Me.TTercero = New System.Windows.Forms.TextBox
        Me.TFecha = New System.Windows.Forms.TextBox
        Me.BCentro = New System.Windows.Forms.Button
        Me.L_L_3 = New System.Windows.Forms.Label
        Me.LSerie = New System.Windows.Forms.Label
        Me.L_L_2 = New System.Windows.Forms.Label
        Me.LLTercero = New System.Windows.Forms.Label
        Me.TSerie = New System.Windows.Forms.TextBox
        Me.LNumeroD = New System.Windows.Forms.Label
        Me.LCodigo = New System.Windows.Forms.Label
        Me.LDoc = New System.Windows.Forms.Label
        Me.L_L_0 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.LPtoVerde = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.BQuitarAlbaran = New System.Windows.Forms.Button
        Me.LvLineas = New System.Windows.Forms.ListView
        Me.BBorrarLinea = New System.Windows.Forms.Button
        Me.BDetalles = New System.Windows.Forms.Button
        Me.BEditar = New System.Windows.Forms.Button
        Me.BNuevaLinea = New System.Windows.Forms.Button
        Me.BImpAlb = New System.Windows.Forms.Button
        Me.LVResumen = New System.Windows.Forms.ListView
        Me.StrPanelTotales = New StrControles.StrPanel
        Me.LCambioEur = New System.Windows.Forms.Label
        Me.LDto_3 = New System.Windows.Forms.Label
        Me.LBruto = New System.Windows.Forms.Label
        Me.L_L_8 = New System.Windows.Forms.Label
        Me.LDto_2 = New System.Windows.Forms.Label
        Me.LDto_1 = New System.Windows.Forms.Label
        Me.LDto_0 = New System.Windows.Forms.Label
        Me.L_L_12 = New System.Windows.Forms.Label
        Me.BEditarPie = New System.Windows.Forms.Button
        Me.L_L_4 = New System.Windows.Forms.Label
        Me.LRetencion = New System.Windows.Forms.Label
        Me.LTipoRet = New System.Windows.Forms.Label
        Me.LDivisa = New System.Windows.Forms.Label
        Me.LTotalFra = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.L_L_6 = New System.Windows.Forms.Label
        Me.LRec = New System.Windows.Forms.Label
        Me.LLLevaRec = New System.Windows.Forms.Label
        Me.L_L_9 = New System.Windows.Forms.Label
        Me.LIva = New System.Windows.Forms.Label
        Me.LLlevaIva = New System.Windows.Forms.Label
        Me.L_L_5 = New System.Windows.Forms.Label
        Me.LBase = New System.Windows.Forms.Label
        Me.L_L_13 = New System.Windows.Forms.Label
        Me.PanelTop = New System.Windows.Forms.Panel
        Me.BVistaPrevia = New System.Windows.Forms.Button
        Me.BCancelar = New System.Windows.Forms.Button
        Me.BDireccion = New System.Windows.Forms.Button
        Me.BPie = New System.Windows.Forms.Button
        Me.BCalc = New System.Windows.Forms.Button
        Me.BImprimir = New System.Windows.Forms.Button
        Me.BGrabar = New System.Windows.Forms.Button
        Me.BTipo = New System.Windows.Forms.Button
        Me.LEsPe = New System.Windows.Forms.Label
        Me.LInfo = New System.Windows.Forms.Label
        Me.BLineas = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FacturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RecalcularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VistaPreviaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarRegistrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarCabeceraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarLíneasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarResumenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarDetalleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineasSeleccionadasMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CambiarIVAMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TabControlPie = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.LVVencimientos = New System.Windows.Forms.ListView
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSB_VencimientoNuevo = New System.Windows.Forms.ToolStripButton
        Me.TSB_VencimientoEditar = New System.Windows.Forms.ToolStripButton
        Me.TSB_VencimientoBorrar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_VencimientoCobro = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPageLineas = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabPageCabecera = New DevExpress.XtraTab.XtraTabPage
        Me.GrImpuestos = New DevExpress.XtraEditors.GroupControl
        Me.SL_TipoFactura = New DorraLor.StrSearchLookupEdit
        Me.SL_TipoOperacion = New DorraLor.StrSearchLookupEdit
        Me.XtraTabPageObs = New DevExpress.XtraTab.XtraTabPage
        Me.XtraTabObs = New DevExpress.XtraTab.XtraTabControl
        Me.XtraTabPageObservaciones = New DevExpress.XtraTab.XtraTabPage
        Me.TObservaciones = New DevExpress.XtraEditors.MemoEdit
        Me.XtraTabPageObsCab = New DevExpress.XtraTab.XtraTabPage
        Me.TObsCab = New DevExpress.XtraEditors.MemoEdit
        Me.XtraTabPageObsPie = New DevExpress.XtraTab.XtraTabPage
        Me.TObsPie = New DevExpress.XtraEditors.MemoEdit
        Me.XtraTabPageConsignatario = New DevExpress.XtraTab.XtraTabPage
        Me.TObsConsignatario = New DevExpress.XtraEditors.MemoEdit
        Me.XtraTabPageLog = New DevExpress.XtraTab.XtraTabPage
        Me.GrEmail = New DevExpress.XtraEditors.GroupControl
        Me.LFechaEmail = New DevExpress.XtraEditors.LabelControl
        Me.LLFechaEmail = New DevExpress.XtraEditors.LabelControl
        Me.LUsuarioEmail = New DevExpress.XtraEditors.LabelControl
        Me.LLUsuarioEmail = New DevExpress.XtraEditors.LabelControl
        Me.GrLogEdi = New DevExpress.XtraEditors.GroupControl
        Me.LFechaEdi = New DevExpress.XtraEditors.LabelControl
        Me.LLFechaEdi = New DevExpress.XtraEditors.LabelControl
        Me.LUsuarioEdi = New DevExpress.XtraEditors.LabelControl
        Me.LLUsuarioEdi = New DevExpress.XtraEditors.LabelControl
        Me.GrLogConta = New DevExpress.XtraEditors.GroupControl
        Me.LFechaConta = New DevExpress.XtraEditors.LabelControl
        Me.LLFechaConta = New DevExpress.XtraEditors.LabelControl
        Me.LUsuarioConta = New DevExpress.XtraEditors.LabelControl
        Me.LLUsuarioConta = New DevExpress.XtraEditors.LabelControl
        Me.GrExportacion = New DevExpress.XtraEditors.GroupControl
        Me.LCodNexus = New DevExpress.XtraEditors.LabelControl
        Me.LFechaExp = New DevExpress.XtraEditors.LabelControl
        Me.LLFechaExp = New DevExpress.XtraEditors.LabelControl
        Me.LUsuarioExp = New DevExpress.XtraEditors.LabelControl
        Me.LLUsuarioExp = New DevExpress.XtraEditors.LabelControl
        Me.GrLogCreacion = New DevExpress.XtraEditors.GroupControl
        Me.LFechaCrea = New DevExpress.XtraEditors.LabelControl
        Me.LLFechaCrea = New DevExpress.XtraEditors.LabelControl
        Me.LUsuarioCrea = New DevExpress.XtraEditors.LabelControl
        Me.LLUsuarioCrea = New DevExpress.XtraEditors.LabelControl
        Me.StrPanelCabecera.SuspendLayout()
        Me.StrPanelTotales.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TabControlPie.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageLineas.SuspendLayout()
        Me.XtraTabPageCabecera.SuspendLayout()
        CType(Me.GrImpuestos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrImpuestos.SuspendLayout()
        Me.XtraTabPageObs.SuspendLayout()
        CType(Me.XtraTabObs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabObs.SuspendLayout()
        Me.XtraTabPageObservaciones.SuspendLayout()
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageObsCab.SuspendLayout()
        CType(Me.TObsCab.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageObsPie.SuspendLayout()
        CType(Me.TObsPie.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageConsignatario.SuspendLayout()
        CType(Me.TObsConsignatario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageLog.SuspendLayout()
        CType(Me.GrEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrEmail.SuspendLayout()
        CType(Me.GrLogEdi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrLogEdi.SuspendLayout()
        CType(Me.GrLogConta, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrLogConta.SuspendLayout()
        CType(Me.GrExportacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrExportacion.SuspendLayout()
        CType(Me.GrLogCreacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrLogCreacion.SuspendLayout()
        Me.SuspendLayout()
        '
        'StrPanelCabecera
        '
        Me.StrPanelCabecera.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanelCabecera.BordeTexto = StrControles.StrPanel.StrBorderStyle.NoBorder
        Me.StrPanelCabecera.CentrarTitulo = False
        Me.StrPanelCabecera.ColorRelleno = System.Drawing.Color.White
        Me.StrPanelCabecera.Controls.Add(Me.LTipoFactura)
        Me.StrPanelCabecera.Controls.Add(Me.Label2)
        Me.StrPanelCabecera.Controls.Add(Me.LIdContrato)
        Me.StrPanelCabecera.Controls.Add(Me.ChBloquearPago)
        Me.StrPanelCabecera.Controls.Add(Me.ChSimplificada)
        Me.StrPanelCabecera.Controls.Add(Me.Label3)
        Me.StrPanelCabecera.Controls.Add(Me.TFechaTercero)
        Me.StrPanelCabecera.Controls.Add(Me.CoDelegacion)
        Me.StrPanelCabecera.Controls.Add(Me.LDelegacion)
        Me.StrPanelCabecera.Controls.Add(Me.TRefTercero)
        Me.StrPanelCabecera.Controls.Add(Me.TRectifica)
        Me.StrPanelCabecera.Controls.Add(Me.ChRectificativa)
        Me.StrPanelCabecera.Controls.Add(Me.BEditarCabecera)
        Me.StrPanelCabecera.Controls.Add(Me.BNuevoTercero)
        Me.StrPanelCabecera.Controls.Add(Me.Label9)
        Me.StrPanelCabecera.Controls.Add(Me.LCaja)
        Me.StrPanelCabecera.Controls.Add(Me.Label8)
        Me.StrPanelCabecera.Controls.Add(Me.LAgencia)
        Me.StrPanelCabecera.Controls.Add(Me.LReferenciaTercero)
        Me.StrPanelCabecera.Controls.Add(Me.Label7)
        Me.StrPanelCabecera.Controls.Add(Me.LFormaPago)
        Me.StrPanelCabecera.Controls.Add(Me.Label5)
        Me.StrPanelCabecera.Controls.Add(Me.LEstado)
        Me.StrPanelCabecera.Controls.Add(Me.LCentro)
        Me.StrPanelCabecera.Controls.Add(Me.LTercero)
        Me.StrPanelCabecera.Controls.Add(Me.LTipo)
        Me.StrPanelCabecera.Controls.Add(Me.BTercero)
        Me.StrPanelCabecera.Controls.Add(Me.BFecha)
        Me.StrPanelCabecera.Controls.Add(Me.BTipoTercero)
        Me.StrPanelCabecera.Controls.Add(Me.TCentro)
        Me.StrPanelCabecera.Controls.Add(Me.TTercero)
        Me.StrPanelCabecera.Controls.Add(Me.TFecha)
        Me.StrPanelCabecera.Controls.Add(Me.BCentro)
        Me.StrPanelCabecera.Controls.Add(Me.L_L_3)
        Me.StrPanelCabecera.Controls.Add(Me.LSerie)
        Me.StrPanelCabecera.Controls.Add(Me.L_L_2)
        Me.StrPanelCabecera.Controls.Add(Me.LLTercero)
        Me.StrPanelCabecera.Controls.Add(Me.TSerie)
        Me.StrPanelCabecera.Controls.Add(Me.LNumeroD)
        Me.StrPanelCabecera.Controls.Add(Me.LCodigo)
        Me.StrPanelCabecera.Controls.Add(Me.LDoc)
        Me.StrPanelCabecera.Controls.Add(Me.L_L_0)
        Me.StrPanelCabecera.Controls.Add(Me.Label1)
        Me.StrPanelCabecera.Grosor = 1.0!
        Me.StrPanelCabecera.Location = New System.Drawing.Point(4, 74)
        Me.StrPanelCabecera.MargenDerecha = 1.0!
        Me.StrPanelCabecera.MargenInferior = 1.0!
        Me.StrPanelCabecera.MargenIzquierda = 1.0!
        Me.StrPanelCabecera.MargenSuperior = 1.0!
        Me.StrPanelCabecera.Name = "StrPanelCabecera"
        Me.StrPanelCabecera.Radio = 3.0!
        Me.StrPanelCabecera.RellenarFondo = True
        Me.StrPanelCabecera.Size = New System.Drawing.Size(936, 117)
        Me.StrPanelCabecera.TabIndex = 0
        Me.StrPanelCabecera.Text = "V"
        '
        'LTipoFactura
        '
        Me.LTipoFactura.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LTipoFactura.Appearance.ForeColor = System.Drawing.Color.Green
        Me.LTipoFactura.Appearance.Options.UseFont = True
        Me.LTipoFactura.Appearance.Options.UseForeColor = True
        Me.LTipoFactura.Location = New System.Drawing.Point(753, 70)
        Me.LTipoFactura.Name = "LTipoFactura"
        Me.LTipoFactura.Size = New System.Drawing.Size(15, 19)
        Me.LTipoFactura.TabIndex = 4
        Me.LTipoFactura.Text = "..."
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(744, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(56, 16)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Contrato"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LIdContrato
        '
        Me.LIdContrato.BackColor = System.Drawing.SystemColors.Control
        Me.LIdContrato.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIdContrato.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIdContrato.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LIdContrato.Location = New System.Drawing.Point(804, 10)
        Me.LIdContrato.Name = "LIdContrato"
        Me.LIdContrato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIdContrato.Size = New System.Drawing.Size(71, 20)
        Me.LIdContrato.TabIndex = 51
        '
        'ChBloquearPago
        '
        Me.ChBloquearPago.AutoSize = True
        Me.ChBloquearPago.BackColor = System.Drawing.Color.White
        Me.ChBloquearPago.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChBloquearPago.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChBloquearPago.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChBloquearPago.Location = New System.Drawing.Point(186, 8)
        Me.ChBloquearPago.Name = "ChBloquearPago"
        Me.ChBloquearPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChBloquearPago.Size = New System.Drawing.Size(92, 17)
        Me.ChBloquearPago.TabIndex = 49
        Me.ChBloquearPago.TabStop = False
        Me.ChBloquearPago.Text = "Bloquear pago"
        Me.ChBloquearPago.UseVisualStyleBackColor = False
        '
        'ChSimplificada
        '
        Me.ChSimplificada.AutoSize = True
        Me.ChSimplificada.BackColor = System.Drawing.Color.White
        Me.ChSimplificada.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChSimplificada.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChSimplificada.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChSimplificada.Location = New System.Drawing.Point(291, 9)
        Me.ChSimplificada.Name = "ChSimplificada"
        Me.ChSimplificada.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChSimplificada.Size = New System.Drawing.Size(79, 17)
        Me.ChSimplificada.TabIndex = 47
        Me.ChSimplificada.TabStop = False
        Me.ChSimplificada.Text = "Simplificada"
        Me.ChSimplificada.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(364, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(103, 17)
        Me.Label3.TabIndex = 44
        Me.Label3.Text = "Fecha tercero"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TFechaTercero
        '
        Me.TFechaTercero.AcceptsReturn = True
        Me.TFechaTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaTercero.Location = New System.Drawing.Point(468, 50)
        Me.TFechaTercero.MaxLength = 0
        Me.TFechaTercero.Name = "TFechaTercero"
        Me.TFechaTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaTercero.Size = New System.Drawing.Size(140, 20)
        Me.TFechaTercero.TabIndex = 43
        Me.TFechaTercero.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TFechaTercero, "Esta fecha se refiere a la fecha que el tercero dispone. Tiene prioridad para el " & _
                "cálculo de vencimientos.")
        '
        'CoDelegacion
        '
        Me.CoDelegacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoDelegacion.FormattingEnabled = True
        Me.CoDelegacion.Location = New System.Drawing.Point(146, 28)
        Me.CoDelegacion.Name = "CoDelegacion"
        Me.CoDelegacion.Size = New System.Drawing.Size(59, 21)
        Me.CoDelegacion.TabIndex = 42
        Me.CoDelegacion.Visible = False
        '
        'LDelegacion
        '
        Me.LDelegacion.AutoSize = True
        Me.LDelegacion.BackColor = System.Drawing.Color.White
        Me.LDelegacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDelegacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LDelegacion.Location = New System.Drawing.Point(79, 31)
        Me.LDelegacion.Name = "LDelegacion"
        Me.LDelegacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDelegacion.Size = New System.Drawing.Size(61, 13)
        Me.LDelegacion.TabIndex = 41
        Me.LDelegacion.Text = "Delegación"
        Me.LDelegacion.Visible = False
        '
        'TRefTercero
        '
        Me.TRefTercero.AcceptsReturn = True
        Me.TRefTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TRefTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRefTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRefTercero.Location = New System.Drawing.Point(468, 29)
        Me.TRefTercero.MaxLength = 0
        Me.TRefTercero.Name = "TRefTercero"
        Me.TRefTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRefTercero.Size = New System.Drawing.Size(140, 20)
        Me.TRefTercero.TabIndex = 25
        '
        'TRectifica
        '
        Me.TRectifica.AcceptsReturn = True
        Me.TRectifica.BackColor = System.Drawing.SystemColors.Window
        Me.TRectifica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRectifica.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRectifica.Location = New System.Drawing.Point(468, 8)
        Me.TRectifica.MaxLength = 0
        Me.TRectifica.Name = "TRectifica"
        Me.TRectifica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRectifica.Size = New System.Drawing.Size(140, 20)
        Me.TRectifica.TabIndex = 23
        Me.TRectifica.Visible = False
        '
        'ChRectificativa
        '
        Me.ChRectificativa.AutoSize = True
        Me.ChRectificativa.BackColor = System.Drawing.Color.White
        Me.ChRectificativa.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChRectificativa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChRectificativa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChRectificativa.Location = New System.Drawing.Point(380, 9)
        Me.ChRectificativa.Name = "ChRectificativa"
        Me.ChRectificativa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChRectificativa.Size = New System.Drawing.Size(82, 17)
        Me.ChRectificativa.TabIndex = 22
        Me.ChRectificativa.TabStop = False
        Me.ChRectificativa.Text = "Rectificativa"
        Me.ChRectificativa.UseVisualStyleBackColor = False
        '
        'BEditarCabecera
        '
        Me.BEditarCabecera.BackColor = System.Drawing.Color.White
        Me.BEditarCabecera.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditarCabecera.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEditarCabecera.ForeColor = System.Drawing.Color.White
        Me.BEditarCabecera.Image = CType(resources.GetObject("BEditarCabecera.Image"), System.Drawing.Image)
        Me.BEditarCabecera.Location = New System.Drawing.Point(80, 8)
        Me.BEditarCabecera.Name = "BEditarCabecera"
        Me.BEditarCabecera.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditarCabecera.Size = New System.Drawing.Size(29, 12)
        Me.BEditarCabecera.TabIndex = 1
        Me.BEditarCabecera.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BEditarCabecera, "EDITAR CABECERA")
        Me.BEditarCabecera.UseVisualStyleBackColor = False
        '
        'BNuevoTercero
        '
        Me.BNuevoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevoTercero.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNuevoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevoTercero.Image = CType(resources.GetObject("BNuevoTercero.Image"), System.Drawing.Image)
        Me.BNuevoTercero.Location = New System.Drawing.Point(200, 72)
        Me.BNuevoTercero.Name = "BNuevoTercero"
        Me.BNuevoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevoTercero.Size = New System.Drawing.Size(28, 20)
        Me.BNuevoTercero.TabIndex = 14
        Me.BNuevoTercero.TabStop = False
        Me.BNuevoTercero.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BNuevoTercero, "Nuevo tercero")
        Me.BNuevoTercero.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(616, 76)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(56, 16)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Caja"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LCaja
        '
        Me.LCaja.BackColor = System.Drawing.SystemColors.Control
        Me.LCaja.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCaja.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCaja.Location = New System.Drawing.Point(676, 72)
        Me.LCaja.Name = "LCaja"
        Me.LCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCaja.Size = New System.Drawing.Size(48, 20)
        Me.LCaja.TabIndex = 37
        Me.LCaja.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(616, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(56, 16)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Agencia"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LAgencia
        '
        Me.LAgencia.BackColor = System.Drawing.SystemColors.Control
        Me.LAgencia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAgencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAgencia.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LAgencia.Location = New System.Drawing.Point(676, 52)
        Me.LAgencia.Name = "LAgencia"
        Me.LAgencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAgencia.Size = New System.Drawing.Size(48, 20)
        Me.LAgencia.TabIndex = 35
        '
        'LReferenciaTercero
        '
        Me.LReferenciaTercero.BackColor = System.Drawing.Color.White
        Me.LReferenciaTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LReferenciaTercero.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LReferenciaTercero.Location = New System.Drawing.Point(365, 33)
        Me.LReferenciaTercero.Name = "LReferenciaTercero"
        Me.LReferenciaTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LReferenciaTercero.Size = New System.Drawing.Size(103, 17)
        Me.LReferenciaTercero.TabIndex = 24
        Me.LReferenciaTercero.Text = "Referencia tercero"
        Me.LReferenciaTercero.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(600, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Forma pago"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LFormaPago
        '
        Me.LFormaPago.BackColor = System.Drawing.SystemColors.Control
        Me.LFormaPago.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFormaPago.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFormaPago.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LFormaPago.Location = New System.Drawing.Point(676, 32)
        Me.LFormaPago.Name = "LFormaPago"
        Me.LFormaPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFormaPago.Size = New System.Drawing.Size(48, 20)
        Me.LFormaPago.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(616, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(56, 16)
        Me.Label5.TabIndex = 28
        Me.Label5.Text = "Estado"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LEstado
        '
        Me.LEstado.BackColor = System.Drawing.SystemColors.Control
        Me.LEstado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEstado.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LEstado.Location = New System.Drawing.Point(676, 12)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEstado.Size = New System.Drawing.Size(48, 20)
        Me.LEstado.TabIndex = 29
        '
        'LCentro
        '
        Me.LCentro.BackColor = System.Drawing.SystemColors.Control
        Me.LCentro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentro.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCentro.Location = New System.Drawing.Point(200, 93)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentro.Size = New System.Drawing.Size(408, 20)
        Me.LCentro.TabIndex = 21
        '
        'LTercero
        '
        Me.LTercero.BackColor = System.Drawing.SystemColors.Control
        Me.LTercero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTercero.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTercero.Location = New System.Drawing.Point(299, 72)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTercero.Size = New System.Drawing.Size(309, 20)
        Me.LTercero.TabIndex = 17
        '
        'LTipo
        '
        Me.LTipo.BackColor = System.Drawing.SystemColors.Control
        Me.LTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipo.Location = New System.Drawing.Point(232, 72)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipo.Size = New System.Drawing.Size(33, 20)
        Me.LTipo.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.LTipo, "Tipo de tercero")
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.Color.White
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(166, 72)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 20)
        Me.BTercero.TabIndex = 13
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'BFecha
        '
        Me.BFecha.BackColor = System.Drawing.Color.White
        Me.BFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha.Location = New System.Drawing.Point(166, 51)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha.Size = New System.Drawing.Size(33, 20)
        Me.BFecha.TabIndex = 10
        Me.BFecha.TabStop = False
        Me.BFecha.Text = "..."
        Me.BFecha.UseVisualStyleBackColor = False
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.Color.White
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(265, 72)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 20)
        Me.BTipoTercero.TabIndex = 16
        Me.BTipoTercero.TabStop = False
        Me.BTipoTercero.Text = "..."
        Me.ToolTip1.SetToolTip(Me.BTipoTercero, "Seleccionar tipo de tercero")
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'TCentro
        '
        Me.TCentro.Location = New System.Drawing.Point(72, 93)
        Me.TCentro.Name = "TCentro"
        Me.TCentro.Size = New System.Drawing.Size(92, 20)
        Me.TCentro.TabIndex = 19
        '
        'TTercero
        '
        Me.TTercero.Location = New System.Drawing.Point(72, 72)
        Me.TTercero.Name = "TTercero"
        Me.TTercero.Size = New System.Drawing.Size(92, 20)
        Me.TTercero.TabIndex = 12
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(72, 51)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Size = New System.Drawing.Size(92, 20)
        Me.TFecha.TabIndex = 9
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.Color.White
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(166, 93)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 20)
        Me.BCentro.TabIndex = 20
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        '
        'L_L_3
        '
        Me.L_L_3.BackColor = System.Drawing.Color.White
        Me.L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_3.Location = New System.Drawing.Point(13, 55)
        Me.L_L_3.Name = "L_L_3"
        Me.L_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_3.Size = New System.Drawing.Size(60, 17)
        Me.L_L_3.TabIndex = 8
        Me.L_L_3.Text = "Fecha"
        '
        'LSerie
        '
        Me.LSerie.AutoSize = True
        Me.LSerie.BackColor = System.Drawing.Color.White
        Me.LSerie.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSerie.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LSerie.Location = New System.Drawing.Point(211, 31)
        Me.LSerie.Name = "LSerie"
        Me.LSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSerie.Size = New System.Drawing.Size(31, 13)
        Me.LSerie.TabIndex = 5
        Me.LSerie.Text = "Serie"
        Me.LSerie.Visible = False
        '
        'L_L_2
        '
        Me.L_L_2.BackColor = System.Drawing.Color.White
        Me.L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_2.Location = New System.Drawing.Point(13, 97)
        Me.L_L_2.Name = "L_L_2"
        Me.L_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_2.Size = New System.Drawing.Size(61, 17)
        Me.L_L_2.TabIndex = 18
        Me.L_L_2.Text = "F3-Centro"
        '
        'LLTercero
        '
        Me.LLTercero.BackColor = System.Drawing.Color.White
        Me.LLTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLTercero.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LLTercero.Location = New System.Drawing.Point(13, 76)
        Me.LLTercero.Name = "LLTercero"
        Me.LLTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTercero.Size = New System.Drawing.Size(81, 17)
        Me.LLTercero.TabIndex = 11
        Me.LLTercero.Text = "F2-Cliente"
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(248, 28)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(37, 20)
        Me.TSerie.TabIndex = 6
        Me.TSerie.TabStop = False
        Me.TSerie.Visible = False
        '
        'LNumeroD
        '
        Me.LNumeroD.BackColor = System.Drawing.Color.Red
        Me.LNumeroD.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNumeroD.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNumeroD.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LNumeroD.Location = New System.Drawing.Point(284, 28)
        Me.LNumeroD.Name = "LNumeroD"
        Me.LNumeroD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNumeroD.Size = New System.Drawing.Size(80, 21)
        Me.LNumeroD.TabIndex = 7
        Me.LNumeroD.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LCodigo
        '
        Me.LCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.LCodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodigo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodigo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCodigo.Location = New System.Drawing.Point(72, 28)
        Me.LCodigo.Name = "LCodigo"
        Me.LCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodigo.Size = New System.Drawing.Size(209, 21)
        Me.LCodigo.TabIndex = 4
        '
        'LDoc
        '
        Me.LDoc.BackColor = System.Drawing.SystemColors.Control
        Me.LDoc.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDoc.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDoc.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LDoc.Location = New System.Drawing.Point(56, 28)
        Me.LDoc.Name = "LDoc"
        Me.LDoc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDoc.Size = New System.Drawing.Size(17, 21)
        Me.LDoc.TabIndex = 3
        '
        'L_L_0
        '
        Me.L_L_0.BackColor = System.Drawing.Color.White
        Me.L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_0.Location = New System.Drawing.Point(13, 32)
        Me.L_L_0.Name = "L_L_0"
        Me.L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_0.Size = New System.Drawing.Size(41, 17)
        Me.L_L_0.TabIndex = 2
        Me.L_L_0.Text = "Código"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(20, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CABECERA"
        '
        'LPtoVerde
        '
        Me.LPtoVerde.BackColor = System.Drawing.SystemColors.Control
        Me.LPtoVerde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPtoVerde.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPtoVerde.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPtoVerde.Location = New System.Drawing.Point(78, 4)
        Me.LPtoVerde.Name = "LPtoVerde"
        Me.LPtoVerde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPtoVerde.Size = New System.Drawing.Size(140, 21)
        Me.LPtoVerde.TabIndex = 27
        Me.LPtoVerde.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LPtoVerde, "Punto verde")
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(12, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(65, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Punto verde"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BQuitarAlbaran
        '
        Me.BQuitarAlbaran.BackColor = System.Drawing.SystemColors.Control
        Me.BQuitarAlbaran.Cursor = System.Windows.Forms.Cursors.Default
        Me.BQuitarAlbaran.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BQuitarAlbaran.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BQuitarAlbaran.Location = New System.Drawing.Point(515, 3)
        Me.BQuitarAlbaran.Name = "BQuitarAlbaran"
        Me.BQuitarAlbaran.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BQuitarAlbaran.Size = New System.Drawing.Size(107, 24)
        Me.BQuitarAlbaran.TabIndex = 61
        Me.BQuitarAlbaran.Text = "Quitar albarán"
        Me.BQuitarAlbaran.UseVisualStyleBackColor = False
        '
        'LvLineas
        '
        Me.LvLineas.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LvLineas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LvLineas.FullRowSelect = True
        Me.LvLineas.GridLines = True
        Me.LvLineas.HideSelection = False
        Me.LvLineas.Location = New System.Drawing.Point(6, 31)
        Me.LvLineas.Name = "LvLineas"
        Me.LvLineas.Size = New System.Drawing.Size(929, 145)
        Me.LvLineas.TabIndex = 60
        Me.LvLineas.UseCompatibleStateImageBehavior = False
        Me.LvLineas.View = System.Windows.Forms.View.Details
        '
        'BBorrarLinea
        '
        Me.BBorrarLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrarLinea.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrarLinea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BBorrarLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrarLinea.Image = My.Resources.Imagenes.DeleteHS
        Me.BBorrarLinea.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BBorrarLinea.Location = New System.Drawing.Point(190, 3)
        Me.BBorrarLinea.Name = "BBorrarLinea"
        Me.BBorrarLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrarLinea.Size = New System.Drawing.Size(88, 25)
        Me.BBorrarLinea.TabIndex = 24
        Me.BBorrarLinea.Text = "F6 - Borrar"
        Me.BBorrarLinea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BBorrarLinea.UseVisualStyleBackColor = False
        '
        'BDetalles
        '
        Me.BDetalles.BackColor = System.Drawing.SystemColors.Control
        Me.BDetalles.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDetalles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BDetalles.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDetalles.Location = New System.Drawing.Point(650, 3)
        Me.BDetalles.Name = "BDetalles"
        Me.BDetalles.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDetalles.Size = New System.Drawing.Size(73, 25)
        Me.BDetalles.TabIndex = 59
        Me.BDetalles.Text = "Detalle"
        Me.BDetalles.UseVisualStyleBackColor = False
        '
        'BEditar
        '
        Me.BEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar.Image = My.Resources.Imagenes.openHS
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEditar.Location = New System.Drawing.Point(98, 3)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditar.Size = New System.Drawing.Size(89, 25)
        Me.BEditar.TabIndex = 23
        Me.BEditar.Text = "F5 - Editar"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BEditar.UseVisualStyleBackColor = False
        '
        'BNuevaLinea
        '
        Me.BNuevaLinea.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevaLinea.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevaLinea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNuevaLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevaLinea.Image = My.Resources.Imagenes.NewDocumentHS
        Me.BNuevaLinea.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BNuevaLinea.Location = New System.Drawing.Point(6, 3)
        Me.BNuevaLinea.Name = "BNuevaLinea"
        Me.BNuevaLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevaLinea.Size = New System.Drawing.Size(88, 25)
        Me.BNuevaLinea.TabIndex = 22
        Me.BNuevaLinea.Text = "F4 - Nuevo"
        Me.BNuevaLinea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BNuevaLinea.UseVisualStyleBackColor = False
        '
        'BImpAlb
        '
        Me.BImpAlb.BackColor = System.Drawing.SystemColors.Control
        Me.BImpAlb.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImpAlb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BImpAlb.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImpAlb.Location = New System.Drawing.Point(315, 3)
        Me.BImpAlb.Name = "BImpAlb"
        Me.BImpAlb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImpAlb.Size = New System.Drawing.Size(144, 24)
        Me.BImpAlb.TabIndex = 45
        Me.BImpAlb.Text = "F7 - Importar albaranes"
        Me.BImpAlb.UseVisualStyleBackColor = False
        '
        'LVResumen
        '
        Me.LVResumen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVResumen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVResumen.FullRowSelect = True
        Me.LVResumen.GridLines = True
        Me.LVResumen.HideSelection = False
        Me.LVResumen.Location = New System.Drawing.Point(3, 3)
        Me.LVResumen.Name = "LVResumen"
        Me.LVResumen.Size = New System.Drawing.Size(582, 87)
        Me.LVResumen.TabIndex = 4
        Me.LVResumen.UseCompatibleStateImageBehavior = False
        Me.LVResumen.View = System.Windows.Forms.View.Details
        '
        'StrPanelTotales
        '
        Me.StrPanelTotales.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanelTotales.BordeTexto = StrControles.StrPanel.StrBorderStyle.NoBorder
        Me.StrPanelTotales.CentrarTitulo = False
        Me.StrPanelTotales.ColorRelleno = System.Drawing.Color.White
        Me.StrPanelTotales.Controls.Add(Me.LCambioEur)
        Me.StrPanelTotales.Controls.Add(Me.LDto_3)
        Me.StrPanelTotales.Controls.Add(Me.LBruto)
        Me.StrPanelTotales.Controls.Add(Me.L_L_8)
        Me.StrPanelTotales.Controls.Add(Me.LDto_2)
        Me.StrPanelTotales.Controls.Add(Me.LDto_1)
        Me.StrPanelTotales.Controls.Add(Me.LDto_0)
        Me.StrPanelTotales.Controls.Add(Me.L_L_12)
        Me.StrPanelTotales.Controls.Add(Me.BEditarPie)
        Me.StrPanelTotales.Controls.Add(Me.L_L_4)
        Me.StrPanelTotales.Controls.Add(Me.LRetencion)
        Me.StrPanelTotales.Controls.Add(Me.LTipoRet)
        Me.StrPanelTotales.Controls.Add(Me.LDivisa)
        Me.StrPanelTotales.Controls.Add(Me.LTotalFra)
        Me.StrPanelTotales.Controls.Add(Me.Label4)
        Me.StrPanelTotales.Controls.Add(Me.L_L_6)
        Me.StrPanelTotales.Controls.Add(Me.LRec)
        Me.StrPanelTotales.Controls.Add(Me.LLLevaRec)
        Me.StrPanelTotales.Controls.Add(Me.L_L_9)
        Me.StrPanelTotales.Controls.Add(Me.LIva)
        Me.StrPanelTotales.Controls.Add(Me.LLlevaIva)
        Me.StrPanelTotales.Controls.Add(Me.L_L_5)
        Me.StrPanelTotales.Controls.Add(Me.LBase)
        Me.StrPanelTotales.Controls.Add(Me.L_L_13)
        Me.StrPanelTotales.Grosor = 1.0!
        Me.StrPanelTotales.Location = New System.Drawing.Point(602, 407)
        Me.StrPanelTotales.MargenDerecha = 1.0!
        Me.StrPanelTotales.MargenInferior = 1.0!
        Me.StrPanelTotales.MargenIzquierda = 1.0!
        Me.StrPanelTotales.MargenSuperior = 1.0!
        Me.StrPanelTotales.Name = "StrPanelTotales"
        Me.StrPanelTotales.Radio = 2.0!
        Me.StrPanelTotales.RellenarFondo = True
        Me.StrPanelTotales.Size = New System.Drawing.Size(338, 124)
        Me.StrPanelTotales.TabIndex = 3
        Me.StrPanelTotales.Text = Nothing
        '
        'LCambioEur
        '
        Me.LCambioEur.BackColor = System.Drawing.SystemColors.Control
        Me.LCambioEur.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCambioEur.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCambioEur.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LCambioEur.Location = New System.Drawing.Point(254, 103)
        Me.LCambioEur.Name = "LCambioEur"
        Me.LCambioEur.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCambioEur.Size = New System.Drawing.Size(64, 16)
        Me.LCambioEur.TabIndex = 117
        Me.LCambioEur.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.LCambioEur, "Cambio a EURO")
        '
        'LDto_3
        '
        Me.LDto_3.BackColor = System.Drawing.SystemColors.Control
        Me.LDto_3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDto_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDto_3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LDto_3.Location = New System.Drawing.Point(60, 68)
        Me.LDto_3.Name = "LDto_3"
        Me.LDto_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDto_3.Size = New System.Drawing.Size(104, 21)
        Me.LDto_3.TabIndex = 113
        Me.LDto_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LBruto
        '
        Me.LBruto.BackColor = System.Drawing.SystemColors.Control
        Me.LBruto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBruto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBruto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LBruto.Location = New System.Drawing.Point(40, 28)
        Me.LBruto.Name = "LBruto"
        Me.LBruto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBruto.Size = New System.Drawing.Size(124, 20)
        Me.LBruto.TabIndex = 116
        Me.LBruto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_L_8
        '
        Me.L_L_8.BackColor = System.Drawing.Color.White
        Me.L_L_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_8.Location = New System.Drawing.Point(4, 28)
        Me.L_L_8.Name = "L_L_8"
        Me.L_L_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_8.Size = New System.Drawing.Size(40, 17)
        Me.L_L_8.TabIndex = 115
        Me.L_L_8.Text = "Bruto"
        '
        'LDto_2
        '
        Me.LDto_2.BackColor = System.Drawing.SystemColors.Control
        Me.LDto_2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDto_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDto_2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LDto_2.Location = New System.Drawing.Point(104, 48)
        Me.LDto_2.Name = "LDto_2"
        Me.LDto_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDto_2.Size = New System.Drawing.Size(60, 21)
        Me.LDto_2.TabIndex = 112
        Me.LDto_2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LDto_1
        '
        Me.LDto_1.BackColor = System.Drawing.SystemColors.Control
        Me.LDto_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDto_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDto_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LDto_1.Location = New System.Drawing.Point(76, 48)
        Me.LDto_1.Name = "LDto_1"
        Me.LDto_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDto_1.Size = New System.Drawing.Size(28, 21)
        Me.LDto_1.TabIndex = 111
        Me.LDto_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LDto_0
        '
        Me.LDto_0.BackColor = System.Drawing.SystemColors.Control
        Me.LDto_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDto_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDto_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LDto_0.Location = New System.Drawing.Point(40, 48)
        Me.LDto_0.Name = "LDto_0"
        Me.LDto_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDto_0.Size = New System.Drawing.Size(34, 21)
        Me.LDto_0.TabIndex = 110
        Me.LDto_0.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_L_12
        '
        Me.L_L_12.BackColor = System.Drawing.Color.White
        Me.L_L_12.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_12.Location = New System.Drawing.Point(4, 48)
        Me.L_L_12.Name = "L_L_12"
        Me.L_L_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_12.Size = New System.Drawing.Size(40, 17)
        Me.L_L_12.TabIndex = 109
        Me.L_L_12.Text = "Dto."
        '
        'BEditarPie
        '
        Me.BEditarPie.BackColor = System.Drawing.Color.White
        Me.BEditarPie.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditarPie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEditarPie.ForeColor = System.Drawing.Color.White
        Me.BEditarPie.Image = CType(resources.GetObject("BEditarPie.Image"), System.Drawing.Image)
        Me.BEditarPie.Location = New System.Drawing.Point(76, 8)
        Me.BEditarPie.Name = "BEditarPie"
        Me.BEditarPie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditarPie.Size = New System.Drawing.Size(29, 12)
        Me.BEditarPie.TabIndex = 108
        Me.BEditarPie.TabStop = False
        Me.ToolTip1.SetToolTip(Me.BEditarPie, "EDITAR PIE DE FACTURA")
        Me.BEditarPie.UseVisualStyleBackColor = False
        '
        'L_L_4
        '
        Me.L_L_4.BackColor = System.Drawing.Color.White
        Me.L_L_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_4.Location = New System.Drawing.Point(170, 12)
        Me.L_L_4.Name = "L_L_4"
        Me.L_L_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_4.Size = New System.Drawing.Size(33, 17)
        Me.L_L_4.TabIndex = 25
        Me.L_L_4.Text = "Base"
        '
        'LRetencion
        '
        Me.LRetencion.BackColor = System.Drawing.SystemColors.Control
        Me.LRetencion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LRetencion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRetencion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LRetencion.Location = New System.Drawing.Point(230, 68)
        Me.LRetencion.Name = "LRetencion"
        Me.LRetencion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRetencion.Size = New System.Drawing.Size(88, 21)
        Me.LRetencion.TabIndex = 70
        Me.LRetencion.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LTipoRet
        '
        Me.LTipoRet.BackColor = System.Drawing.SystemColors.Control
        Me.LTipoRet.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipoRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipoRet.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipoRet.Location = New System.Drawing.Point(206, 68)
        Me.LTipoRet.Name = "LTipoRet"
        Me.LTipoRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipoRet.Size = New System.Drawing.Size(24, 21)
        Me.LTipoRet.TabIndex = 71
        Me.LTipoRet.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LDivisa
        '
        Me.LDivisa.BackColor = System.Drawing.SystemColors.Control
        Me.LDivisa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDivisa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDivisa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDivisa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LDivisa.Location = New System.Drawing.Point(201, 92)
        Me.LDivisa.Name = "LDivisa"
        Me.LDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDivisa.Size = New System.Drawing.Size(52, 28)
        Me.LDivisa.TabIndex = 73
        Me.LDivisa.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LTotalFra
        '
        Me.LTotalFra.BackColor = System.Drawing.SystemColors.Control
        Me.LTotalFra.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTotalFra.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTotalFra.Font = New System.Drawing.Font("Times New Roman", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTotalFra.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LTotalFra.Location = New System.Drawing.Point(10, 92)
        Me.LTotalFra.Name = "LTotalFra"
        Me.LTotalFra.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTotalFra.Size = New System.Drawing.Size(189, 28)
        Me.LTotalFra.TabIndex = 72
        Me.LTotalFra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(20, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "TOTALES"
        '
        'L_L_6
        '
        Me.L_L_6.BackColor = System.Drawing.Color.White
        Me.L_L_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_6.Location = New System.Drawing.Point(170, 72)
        Me.L_L_6.Name = "L_L_6"
        Me.L_L_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_6.Size = New System.Drawing.Size(40, 17)
        Me.L_L_6.TabIndex = 69
        Me.L_L_6.Text = "IRPF"
        '
        'LRec
        '
        Me.LRec.BackColor = System.Drawing.SystemColors.Control
        Me.LRec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRec.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LRec.Location = New System.Drawing.Point(230, 48)
        Me.LRec.Name = "LRec"
        Me.LRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRec.Size = New System.Drawing.Size(88, 21)
        Me.LRec.TabIndex = 67
        Me.LRec.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LLLevaRec
        '
        Me.LLLevaRec.BackColor = System.Drawing.SystemColors.Control
        Me.LLLevaRec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLLevaRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLLevaRec.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLLevaRec.Location = New System.Drawing.Point(206, 48)
        Me.LLLevaRec.Name = "LLLevaRec"
        Me.LLLevaRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLLevaRec.Size = New System.Drawing.Size(25, 21)
        Me.LLLevaRec.TabIndex = 68
        Me.LLLevaRec.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_L_9
        '
        Me.L_L_9.BackColor = System.Drawing.Color.White
        Me.L_L_9.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_9.Location = New System.Drawing.Point(170, 52)
        Me.L_L_9.Name = "L_L_9"
        Me.L_L_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_9.Size = New System.Drawing.Size(29, 17)
        Me.L_L_9.TabIndex = 66
        Me.L_L_9.Text = "R.E."
        '
        'LIva
        '
        Me.LIva.BackColor = System.Drawing.SystemColors.Control
        Me.LIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIva.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LIva.Location = New System.Drawing.Point(230, 28)
        Me.LIva.Name = "LIva"
        Me.LIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIva.Size = New System.Drawing.Size(88, 21)
        Me.LIva.TabIndex = 64
        Me.LIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LLlevaIva
        '
        Me.LLlevaIva.BackColor = System.Drawing.SystemColors.Control
        Me.LLlevaIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLlevaIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLlevaIva.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LLlevaIva.Location = New System.Drawing.Point(206, 28)
        Me.LLlevaIva.Name = "LLlevaIva"
        Me.LLlevaIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLlevaIva.Size = New System.Drawing.Size(25, 21)
        Me.LLlevaIva.TabIndex = 65
        Me.LLlevaIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_L_5
        '
        Me.L_L_5.BackColor = System.Drawing.Color.White
        Me.L_L_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_5.Location = New System.Drawing.Point(170, 32)
        Me.L_L_5.Name = "L_L_5"
        Me.L_L_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_5.Size = New System.Drawing.Size(32, 17)
        Me.L_L_5.TabIndex = 63
        Me.L_L_5.Text = "IVA"
        '
        'LBase
        '
        Me.LBase.BackColor = System.Drawing.SystemColors.Control
        Me.LBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBase.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LBase.Location = New System.Drawing.Point(206, 8)
        Me.LBase.Name = "LBase"
        Me.LBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBase.Size = New System.Drawing.Size(112, 21)
        Me.LBase.TabIndex = 26
        Me.LBase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'L_L_13
        '
        Me.L_L_13.BackColor = System.Drawing.Color.White
        Me.L_L_13.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.L_L_13.Location = New System.Drawing.Point(4, 72)
        Me.L_L_13.Name = "L_L_13"
        Me.L_L_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_13.Size = New System.Drawing.Size(57, 17)
        Me.L_L_13.TabIndex = 114
        Me.L_L_13.Text = "Dto.líneas"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BVistaPrevia)
        Me.PanelTop.Controls.Add(Me.BCancelar)
        Me.PanelTop.Controls.Add(Me.BDireccion)
        Me.PanelTop.Controls.Add(Me.BPie)
        Me.PanelTop.Controls.Add(Me.BCalc)
        Me.PanelTop.Controls.Add(Me.BImprimir)
        Me.PanelTop.Controls.Add(Me.BGrabar)
        Me.PanelTop.Controls.Add(Me.BTipo)
        Me.PanelTop.Controls.Add(Me.LEsPe)
        Me.PanelTop.Controls.Add(Me.LInfo)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 24)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(944, 48)
        Me.PanelTop.TabIndex = 4
        '
        'BVistaPrevia
        '
        Me.BVistaPrevia.BackColor = System.Drawing.SystemColors.Control
        Me.BVistaPrevia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BVistaPrevia.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BVistaPrevia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BVistaPrevia.Image = My.Resources.Resources.Preview_16x16
        Me.BVistaPrevia.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BVistaPrevia.Location = New System.Drawing.Point(82, 4)
        Me.BVistaPrevia.Name = "BVistaPrevia"
        Me.BVistaPrevia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BVistaPrevia.Size = New System.Drawing.Size(86, 40)
        Me.BVistaPrevia.TabIndex = 111
        Me.BVistaPrevia.Text = "Vista previa"
        Me.BVistaPrevia.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BVistaPrevia.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelar.Location = New System.Drawing.Point(724, 4)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(80, 40)
        Me.BCancelar.TabIndex = 109
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BCancelar, "Cancelar")
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BDireccion
        '
        Me.BDireccion.BackColor = System.Drawing.SystemColors.Control
        Me.BDireccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDireccion.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BDireccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDireccion.Location = New System.Drawing.Point(343, 5)
        Me.BDireccion.Name = "BDireccion"
        Me.BDireccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDireccion.Size = New System.Drawing.Size(81, 40)
        Me.BDireccion.TabIndex = 107
        Me.BDireccion.Text = "Cabecera"
        Me.BDireccion.UseVisualStyleBackColor = False
        '
        'BPie
        '
        Me.BPie.BackColor = System.Drawing.SystemColors.Control
        Me.BPie.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPie.Location = New System.Drawing.Point(427, 5)
        Me.BPie.Name = "BPie"
        Me.BPie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPie.Size = New System.Drawing.Size(75, 40)
        Me.BPie.TabIndex = 106
        Me.BPie.Text = "Pie"
        Me.BPie.UseVisualStyleBackColor = False
        '
        'BCalc
        '
        Me.BCalc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCalc.BackColor = System.Drawing.SystemColors.Control
        Me.BCalc.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCalc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCalc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCalc.Image = My.Resources.Imagenes.services
        Me.BCalc.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCalc.Location = New System.Drawing.Point(536, 4)
        Me.BCalc.Name = "BCalc"
        Me.BCalc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCalc.Size = New System.Drawing.Size(80, 40)
        Me.BCalc.TabIndex = 70
        Me.BCalc.Text = "Recalcular"
        Me.BCalc.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCalc.UseVisualStyleBackColor = False
        '
        'BImprimir
        '
        Me.BImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir.Image = My.Resources.Resources.Print_16x16
        Me.BImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BImprimir.Location = New System.Drawing.Point(8, 4)
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir.Size = New System.Drawing.Size(68, 40)
        Me.BImprimir.TabIndex = 34
        Me.BImprimir.Text = "Imprimir"
        Me.BImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BImprimir.UseVisualStyleBackColor = False
        '
        'BGrabar
        '
        Me.BGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.BGrabar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BGrabar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGrabar.Image = CType(resources.GetObject("BGrabar.Image"), System.Drawing.Image)
        Me.BGrabar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BGrabar.Location = New System.Drawing.Point(812, 4)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrabar.Size = New System.Drawing.Size(128, 40)
        Me.BGrabar.TabIndex = 33
        Me.BGrabar.Text = "F11 &Grabar y cerrar"
        Me.BGrabar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BGrabar.UseVisualStyleBackColor = False
        '
        'BTipo
        '
        Me.BTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipo.Location = New System.Drawing.Point(221, 5)
        Me.BTipo.Name = "BTipo"
        Me.BTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipo.Size = New System.Drawing.Size(81, 40)
        Me.BTipo.TabIndex = 105
        Me.BTipo.Text = "Tipo factura "
        Me.BTipo.UseVisualStyleBackColor = False
        Me.BTipo.Visible = False
        '
        'LEsPe
        '
        Me.LEsPe.BackColor = System.Drawing.Color.Transparent
        Me.LEsPe.Location = New System.Drawing.Point(629, 21)
        Me.LEsPe.Name = "LEsPe"
        Me.LEsPe.Size = New System.Drawing.Size(24, 23)
        Me.LEsPe.TabIndex = 108
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.Color.Transparent
        Me.LInfo.Location = New System.Drawing.Point(629, 6)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(89, 37)
        Me.LInfo.TabIndex = 110
        Me.LInfo.Text = ".."
        '
        'BLineas
        '
        Me.BLineas.BackColor = System.Drawing.SystemColors.Control
        Me.BLineas.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLineas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BLineas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLineas.Location = New System.Drawing.Point(16, 200)
        Me.BLineas.Name = "BLineas"
        Me.BLineas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLineas.Size = New System.Drawing.Size(217, 33)
        Me.BLineas.TabIndex = 18
        Me.BLineas.Text = "F4 - INTRODUCIR CONCEPTOS"
        Me.BLineas.UseVisualStyleBackColor = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FacturaToolStripMenuItem, Me.EditarRegistrosToolStripMenuItem, Me.LineasSeleccionadasMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(944, 24)
        Me.MenuStrip1.TabIndex = 19
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FacturaToolStripMenuItem
        '
        Me.FacturaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecalcularToolStripMenuItem, Me.ToolStripSeparator2, Me.ImprimirToolStripMenuItem, Me.VistaPreviaMenuItem})
        Me.FacturaToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.FacturaToolStripMenuItem.Name = "FacturaToolStripMenuItem"
        Me.FacturaToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.FacturaToolStripMenuItem.Text = "Factura"
        '
        'RecalcularToolStripMenuItem
        '
        Me.RecalcularToolStripMenuItem.Image = My.Resources.Imagenes.services
        Me.RecalcularToolStripMenuItem.Name = "RecalcularToolStripMenuItem"
        Me.RecalcularToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.RecalcularToolStripMenuItem.Text = "Recalcular"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(131, 6)
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.ImprimirToolStripMenuItem.Text = "Imprimir"
        '
        'VistaPreviaMenuItem
        '
        Me.VistaPreviaMenuItem.Name = "VistaPreviaMenuItem"
        Me.VistaPreviaMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.VistaPreviaMenuItem.Text = "Vista previa"
        '
        'EditarRegistrosToolStripMenuItem
        '
        Me.EditarRegistrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarCabeceraToolStripMenuItem, Me.EditarLíneasToolStripMenuItem, Me.EditarResumenToolStripMenuItem, Me.EditarDetalleToolStripMenuItem})
        Me.EditarRegistrosToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.EditarRegistrosToolStripMenuItem.Name = "EditarRegistrosToolStripMenuItem"
        Me.EditarRegistrosToolStripMenuItem.Size = New System.Drawing.Size(97, 20)
        Me.EditarRegistrosToolStripMenuItem.Text = "Editar registros"
        '
        'EditarCabeceraToolStripMenuItem
        '
        Me.EditarCabeceraToolStripMenuItem.Name = "EditarCabeceraToolStripMenuItem"
        Me.EditarCabeceraToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.EditarCabeceraToolStripMenuItem.Text = "Editar cabecera"
        '
        'EditarLíneasToolStripMenuItem
        '
        Me.EditarLíneasToolStripMenuItem.Name = "EditarLíneasToolStripMenuItem"
        Me.EditarLíneasToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.EditarLíneasToolStripMenuItem.Text = "Editar líneas"
        '
        'EditarResumenToolStripMenuItem
        '
        Me.EditarResumenToolStripMenuItem.Name = "EditarResumenToolStripMenuItem"
        Me.EditarResumenToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.EditarResumenToolStripMenuItem.Text = "Editar resumen"
        '
        'EditarDetalleToolStripMenuItem
        '
        Me.EditarDetalleToolStripMenuItem.Name = "EditarDetalleToolStripMenuItem"
        Me.EditarDetalleToolStripMenuItem.Size = New System.Drawing.Size(154, 22)
        Me.EditarDetalleToolStripMenuItem.Text = "Editar detalle"
        '
        'LineasSeleccionadasMenuItem
        '
        Me.LineasSeleccionadasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CambiarIVAMenuItem})
        Me.LineasSeleccionadasMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.LineasSeleccionadasMenuItem.Name = "LineasSeleccionadasMenuItem"
        Me.LineasSeleccionadasMenuItem.Size = New System.Drawing.Size(128, 20)
        Me.LineasSeleccionadasMenuItem.Text = "Líneas seleccionadas"
        '
        'CambiarIVAMenuItem
        '
        Me.CambiarIVAMenuItem.Name = "CambiarIVAMenuItem"
        Me.CambiarIVAMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.CambiarIVAMenuItem.Text = "Cambiar IVA"
        '
        'TabControlPie
        '
        Me.TabControlPie.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlPie.Controls.Add(Me.TabPage1)
        Me.TabControlPie.Controls.Add(Me.TabPage2)
        Me.TabControlPie.Controls.Add(Me.TabPage3)
        Me.TabControlPie.Location = New System.Drawing.Point(4, 408)
        Me.TabControlPie.Name = "TabControlPie"
        Me.TabControlPie.SelectedIndex = 0
        Me.TabControlPie.Size = New System.Drawing.Size(596, 119)
        Me.TabControlPie.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LVResumen)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(588, 93)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Resumen"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LVVencimientos)
        Me.TabPage2.Controls.Add(Me.ToolStrip1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(588, 93)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Vencimientos"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LVVencimientos
        '
        Me.LVVencimientos.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LVVencimientos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVVencimientos.FullRowSelect = True
        Me.LVVencimientos.GridLines = True
        Me.LVVencimientos.HideSelection = False
        Me.LVVencimientos.Location = New System.Drawing.Point(3, 28)
        Me.LVVencimientos.Name = "LVVencimientos"
        Me.LVVencimientos.Size = New System.Drawing.Size(582, 62)
        Me.LVVencimientos.TabIndex = 5
        Me.LVVencimientos.UseCompatibleStateImageBehavior = False
        Me.LVVencimientos.View = System.Windows.Forms.View.Details
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_VencimientoNuevo, Me.TSB_VencimientoEditar, Me.TSB_VencimientoBorrar, Me.ToolStripSeparator1, Me.TSB_VencimientoCobro, Me.ToolStripButton1})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(582, 25)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_VencimientoNuevo
        '
        Me.TSB_VencimientoNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_VencimientoNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VencimientoNuevo.Name = "TSB_VencimientoNuevo"
        Me.TSB_VencimientoNuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_VencimientoNuevo.Text = "Nuevo"
        '
        'TSB_VencimientoEditar
        '
        Me.TSB_VencimientoEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_VencimientoEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VencimientoEditar.Name = "TSB_VencimientoEditar"
        Me.TSB_VencimientoEditar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_VencimientoEditar.Text = "Editar"
        '
        'TSB_VencimientoBorrar
        '
        Me.TSB_VencimientoBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_VencimientoBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VencimientoBorrar.Name = "TSB_VencimientoBorrar"
        Me.TSB_VencimientoBorrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_VencimientoBorrar.Text = "Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_VencimientoCobro
        '
        Me.TSB_VencimientoCobro.Image = My.Resources.Imagenes.Aceptar_16
        Me.TSB_VencimientoCobro.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VencimientoCobro.Name = "TSB_VencimientoCobro"
        Me.TSB_VencimientoCobro.Size = New System.Drawing.Size(63, 22)
        Me.TSB_VencimientoCobro.Text = "Cobrar"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Imagenes.Cancelar
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(96, 22)
        Me.ToolStripButton1.Text = "Anular cobro"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.LPtoVerde)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(588, 93)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Otros datos"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'XtraTabC
        '
        Me.XtraTabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.XtraTabC.Location = New System.Drawing.Point(4, 196)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageLineas
        Me.XtraTabC.Size = New System.Drawing.Size(940, 206)
        Me.XtraTabC.TabIndex = 62
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageCabecera, Me.XtraTabPageLineas, Me.XtraTabPageObs, Me.XtraTabPageLog})
        Me.XtraTabC.Visible = False
        '
        'XtraTabPageLineas
        '
        Me.XtraTabPageLineas.Controls.Add(Me.BNuevaLinea)
        Me.XtraTabPageLineas.Controls.Add(Me.BDetalles)
        Me.XtraTabPageLineas.Controls.Add(Me.BQuitarAlbaran)
        Me.XtraTabPageLineas.Controls.Add(Me.BImpAlb)
        Me.XtraTabPageLineas.Controls.Add(Me.LvLineas)
        Me.XtraTabPageLineas.Controls.Add(Me.BEditar)
        Me.XtraTabPageLineas.Controls.Add(Me.BBorrarLinea)
        Me.XtraTabPageLineas.Name = "XtraTabPageLineas"
        Me.XtraTabPageLineas.Size = New System.Drawing.Size(938, 181)
        Me.XtraTabPageLineas.Text = "Líneas"
        '
        'XtraTabPageCabecera
        '
        Me.XtraTabPageCabecera.Controls.Add(Me.GrImpuestos)
        Me.XtraTabPageCabecera.Name = "XtraTabPageCabecera"
        Me.XtraTabPageCabecera.Size = New System.Drawing.Size(938, 181)
        Me.XtraTabPageCabecera.Text = "Cabecera"
        '
        'GrImpuestos
        '
        Me.GrImpuestos.Controls.Add(Me.SL_TipoFactura)
        Me.GrImpuestos.Controls.Add(Me.SL_TipoOperacion)
        Me.GrImpuestos.Location = New System.Drawing.Point(4, 3)
        Me.GrImpuestos.Name = "GrImpuestos"
        Me.GrImpuestos.Size = New System.Drawing.Size(463, 79)
        Me.GrImpuestos.TabIndex = 0
        Me.GrImpuestos.Text = "Impuestos"
        '
        'SL_TipoFactura
        '
        Me.SL_TipoFactura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_TipoFactura.AnchoTitulo = 100
        Me.SL_TipoFactura.BackColor = System.Drawing.Color.Transparent
        Me.SL_TipoFactura.campoCodigo = Nothing
        Me.SL_TipoFactura.campoId = Nothing
        Me.SL_TipoFactura.campoNombre = Nothing
        Me.SL_TipoFactura.db = Nothing
        Me.SL_TipoFactura.dt = Nothing
        Me.SL_TipoFactura.EditValue = ""
        Me.SL_TipoFactura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_TipoFactura.instruccionSql = Nothing
        Me.SL_TipoFactura.Location = New System.Drawing.Point(11, 51)
        Me.SL_TipoFactura.Name = "SL_TipoFactura"
        Me.SL_TipoFactura.Size = New System.Drawing.Size(446, 20)
        Me.SL_TipoFactura.TabIndex = 27
        Me.SL_TipoFactura.Titulo = "Tipo de factura"
        Me.SL_TipoFactura.ValorCodigo = ""
        Me.SL_TipoFactura.ValorId = 0
        '
        'SL_TipoOperacion
        '
        Me.SL_TipoOperacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_TipoOperacion.AnchoTitulo = 100
        Me.SL_TipoOperacion.BackColor = System.Drawing.Color.Transparent
        Me.SL_TipoOperacion.campoCodigo = Nothing
        Me.SL_TipoOperacion.campoId = Nothing
        Me.SL_TipoOperacion.campoNombre = Nothing
        Me.SL_TipoOperacion.db = Nothing
        Me.SL_TipoOperacion.dt = Nothing
        Me.SL_TipoOperacion.EditValue = ""
        Me.SL_TipoOperacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_TipoOperacion.instruccionSql = Nothing
        Me.SL_TipoOperacion.Location = New System.Drawing.Point(11, 27)
        Me.SL_TipoOperacion.Name = "SL_TipoOperacion"
        Me.SL_TipoOperacion.Size = New System.Drawing.Size(446, 20)
        Me.SL_TipoOperacion.TabIndex = 26
        Me.SL_TipoOperacion.Titulo = "Tipo de operación"
        Me.SL_TipoOperacion.ValorCodigo = ""
        Me.SL_TipoOperacion.ValorId = 0
        '
        'XtraTabPageObs
        '
        Me.XtraTabPageObs.Controls.Add(Me.XtraTabObs)
        Me.XtraTabPageObs.Name = "XtraTabPageObs"
        Me.XtraTabPageObs.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageObs.Size = New System.Drawing.Size(938, 181)
        Me.XtraTabPageObs.Text = "Observaciones"
        '
        'XtraTabObs
        '
        Me.XtraTabObs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabObs.Location = New System.Drawing.Point(3, 3)
        Me.XtraTabObs.Name = "XtraTabObs"
        Me.XtraTabObs.SelectedTabPage = Me.XtraTabPageObservaciones
        Me.XtraTabObs.Size = New System.Drawing.Size(932, 175)
        Me.XtraTabObs.TabIndex = 0
        Me.XtraTabObs.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageObservaciones, Me.XtraTabPageObsCab, Me.XtraTabPageObsPie, Me.XtraTabPageConsignatario})
        '
        'XtraTabPageObservaciones
        '
        Me.XtraTabPageObservaciones.Controls.Add(Me.TObservaciones)
        Me.XtraTabPageObservaciones.Name = "XtraTabPageObservaciones"
        Me.XtraTabPageObservaciones.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageObservaciones.Size = New System.Drawing.Size(930, 150)
        Me.XtraTabPageObservaciones.Text = "Observaciones (importadas del albarán)"
        '
        'TObservaciones
        '
        Me.TObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservaciones.Location = New System.Drawing.Point(3, 3)
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Size = New System.Drawing.Size(924, 144)
        Me.TObservaciones.TabIndex = 63
        '
        'XtraTabPageObsCab
        '
        Me.XtraTabPageObsCab.Controls.Add(Me.TObsCab)
        Me.XtraTabPageObsCab.Name = "XtraTabPageObsCab"
        Me.XtraTabPageObsCab.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageObsCab.Size = New System.Drawing.Size(930, 150)
        Me.XtraTabPageObsCab.Text = "Obs. cabecera"
        '
        'TObsCab
        '
        Me.TObsCab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsCab.Location = New System.Drawing.Point(3, 3)
        Me.TObsCab.Name = "TObsCab"
        Me.TObsCab.Size = New System.Drawing.Size(924, 144)
        Me.TObsCab.TabIndex = 64
        '
        'XtraTabPageObsPie
        '
        Me.XtraTabPageObsPie.Controls.Add(Me.TObsPie)
        Me.XtraTabPageObsPie.Name = "XtraTabPageObsPie"
        Me.XtraTabPageObsPie.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageObsPie.Size = New System.Drawing.Size(930, 150)
        Me.XtraTabPageObsPie.Text = "Obs. pie"
        '
        'TObsPie
        '
        Me.TObsPie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsPie.Location = New System.Drawing.Point(3, 3)
        Me.TObsPie.Name = "TObsPie"
        Me.TObsPie.Size = New System.Drawing.Size(924, 144)
        Me.TObsPie.TabIndex = 64
        '
        'XtraTabPageConsignatario
        '
        Me.XtraTabPageConsignatario.Controls.Add(Me.TObsConsignatario)
        Me.XtraTabPageConsignatario.Name = "XtraTabPageConsignatario"
        Me.XtraTabPageConsignatario.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageConsignatario.Size = New System.Drawing.Size(930, 150)
        Me.XtraTabPageConsignatario.Text = "Consignatario"
        '
        'TObsConsignatario
        '
        Me.TObsConsignatario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsConsignatario.Location = New System.Drawing.Point(3, 3)
        Me.TObsConsignatario.Name = "TObsConsignatario"
        Me.TObsConsignatario.Size = New System.Drawing.Size(924, 144)
        Me.TObsConsignatario.TabIndex = 64
        '
        'XtraTabPageLog
        '
        Me.XtraTabPageLog.Controls.Add(Me.GrEmail)
        Me.XtraTabPageLog.Controls.Add(Me.GrLogEdi)
        Me.XtraTabPageLog.Controls.Add(Me.GrLogConta)
        Me.XtraTabPageLog.Controls.Add(Me.GrExportacion)
        Me.XtraTabPageLog.Controls.Add(Me.GrLogCreacion)
        Me.XtraTabPageLog.Name = "XtraTabPageLog"
        Me.XtraTabPageLog.Size = New System.Drawing.Size(938, 181)
        Me.XtraTabPageLog.Text = "Log"
        '
        'GrEmail
        '
        Me.GrEmail.Controls.Add(Me.LFechaEmail)
        Me.GrEmail.Controls.Add(Me.LLFechaEmail)
        Me.GrEmail.Controls.Add(Me.LUsuarioEmail)
        Me.GrEmail.Controls.Add(Me.LLUsuarioEmail)
        Me.GrEmail.Location = New System.Drawing.Point(219, 100)
        Me.GrEmail.Name = "GrEmail"
        Me.GrEmail.Size = New System.Drawing.Size(200, 74)
        Me.GrEmail.TabIndex = 53
        Me.GrEmail.Text = "Email"
        '
        'LFechaEmail
        '
        Me.LFechaEmail.Location = New System.Drawing.Point(66, 47)
        Me.LFechaEmail.Name = "LFechaEmail"
        Me.LFechaEmail.Size = New System.Drawing.Size(12, 13)
        Me.LFechaEmail.TabIndex = 3
        Me.LFechaEmail.Text = "..."
        '
        'LLFechaEmail
        '
        Me.LLFechaEmail.Location = New System.Drawing.Point(11, 47)
        Me.LLFechaEmail.Name = "LLFechaEmail"
        Me.LLFechaEmail.Size = New System.Drawing.Size(33, 13)
        Me.LLFechaEmail.TabIndex = 2
        Me.LLFechaEmail.Text = "Fecha:"
        '
        'LUsuarioEmail
        '
        Me.LUsuarioEmail.Location = New System.Drawing.Point(66, 28)
        Me.LUsuarioEmail.Name = "LUsuarioEmail"
        Me.LUsuarioEmail.Size = New System.Drawing.Size(12, 13)
        Me.LUsuarioEmail.TabIndex = 1
        Me.LUsuarioEmail.Text = "..."
        '
        'LLUsuarioEmail
        '
        Me.LLUsuarioEmail.Location = New System.Drawing.Point(11, 28)
        Me.LLUsuarioEmail.Name = "LLUsuarioEmail"
        Me.LLUsuarioEmail.Size = New System.Drawing.Size(40, 13)
        Me.LLUsuarioEmail.TabIndex = 0
        Me.LLUsuarioEmail.Text = "Usuario:"
        '
        'GrLogEdi
        '
        Me.GrLogEdi.Controls.Add(Me.LFechaEdi)
        Me.GrLogEdi.Controls.Add(Me.LLFechaEdi)
        Me.GrLogEdi.Controls.Add(Me.LUsuarioEdi)
        Me.GrLogEdi.Controls.Add(Me.LLUsuarioEdi)
        Me.GrLogEdi.Location = New System.Drawing.Point(219, 20)
        Me.GrLogEdi.Name = "GrLogEdi"
        Me.GrLogEdi.Size = New System.Drawing.Size(200, 74)
        Me.GrLogEdi.TabIndex = 52
        Me.GrLogEdi.Text = "EDI"
        '
        'LFechaEdi
        '
        Me.LFechaEdi.Location = New System.Drawing.Point(66, 47)
        Me.LFechaEdi.Name = "LFechaEdi"
        Me.LFechaEdi.Size = New System.Drawing.Size(12, 13)
        Me.LFechaEdi.TabIndex = 3
        Me.LFechaEdi.Text = "..."
        '
        'LLFechaEdi
        '
        Me.LLFechaEdi.Location = New System.Drawing.Point(11, 47)
        Me.LLFechaEdi.Name = "LLFechaEdi"
        Me.LLFechaEdi.Size = New System.Drawing.Size(33, 13)
        Me.LLFechaEdi.TabIndex = 2
        Me.LLFechaEdi.Text = "Fecha:"
        '
        'LUsuarioEdi
        '
        Me.LUsuarioEdi.Location = New System.Drawing.Point(66, 28)
        Me.LUsuarioEdi.Name = "LUsuarioEdi"
        Me.LUsuarioEdi.Size = New System.Drawing.Size(12, 13)
        Me.LUsuarioEdi.TabIndex = 1
        Me.LUsuarioEdi.Text = "..."
        '
        'LLUsuarioEdi
        '
        Me.LLUsuarioEdi.Location = New System.Drawing.Point(11, 28)
        Me.LLUsuarioEdi.Name = "LLUsuarioEdi"
        Me.LLUsuarioEdi.Size = New System.Drawing.Size(40, 13)
        Me.LLUsuarioEdi.TabIndex = 0
        Me.LLUsuarioEdi.Text = "Usuario:"
        '
        'GrLogConta
        '
        Me.GrLogConta.Controls.Add(Me.LFechaConta)
        Me.GrLogConta.Controls.Add(Me.LLFechaConta)
        Me.GrLogConta.Controls.Add(Me.LUsuarioConta)
        Me.GrLogConta.Controls.Add(Me.LLUsuarioConta)
        Me.GrLogConta.Location = New System.Drawing.Point(635, 20)
        Me.GrLogConta.Name = "GrLogConta"
        Me.GrLogConta.Size = New System.Drawing.Size(200, 74)
        Me.GrLogConta.TabIndex = 51
        Me.GrLogConta.Text = "Exportación contabilidad"
        '
        'LFechaConta
        '
        Me.LFechaConta.Location = New System.Drawing.Point(66, 47)
        Me.LFechaConta.Name = "LFechaConta"
        Me.LFechaConta.Size = New System.Drawing.Size(12, 13)
        Me.LFechaConta.TabIndex = 3
        Me.LFechaConta.Text = "..."
        '
        'LLFechaConta
        '
        Me.LLFechaConta.Location = New System.Drawing.Point(11, 47)
        Me.LLFechaConta.Name = "LLFechaConta"
        Me.LLFechaConta.Size = New System.Drawing.Size(33, 13)
        Me.LLFechaConta.TabIndex = 2
        Me.LLFechaConta.Text = "Fecha:"
        '
        'LUsuarioConta
        '
        Me.LUsuarioConta.Location = New System.Drawing.Point(66, 28)
        Me.LUsuarioConta.Name = "LUsuarioConta"
        Me.LUsuarioConta.Size = New System.Drawing.Size(12, 13)
        Me.LUsuarioConta.TabIndex = 1
        Me.LUsuarioConta.Text = "..."
        '
        'LLUsuarioConta
        '
        Me.LLUsuarioConta.Location = New System.Drawing.Point(11, 28)
        Me.LLUsuarioConta.Name = "LLUsuarioConta"
        Me.LLUsuarioConta.Size = New System.Drawing.Size(40, 13)
        Me.LLUsuarioConta.TabIndex = 0
        Me.LLUsuarioConta.Text = "Usuario:"
        '
        'GrExportacion
        '
        Me.GrExportacion.Controls.Add(Me.LCodNexus)
        Me.GrExportacion.Controls.Add(Me.LFechaExp)
        Me.GrExportacion.Controls.Add(Me.LLFechaExp)
        Me.GrExportacion.Controls.Add(Me.LUsuarioExp)
        Me.GrExportacion.Controls.Add(Me.LLUsuarioExp)
        Me.GrExportacion.Location = New System.Drawing.Point(427, 20)
        Me.GrExportacion.Name = "GrExportacion"
        Me.GrExportacion.Size = New System.Drawing.Size(200, 74)
        Me.GrExportacion.TabIndex = 50
        Me.GrExportacion.Text = "Exportación"
        '
        'LCodNexus
        '
        Me.LCodNexus.Location = New System.Drawing.Point(148, 28)
        Me.LCodNexus.Name = "LCodNexus"
        Me.LCodNexus.Size = New System.Drawing.Size(12, 13)
        Me.LCodNexus.TabIndex = 4
        Me.LCodNexus.Text = "..."
        '
        'LFechaExp
        '
        Me.LFechaExp.Location = New System.Drawing.Point(66, 47)
        Me.LFechaExp.Name = "LFechaExp"
        Me.LFechaExp.Size = New System.Drawing.Size(12, 13)
        Me.LFechaExp.TabIndex = 3
        Me.LFechaExp.Text = "..."
        '
        'LLFechaExp
        '
        Me.LLFechaExp.Location = New System.Drawing.Point(11, 47)
        Me.LLFechaExp.Name = "LLFechaExp"
        Me.LLFechaExp.Size = New System.Drawing.Size(33, 13)
        Me.LLFechaExp.TabIndex = 2
        Me.LLFechaExp.Text = "Fecha:"
        '
        'LUsuarioExp
        '
        Me.LUsuarioExp.Location = New System.Drawing.Point(66, 28)
        Me.LUsuarioExp.Name = "LUsuarioExp"
        Me.LUsuarioExp.Size = New System.Drawing.Size(12, 13)
        Me.LUsuarioExp.TabIndex = 1
        Me.LUsuarioExp.Text = "..."
        '
        'LLUsuarioExp
        '
        Me.LLUsuarioExp.Location = New System.Drawing.Point(11, 28)
        Me.LLUsuarioExp.Name = "LLUsuarioExp"
        Me.LLUsuarioExp.Size = New System.Drawing.Size(40, 13)
        Me.LLUsuarioExp.TabIndex = 0
        Me.LLUsuarioExp.Text = "Usuario:"
        '
        'GrLogCreacion
        '
        Me.GrLogCreacion.Controls.Add(Me.LFechaCrea)
        Me.GrLogCreacion.Controls.Add(Me.LLFechaCrea)
        Me.GrLogCreacion.Controls.Add(Me.LUsuarioCrea)
        Me.GrLogCreacion.Controls.Add(Me.LLUsuarioCrea)
        Me.GrLogCreacion.Location = New System.Drawing.Point(11, 20)
        Me.GrLogCreacion.Name = "GrLogCreacion"
        Me.GrLogCreacion.Size = New System.Drawing.Size(200, 74)
        Me.GrLogCreacion.TabIndex = 49
        Me.GrLogCreacion.Text = "Creación"
        '
        'LFechaCrea
        '
        Me.LFechaCrea.Location = New System.Drawing.Point(66, 47)
        Me.LFechaCrea.Name = "LFechaCrea"
        Me.LFechaCrea.Size = New System.Drawing.Size(12, 13)
        Me.LFechaCrea.TabIndex = 3
        Me.LFechaCrea.Text = "..."
        '
        'LLFechaCrea
        '
        Me.LLFechaCrea.Location = New System.Drawing.Point(11, 47)
        Me.LLFechaCrea.Name = "LLFechaCrea"
        Me.LLFechaCrea.Size = New System.Drawing.Size(33, 13)
        Me.LLFechaCrea.TabIndex = 2
        Me.LLFechaCrea.Text = "Fecha:"
        '
        'LUsuarioCrea
        '
        Me.LUsuarioCrea.Location = New System.Drawing.Point(66, 28)
        Me.LUsuarioCrea.Name = "LUsuarioCrea"
        Me.LUsuarioCrea.Size = New System.Drawing.Size(12, 13)
        Me.LUsuarioCrea.TabIndex = 1
        Me.LUsuarioCrea.Text = "..."
        '
        'LLUsuarioCrea
        '
        Me.LLUsuarioCrea.Location = New System.Drawing.Point(11, 28)
        Me.LLUsuarioCrea.Name = "LLUsuarioCrea"
        Me.LLUsuarioCrea.Size = New System.Drawing.Size(40, 13)
        Me.LLUsuarioCrea.TabIndex = 0
        Me.LLUsuarioCrea.Text = "Usuario:"
        '
        'FFra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(944, 533)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.BLineas)
        Me.Controls.Add(Me.TabControlPie)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.StrPanelTotales)
        Me.Controls.Add(Me.StrPanelCabecera)
        Me.Controls.Add(Me.MenuStrip1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FFra"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Factura"
        Me.StrPanelCabecera.ResumeLayout(False)
        Me.StrPanelCabecera.PerformLayout()
        Me.StrPanelTotales.ResumeLayout(False)
        Me.StrPanelTotales.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabControlPie.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageLineas.ResumeLayout(False)
        Me.XtraTabPageCabecera.ResumeLayout(False)
        CType(Me.GrImpuestos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrImpuestos.ResumeLayout(False)
        Me.XtraTabPageObs.ResumeLayout(False)
        CType(Me.XtraTabObs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabObs.ResumeLayout(False)
        Me.XtraTabPageObservaciones.ResumeLayout(False)
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObsCab.ResumeLayout(False)
        CType(Me.TObsCab.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObsPie.ResumeLayout(False)
        CType(Me.TObsPie.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageConsignatario.ResumeLayout(False)
        CType(Me.TObsConsignatario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageLog.ResumeLayout(False)
        CType(Me.GrEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrEmail.ResumeLayout(False)
        Me.GrEmail.PerformLayout()
        CType(Me.GrLogEdi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrLogEdi.ResumeLayout(False)
        Me.GrLogEdi.PerformLayout()
        CType(Me.GrLogConta, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrLogConta.ResumeLayout(False)
        Me.GrLogConta.PerformLayout()
        CType(Me.GrExportacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrExportacion.ResumeLayout(False)
        Me.GrExportacion.PerformLayout()
        CType(Me.GrLogCreacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrLogCreacion.ResumeLayout(False)
        Me.GrLogCreacion.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
