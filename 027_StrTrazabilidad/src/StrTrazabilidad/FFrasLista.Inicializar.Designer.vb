Namespace StrTrazabilidad
Partial Class FFrasLista
    Inherits System.Windows.Forms.Form

    'NOTA: la ubicación del siguiente procedimiento es importante para el Diseñador de Windows Forms.
    'Se puede modificar usando el Diseñador de Windows Forms.   
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FFrasLista))
        Me.FrDivisa = New System.Windows.Forms.GroupBox()
        Me.ODivisa_0 = New System.Windows.Forms.RadioButton()
        Me.ODivisa_1 = New System.Windows.Forms.RadioButton()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.PanelInferior = New System.Windows.Forms.Panel()
        Me.LNLineas = New System.Windows.Forms.Label()
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.TEjercicio = New System.Windows.Forms.TextBox()
        Me.TDelegacion = New System.Windows.Forms.TextBox()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.LDelega = New System.Windows.Forms.Label()
        Me.LEmpresa = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CoEmail = New System.Windows.Forms.ComboBox()
        Me.LEmail = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.BFVencFin = New System.Windows.Forms.Button()
        Me.TFVencFin = New System.Windows.Forms.TextBox()
        Me.TFVencIni = New System.Windows.Forms.TextBox()
        Me.BFVencIni = New System.Windows.Forms.Button()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.CoImpresa = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TImporteTotalHasta = New System.Windows.Forms.TextBox()
        Me.TImporteTotalDesde = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TImporte_1 = New System.Windows.Forms.TextBox()
        Me.TImporte_0 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GrFiltros = New System.Windows.Forms.GroupBox()
        Me.CoFiltroTerceros = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.TTipoTercero = New System.Windows.Forms.TextBox()
        Me.TRefTercero = New System.Windows.Forms.TextBox()
        Me.TNumeroD_1 = New System.Windows.Forms.TextBox()
        Me.TNumeroD_0 = New System.Windows.Forms.TextBox()
        Me.TNumero_1 = New System.Windows.Forms.TextBox()
        Me.TNumero_0 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.FrCobros = New System.Windows.Forms.GroupBox()
        Me.SL_CanalEnvioDoc = New DorraLor.StrSearchLookupEdit()
        Me.TAgenteInterno = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.BCentroCoste = New System.Windows.Forms.Button()
        Me.CoTipoOperacion = New System.Windows.Forms.ComboBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TCodNexus = New System.Windows.Forms.TextBox()
        Me.TCentroCoste = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TFormaPago = New System.Windows.Forms.TextBox()
        Me.TAgencia = New System.Windows.Forms.TextBox()
        Me.TMedioPago = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TAgente = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.CoCobro = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CoOrigen = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.CoRectificativas = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CoExportacion = New System.Windows.Forms.ComboBox()
        Me.LExportacion = New System.Windows.Forms.Label()
        Me.CoEdi = New System.Windows.Forms.ComboBox()
        Me.LEdi = New System.Windows.Forms.Label()
        Me.CConta = New System.Windows.Forms.ComboBox()
        Me.LContabilidad = New System.Windows.Forms.Label()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CoDocumentos = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.FrFechasProd_0 = New System.Windows.Forms.GroupBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MantenimientoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TercerosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContadoresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.OrigenDeDatosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPantallaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiarListadoCompletoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarSelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacturaActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerAlbaranesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualEditarNexus = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuActualDuplicar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarFichaTerceroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegistrarCobroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerCobrosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.CreditoTerceroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RiesgoTerceroMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirFacturaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirReciboMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.DescontabilizarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarActualMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirFacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionEnviarPorEmailMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirRecibosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecalcularFacturasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.PasarDefinitivaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasarProvisionalMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionBorrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.AgruparFrasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ContabilizarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DescontabilizarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSS_Contabilizar = New System.Windows.Forms.ToolStripSeparator()
        Me.EdiMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarFacturasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitarMarcasDeExportadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.AsignarAgenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionAsignarCuentas = New System.Windows.Forms.ToolStripMenuItem()
        Me.CambiarValorDeCampoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReasignarCodigosEstadisticosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.IntrastatMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntrTipEntAMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActivarInstrastatMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DesactivarIntrastatMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.MoverAOtrasTablasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerAlbaranesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComparativoAlbFraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiferenciasAlbFraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarArchivoTextoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarStrGeneradorArchivosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadosStrInformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.HerramientasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasImportarFrasMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.HerramientasAsignarAgenciaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecalcularRiestgoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.LInfoLista = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_CopiarLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nueva = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.LInfoFiltro = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.SplitCCabVinculos = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridLineas = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.FrDivisa.SuspendLayout()
        Me.PanelInferior.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrFiltros.SuspendLayout()
        Me.FrCobros.SuspendLayout()
        Me.FrFechasProd_0.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        CType(Me.SplitCCabVinculos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCCabVinculos.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCCabVinculos.Panel1.SuspendLayout()
        CType(Me.SplitCCabVinculos.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCCabVinculos.SuspendLayout()
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrDivisa
        '
        Me.FrDivisa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrDivisa.BackColor = System.Drawing.SystemColors.Control
        Me.FrDivisa.Controls.Add(Me.ODivisa_0)
        Me.FrDivisa.Controls.Add(Me.ODivisa_1)
        Me.FrDivisa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDivisa.Location = New System.Drawing.Point(888, 4)
        Me.FrDivisa.Name = "FrDivisa"
        Me.FrDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDivisa.Size = New System.Drawing.Size(53, 41)
        Me.FrDivisa.TabIndex = 24
        Me.FrDivisa.TabStop = False
        Me.FrDivisa.Visible = False
        '
        'ODivisa_0
        '
        Me.ODivisa_0.AutoSize = True
        Me.ODivisa_0.BackColor = System.Drawing.SystemColors.Control
        Me.ODivisa_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODivisa_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ODivisa_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODivisa_0.Location = New System.Drawing.Point(4, 7)
        Me.ODivisa_0.Name = "ODivisa_0"
        Me.ODivisa_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODivisa_0.Size = New System.Drawing.Size(42, 17)
        Me.ODivisa_0.TabIndex = 0
        Me.ODivisa_0.TabStop = True
        Me.ODivisa_0.Text = "PTS"
        Me.ODivisa_0.UseVisualStyleBackColor = False
        '
        'ODivisa_1
        '
        Me.ODivisa_1.AutoSize = True
        Me.ODivisa_1.BackColor = System.Drawing.SystemColors.Control
        Me.ODivisa_1.Checked = True
        Me.ODivisa_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODivisa_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ODivisa_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODivisa_1.Location = New System.Drawing.Point(4, 22)
        Me.ODivisa_1.Name = "ODivisa_1"
        Me.ODivisa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODivisa_1.Size = New System.Drawing.Size(44, 17)
        Me.ODivisa_1.TabIndex = 1
        Me.ODivisa_1.TabStop = True
        Me.ODivisa_1.Text = "EUR"
        Me.ODivisa_1.UseVisualStyleBackColor = False
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(648, 4)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(396, 20)
        Me.LInfo.TabIndex = 8
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelInferior
        '
        Me.PanelInferior.BackColor = System.Drawing.SystemColors.Control
        Me.PanelInferior.Controls.Add(Me.LNLineas)
        Me.PanelInferior.Controls.Add(Me.CoLista)
        Me.PanelInferior.Controls.Add(Me.Label7)
        Me.PanelInferior.Controls.Add(Me.LListado)
        Me.PanelInferior.Controls.Add(Me.LNRegistros)
        Me.PanelInferior.Controls.Add(Me.LInfo)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 641)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(1047, 28)
        Me.PanelInferior.TabIndex = 4
        '
        'LNLineas
        '
        Me.LNLineas.BackColor = System.Drawing.SystemColors.Control
        Me.LNLineas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNLineas.Location = New System.Drawing.Point(73, 4)
        Me.LNLineas.Name = "LNLineas"
        Me.LNLineas.Size = New System.Drawing.Size(36, 23)
        Me.LNLineas.TabIndex = 10
        Me.LNLineas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CoLista
        '
        Me.CoLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLista.FormattingEnabled = True
        Me.CoLista.Location = New System.Drawing.Point(228, 4)
        Me.CoLista.Name = "CoLista"
        Me.CoLista.Size = New System.Drawing.Size(193, 21)
        Me.CoLista.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(110, 8)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "registros"
        '
        'LListado
        '
        Me.LListado.AutoSize = True
        Me.LListado.BackColor = System.Drawing.SystemColors.Control
        Me.LListado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LListado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LListado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LListado.Location = New System.Drawing.Point(184, 8)
        Me.LListado.Name = "LListado"
        Me.LListado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LListado.Size = New System.Drawing.Size(41, 13)
        Me.LListado.TabIndex = 5
        Me.LListado.Text = "Listado"
        '
        'LNRegistros
        '
        Me.LNRegistros.BackColor = System.Drawing.SystemColors.Control
        Me.LNRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRegistros.Location = New System.Drawing.Point(4, 4)
        Me.LNRegistros.Name = "LNRegistros"
        Me.LNRegistros.Size = New System.Drawing.Size(70, 23)
        Me.LNRegistros.TabIndex = 0
        Me.LNRegistros.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.Frame1)
        Me.Panel1.Controls.Add(Me.CoEmail)
        Me.Panel1.Controls.Add(Me.LEmail)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.CoImpresa)
        Me.Panel1.Controls.Add(Me.Label30)
        Me.Panel1.Controls.Add(Me.FrDivisa)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GrFiltros)
        Me.Panel1.Controls.Add(Me.FrCobros)
        Me.Panel1.Controls.Add(Me.CoCobro)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.CoOrigen)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.CoRectificativas)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.CoExportacion)
        Me.Panel1.Controls.Add(Me.LExportacion)
        Me.Panel1.Controls.Add(Me.CoEdi)
        Me.Panel1.Controls.Add(Me.LEdi)
        Me.Panel1.Controls.Add(Me.CConta)
        Me.Panel1.Controls.Add(Me.LContabilidad)
        Me.Panel1.Controls.Add(Me.CoEstado)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.CoDocumentos)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Controls.Add(Me.FrFechasProd_0)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1037, 172)
        Me.Panel1.TabIndex = 2
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TSerie)
        Me.Frame1.Controls.Add(Me.TEjercicio)
        Me.Frame1.Controls.Add(Me.TDelegacion)
        Me.Frame1.Controls.Add(Me.TEmpresa)
        Me.Frame1.Controls.Add(Me.LDelega)
        Me.Frame1.Controls.Add(Me.LEmpresa)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(8, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(105, 164)
        Me.Frame1.TabIndex = 0
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Datos básicos"
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(48, 113)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(53, 21)
        Me.TSerie.TabIndex = 9
        '
        'TEjercicio
        '
        Me.TEjercicio.AcceptsReturn = True
        Me.TEjercicio.BackColor = System.Drawing.SystemColors.Window
        Me.TEjercicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjercicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjercicio.Location = New System.Drawing.Point(48, 92)
        Me.TEjercicio.MaxLength = 0
        Me.TEjercicio.Name = "TEjercicio"
        Me.TEjercicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjercicio.Size = New System.Drawing.Size(53, 21)
        Me.TEjercicio.TabIndex = 7
        '
        'TDelegacion
        '
        Me.TDelegacion.AcceptsReturn = True
        Me.TDelegacion.BackColor = System.Drawing.SystemColors.Window
        Me.TDelegacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelegacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelegacion.Location = New System.Drawing.Point(48, 33)
        Me.TDelegacion.MaxLength = 0
        Me.TDelegacion.Name = "TDelegacion"
        Me.TDelegacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelegacion.Size = New System.Drawing.Size(53, 21)
        Me.TDelegacion.TabIndex = 3
        '
        'TEmpresa
        '
        Me.TEmpresa.AcceptsReturn = True
        Me.TEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.TEmpresa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEmpresa.Enabled = False
        Me.TEmpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEmpresa.Location = New System.Drawing.Point(48, 12)
        Me.TEmpresa.MaxLength = 0
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEmpresa.Size = New System.Drawing.Size(53, 21)
        Me.TEmpresa.TabIndex = 1
        '
        'LDelega
        '
        Me.LDelega.BackColor = System.Drawing.SystemColors.Control
        Me.LDelega.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDelega.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDelega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDelega.Location = New System.Drawing.Point(4, 72)
        Me.LDelega.Name = "LDelega"
        Me.LDelega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDelega.Size = New System.Drawing.Size(97, 17)
        Me.LDelega.TabIndex = 5
        '
        'LEmpresa
        '
        Me.LEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.LEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEmpresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEmpresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEmpresa.Location = New System.Drawing.Point(4, 56)
        Me.LEmpresa.Name = "LEmpresa"
        Me.LEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEmpresa.Size = New System.Drawing.Size(97, 17)
        Me.LEmpresa.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(3, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Ejercicio"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(3, 117)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Serie"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(3, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Deleg."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Empresa"
        '
        'CoEmail
        '
        Me.CoEmail.BackColor = System.Drawing.SystemColors.Window
        Me.CoEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEmail.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEmail.DropDownWidth = 130
        Me.CoEmail.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEmail.Location = New System.Drawing.Point(187, 128)
        Me.CoEmail.Name = "CoEmail"
        Me.CoEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEmail.Size = New System.Drawing.Size(76, 21)
        Me.CoEmail.TabIndex = 26
        '
        'LEmail
        '
        Me.LEmail.AutoSize = True
        Me.LEmail.BackColor = System.Drawing.SystemColors.Control
        Me.LEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEmail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEmail.Location = New System.Drawing.Point(115, 132)
        Me.LEmail.Name = "LEmail"
        Me.LEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEmail.Size = New System.Drawing.Size(31, 13)
        Me.LEmail.TabIndex = 25
        Me.LEmail.Text = "Email"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.BFVencFin)
        Me.GroupBox2.Controls.Add(Me.TFVencFin)
        Me.GroupBox2.Controls.Add(Me.TFVencIni)
        Me.GroupBox2.Controls.Add(Me.BFVencIni)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(267, 4)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(148, 61)
        Me.GroupBox2.TabIndex = 12
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fecha de VENCIMIENTO"
        '
        'BFVencFin
        '
        Me.BFVencFin.BackColor = System.Drawing.SystemColors.Control
        Me.BFVencFin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFVencFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFVencFin.Location = New System.Drawing.Point(109, 37)
        Me.BFVencFin.Name = "BFVencFin"
        Me.BFVencFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFVencFin.Size = New System.Drawing.Size(33, 21)
        Me.BFVencFin.TabIndex = 0
        Me.BFVencFin.Text = "..."
        Me.BFVencFin.UseVisualStyleBackColor = False
        '
        'TFVencFin
        '
        Me.TFVencFin.AcceptsReturn = True
        Me.TFVencFin.BackColor = System.Drawing.SystemColors.Window
        Me.TFVencFin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFVencFin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFVencFin.Location = New System.Drawing.Point(40, 37)
        Me.TFVencFin.MaxLength = 0
        Me.TFVencFin.Name = "TFVencFin"
        Me.TFVencFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFVencFin.Size = New System.Drawing.Size(69, 21)
        Me.TFVencFin.TabIndex = 5
        '
        'TFVencIni
        '
        Me.TFVencIni.AcceptsReturn = True
        Me.TFVencIni.BackColor = System.Drawing.SystemColors.Window
        Me.TFVencIni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFVencIni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFVencIni.Location = New System.Drawing.Point(40, 16)
        Me.TFVencIni.MaxLength = 0
        Me.TFVencIni.Name = "TFVencIni"
        Me.TFVencIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFVencIni.Size = New System.Drawing.Size(69, 21)
        Me.TFVencIni.TabIndex = 1
        '
        'BFVencIni
        '
        Me.BFVencIni.BackColor = System.Drawing.SystemColors.Control
        Me.BFVencIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFVencIni.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFVencIni.Location = New System.Drawing.Point(109, 16)
        Me.BFVencIni.Name = "BFVencIni"
        Me.BFVencIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFVencIni.Size = New System.Drawing.Size(33, 21)
        Me.BFVencIni.TabIndex = 2
        Me.BFVencIni.Text = "..."
        Me.BFVencIni.UseVisualStyleBackColor = False
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(4, 41)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(29, 13)
        Me.Label31.TabIndex = 4
        Me.Label31.Text = "Final"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(4, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(34, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Inicial"
        '
        'CoImpresa
        '
        Me.CoImpresa.BackColor = System.Drawing.SystemColors.Window
        Me.CoImpresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoImpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoImpresa.Location = New System.Drawing.Point(187, 147)
        Me.CoImpresa.Name = "CoImpresa"
        Me.CoImpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoImpresa.Size = New System.Drawing.Size(76, 21)
        Me.CoImpresa.TabIndex = 11
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(116, 150)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(46, 13)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "Impresa"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TImporteTotalHasta)
        Me.GroupBox1.Controls.Add(Me.TImporteTotalDesde)
        Me.GroupBox1.Controls.Add(Me.Label25)
        Me.GroupBox1.Controls.Add(Me.TImporte_1)
        Me.GroupBox1.Controls.Add(Me.TImporte_0)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(625, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(248, 60)
        Me.GroupBox1.TabIndex = 22
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filtro por importes"
        '
        'TImporteTotalHasta
        '
        Me.TImporteTotalHasta.AcceptsReturn = True
        Me.TImporteTotalHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TImporteTotalHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TImporteTotalHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TImporteTotalHasta.Location = New System.Drawing.Point(169, 33)
        Me.TImporteTotalHasta.MaxLength = 0
        Me.TImporteTotalHasta.Name = "TImporteTotalHasta"
        Me.TImporteTotalHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TImporteTotalHasta.Size = New System.Drawing.Size(72, 21)
        Me.TImporteTotalHasta.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.TImporteTotalHasta, "Hasta")
        '
        'TImporteTotalDesde
        '
        Me.TImporteTotalDesde.AcceptsReturn = True
        Me.TImporteTotalDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TImporteTotalDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TImporteTotalDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TImporteTotalDesde.Location = New System.Drawing.Point(96, 33)
        Me.TImporteTotalDesde.MaxLength = 0
        Me.TImporteTotalDesde.Name = "TImporteTotalDesde"
        Me.TImporteTotalDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TImporteTotalDesde.Size = New System.Drawing.Size(72, 21)
        Me.TImporteTotalDesde.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TImporteTotalDesde, "Desde")
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(4, 37)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(70, 13)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Importe total"
        '
        'TImporte_1
        '
        Me.TImporte_1.AcceptsReturn = True
        Me.TImporte_1.BackColor = System.Drawing.SystemColors.Window
        Me.TImporte_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TImporte_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TImporte_1.Location = New System.Drawing.Point(169, 12)
        Me.TImporte_1.MaxLength = 0
        Me.TImporte_1.Name = "TImporte_1"
        Me.TImporte_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TImporte_1.Size = New System.Drawing.Size(72, 21)
        Me.TImporte_1.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TImporte_1, "Hasta")
        '
        'TImporte_0
        '
        Me.TImporte_0.AcceptsReturn = True
        Me.TImporte_0.BackColor = System.Drawing.SystemColors.Window
        Me.TImporte_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TImporte_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TImporte_0.Location = New System.Drawing.Point(96, 12)
        Me.TImporte_0.MaxLength = 0
        Me.TImporte_0.Name = "TImporte_0"
        Me.TImporte_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TImporte_0.Size = New System.Drawing.Size(72, 21)
        Me.TImporte_0.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TImporte_0, "Desde")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(4, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(71, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Importe base"
        '
        'GrFiltros
        '
        Me.GrFiltros.Controls.Add(Me.CoFiltroTerceros)
        Me.GrFiltros.Controls.Add(Me.Label12)
        Me.GrFiltros.Controls.Add(Me.BCentro)
        Me.GrFiltros.Controls.Add(Me.TCentro)
        Me.GrFiltros.Controls.Add(Me.BTercero)
        Me.GrFiltros.Controls.Add(Me.TTercero)
        Me.GrFiltros.Controls.Add(Me.BTipoTercero)
        Me.GrFiltros.Controls.Add(Me.TTipoTercero)
        Me.GrFiltros.Controls.Add(Me.TRefTercero)
        Me.GrFiltros.Controls.Add(Me.TNumeroD_1)
        Me.GrFiltros.Controls.Add(Me.TNumeroD_0)
        Me.GrFiltros.Controls.Add(Me.TNumero_1)
        Me.GrFiltros.Controls.Add(Me.TNumero_0)
        Me.GrFiltros.Controls.Add(Me.Label19)
        Me.GrFiltros.Controls.Add(Me.Label18)
        Me.GrFiltros.Controls.Add(Me.Label20)
        Me.GrFiltros.Controls.Add(Me.Label21)
        Me.GrFiltros.Controls.Add(Me.Label22)
        Me.GrFiltros.Controls.Add(Me.Label23)
        Me.GrFiltros.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFiltros.Location = New System.Drawing.Point(418, 4)
        Me.GrFiltros.Name = "GrFiltros"
        Me.GrFiltros.Size = New System.Drawing.Size(203, 164)
        Me.GrFiltros.TabIndex = 21
        Me.GrFiltros.TabStop = False
        Me.GrFiltros.Text = "Filtros"
        '
        'CoFiltroTerceros
        '
        Me.CoFiltroTerceros.BackColor = System.Drawing.SystemColors.Window
        Me.CoFiltroTerceros.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFiltroTerceros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFiltroTerceros.DropDownWidth = 300
        Me.CoFiltroTerceros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoFiltroTerceros.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFiltroTerceros.Location = New System.Drawing.Point(84, 138)
        Me.CoFiltroTerceros.Name = "CoFiltroTerceros"
        Me.CoFiltroTerceros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFiltroTerceros.Size = New System.Drawing.Size(111, 21)
        Me.CoFiltroTerceros.TabIndex = 147
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(8, 142)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(70, 13)
        Me.Label12.TabIndex = 146
        Me.Label12.Text = "Filtros tercero"
        Me.ToolTip1.SetToolTip(Me.Label12, "Otros filtros del cliente")
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(162, 117)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 16
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(84, 117)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(77, 21)
        Me.TCentro.TabIndex = 15
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(162, 96)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 13
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(84, 96)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(77, 21)
        Me.TTercero.TabIndex = 12
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(162, 75)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTipoTercero.TabIndex = 10
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'TTipoTercero
        '
        Me.TTipoTercero.AcceptsReturn = True
        Me.TTipoTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoTercero.Location = New System.Drawing.Point(84, 75)
        Me.TTipoTercero.MaxLength = 0
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoTercero.Size = New System.Drawing.Size(77, 21)
        Me.TTipoTercero.TabIndex = 9
        '
        'TRefTercero
        '
        Me.TRefTercero.AcceptsReturn = True
        Me.TRefTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TRefTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TRefTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TRefTercero.Location = New System.Drawing.Point(84, 54)
        Me.TRefTercero.MaxLength = 0
        Me.TRefTercero.Name = "TRefTercero"
        Me.TRefTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TRefTercero.Size = New System.Drawing.Size(111, 21)
        Me.TRefTercero.TabIndex = 7
        '
        'TNumeroD_1
        '
        Me.TNumeroD_1.AcceptsReturn = True
        Me.TNumeroD_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNumeroD_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumeroD_1.ForeColor = System.Drawing.Color.Black
        Me.TNumeroD_1.Location = New System.Drawing.Point(140, 33)
        Me.TNumeroD_1.MaxLength = 0
        Me.TNumeroD_1.Name = "TNumeroD_1"
        Me.TNumeroD_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumeroD_1.Size = New System.Drawing.Size(55, 21)
        Me.TNumeroD_1.TabIndex = 5
        '
        'TNumeroD_0
        '
        Me.TNumeroD_0.AcceptsReturn = True
        Me.TNumeroD_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNumeroD_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumeroD_0.ForeColor = System.Drawing.Color.Black
        Me.TNumeroD_0.Location = New System.Drawing.Point(84, 33)
        Me.TNumeroD_0.MaxLength = 0
        Me.TNumeroD_0.Name = "TNumeroD_0"
        Me.TNumeroD_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumeroD_0.Size = New System.Drawing.Size(55, 21)
        Me.TNumeroD_0.TabIndex = 4
        '
        'TNumero_1
        '
        Me.TNumero_1.AcceptsReturn = True
        Me.TNumero_1.BackColor = System.Drawing.SystemColors.Window
        Me.TNumero_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumero_1.Location = New System.Drawing.Point(140, 12)
        Me.TNumero_1.MaxLength = 0
        Me.TNumero_1.Name = "TNumero_1"
        Me.TNumero_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero_1.Size = New System.Drawing.Size(55, 21)
        Me.TNumero_1.TabIndex = 2
        '
        'TNumero_0
        '
        Me.TNumero_0.AcceptsReturn = True
        Me.TNumero_0.BackColor = System.Drawing.SystemColors.Window
        Me.TNumero_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumero_0.Location = New System.Drawing.Point(84, 12)
        Me.TNumero_0.MaxLength = 0
        Me.TNumero_0.Name = "TNumero_0"
        Me.TNumero_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero_0.Size = New System.Drawing.Size(55, 21)
        Me.TNumero_0.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 37)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(66, 13)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = "Nº definitivo"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(8, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(73, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Nº provisional"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(8, 58)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(62, 13)
        Me.Label20.TabIndex = 6
        Me.Label20.Text = "Ref tercero"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(8, 100)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(44, 13)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "Tercero"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 79)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(65, 13)
        Me.Label22.TabIndex = 8
        Me.Label22.Text = "Tipo tercero"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(8, 121)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(40, 13)
        Me.Label23.TabIndex = 14
        Me.Label23.Text = "Centro"
        '
        'FrCobros
        '
        Me.FrCobros.BackColor = System.Drawing.SystemColors.Control
        Me.FrCobros.Controls.Add(Me.SL_CanalEnvioDoc)
        Me.FrCobros.Controls.Add(Me.TAgenteInterno)
        Me.FrCobros.Controls.Add(Me.Label14)
        Me.FrCobros.Controls.Add(Me.BCentroCoste)
        Me.FrCobros.Controls.Add(Me.CoTipoOperacion)
        Me.FrCobros.Controls.Add(Me.Label28)
        Me.FrCobros.Controls.Add(Me.TCodNexus)
        Me.FrCobros.Controls.Add(Me.TCentroCoste)
        Me.FrCobros.Controls.Add(Me.Label29)
        Me.FrCobros.Controls.Add(Me.Label6)
        Me.FrCobros.Controls.Add(Me.TFormaPago)
        Me.FrCobros.Controls.Add(Me.TAgencia)
        Me.FrCobros.Controls.Add(Me.TMedioPago)
        Me.FrCobros.Controls.Add(Me.Label9)
        Me.FrCobros.Controls.Add(Me.Label16)
        Me.FrCobros.Controls.Add(Me.Label17)
        Me.FrCobros.Controls.Add(Me.TAgente)
        Me.FrCobros.Controls.Add(Me.Label27)
        Me.FrCobros.Controls.Add(Me.TUsuario)
        Me.FrCobros.Controls.Add(Me.Label26)
        Me.FrCobros.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrCobros.Location = New System.Drawing.Point(625, 64)
        Me.FrCobros.Name = "FrCobros"
        Me.FrCobros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrCobros.Size = New System.Drawing.Size(400, 104)
        Me.FrCobros.TabIndex = 23
        Me.FrCobros.TabStop = False
        Me.FrCobros.Text = "Filtros"
        '
        'SL_CanalEnvioDoc
        '
        Me.SL_CanalEnvioDoc.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SL_CanalEnvioDoc.AnchoTitulo = 0
        Me.SL_CanalEnvioDoc.BackColor = System.Drawing.Color.Transparent
        Me.SL_CanalEnvioDoc.campoCodigo = Nothing
        Me.SL_CanalEnvioDoc.campoId = Nothing
        Me.SL_CanalEnvioDoc.campoNombre = Nothing
        Me.SL_CanalEnvioDoc.db = Nothing
        Me.SL_CanalEnvioDoc.dt = Nothing
        Me.SL_CanalEnvioDoc.EditValue = ""
        Me.SL_CanalEnvioDoc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.SL_CanalEnvioDoc.instruccionSql = Nothing
        Me.SL_CanalEnvioDoc.Location = New System.Drawing.Point(156, 81)
        Me.SL_CanalEnvioDoc.Name = "SL_CanalEnvioDoc"
        Me.SL_CanalEnvioDoc.Size = New System.Drawing.Size(237, 20)
        Me.SL_CanalEnvioDoc.TabIndex = 258
        Me.SL_CanalEnvioDoc.Tag = ""
        Me.SL_CanalEnvioDoc.Titulo = "Canal"
        Me.ToolTip1.SetToolTip(Me.SL_CanalEnvioDoc, "Canal de envío de documentación")
        Me.SL_CanalEnvioDoc.ValorCodigo = ""
        Me.SL_CanalEnvioDoc.ValorId = 0
        '
        'TAgenteInterno
        '
        Me.TAgenteInterno.AcceptsReturn = True
        Me.TAgenteInterno.BackColor = System.Drawing.SystemColors.Window
        Me.TAgenteInterno.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgenteInterno.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgenteInterno.Location = New System.Drawing.Point(350, 15)
        Me.TAgenteInterno.MaxLength = 0
        Me.TAgenteInterno.Name = "TAgenteInterno"
        Me.TAgenteInterno.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgenteInterno.Size = New System.Drawing.Size(44, 21)
        Me.TAgenteInterno.TabIndex = 30
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(291, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(58, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Ag.interno"
        '
        'BCentroCoste
        '
        Me.BCentroCoste.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroCoste.Location = New System.Drawing.Point(117, 80)
        Me.BCentroCoste.Name = "BCentroCoste"
        Me.BCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroCoste.Size = New System.Drawing.Size(33, 21)
        Me.BCentroCoste.TabIndex = 19
        Me.BCentroCoste.Text = "..."
        Me.BCentroCoste.UseVisualStyleBackColor = False
        Me.BCentroCoste.Visible = False
        '
        'CoTipoOperacion
        '
        Me.CoTipoOperacion.DropDownWidth = 300
        Me.CoTipoOperacion.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoOperacion.FormattingEnabled = True
        Me.CoTipoOperacion.Location = New System.Drawing.Point(213, 58)
        Me.CoTipoOperacion.Name = "CoTipoOperacion"
        Me.CoTipoOperacion.Size = New System.Drawing.Size(72, 22)
        Me.CoTipoOperacion.TabIndex = 28
        Me.CoTipoOperacion.Tag = "T.RegIvaVenta"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label28.Location = New System.Drawing.Point(152, 62)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(46, 13)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "Tipo op."
        '
        'TCodNexus
        '
        Me.TCodNexus.AcceptsReturn = True
        Me.TCodNexus.BackColor = System.Drawing.SystemColors.Window
        Me.TCodNexus.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodNexus.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodNexus.Location = New System.Drawing.Point(350, 37)
        Me.TCodNexus.MaxLength = 0
        Me.TCodNexus.Name = "TCodNexus"
        Me.TCodNexus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodNexus.Size = New System.Drawing.Size(44, 21)
        Me.TCodNexus.TabIndex = 9
        '
        'TCentroCoste
        '
        Me.TCentroCoste.AcceptsReturn = True
        Me.TCentroCoste.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroCoste.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroCoste.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroCoste.Location = New System.Drawing.Point(73, 81)
        Me.TCentroCoste.MaxLength = 0
        Me.TCentroCoste.Name = "TCentroCoste"
        Me.TCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroCoste.Size = New System.Drawing.Size(44, 21)
        Me.TCentroCoste.TabIndex = 18
        Me.TCentroCoste.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(4, 85)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(69, 13)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "Centro coste"
        Me.Label29.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(291, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Id a3ERP"
        '
        'TFormaPago
        '
        Me.TFormaPago.AcceptsReturn = True
        Me.TFormaPago.BackColor = System.Drawing.SystemColors.Window
        Me.TFormaPago.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFormaPago.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFormaPago.Location = New System.Drawing.Point(73, 57)
        Me.TFormaPago.MaxLength = 0
        Me.TFormaPago.Name = "TFormaPago"
        Me.TFormaPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFormaPago.Size = New System.Drawing.Size(44, 21)
        Me.TFormaPago.TabIndex = 5
        '
        'TAgencia
        '
        Me.TAgencia.AcceptsReturn = True
        Me.TAgencia.BackColor = System.Drawing.SystemColors.Window
        Me.TAgencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgencia.Location = New System.Drawing.Point(73, 36)
        Me.TAgencia.MaxLength = 0
        Me.TAgencia.Name = "TAgencia"
        Me.TAgencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgencia.Size = New System.Drawing.Size(44, 21)
        Me.TAgencia.TabIndex = 3
        '
        'TMedioPago
        '
        Me.TMedioPago.AcceptsReturn = True
        Me.TMedioPago.BackColor = System.Drawing.SystemColors.Window
        Me.TMedioPago.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMedioPago.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMedioPago.Location = New System.Drawing.Point(213, 37)
        Me.TMedioPago.MaxLength = 0
        Me.TMedioPago.Name = "TMedioPago"
        Me.TMedioPago.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMedioPago.Size = New System.Drawing.Size(72, 21)
        Me.TMedioPago.TabIndex = 11
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(152, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(62, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Medio pago"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(4, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(45, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "Agencia"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(4, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(64, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Forma pago"
        '
        'TAgente
        '
        Me.TAgente.AcceptsReturn = True
        Me.TAgente.BackColor = System.Drawing.SystemColors.Window
        Me.TAgente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TAgente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TAgente.Location = New System.Drawing.Point(73, 15)
        Me.TAgente.MaxLength = 0
        Me.TAgente.Name = "TAgente"
        Me.TAgente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TAgente.Size = New System.Drawing.Size(44, 21)
        Me.TAgente.TabIndex = 1
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(4, 20)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(42, 13)
        Me.Label27.TabIndex = 0
        Me.Label27.Text = "Agente"
        '
        'TUsuario
        '
        Me.TUsuario.AcceptsReturn = True
        Me.TUsuario.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuario.Location = New System.Drawing.Point(213, 15)
        Me.TUsuario.MaxLength = 0
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUsuario.Size = New System.Drawing.Size(72, 21)
        Me.TUsuario.TabIndex = 7
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(152, 19)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(43, 13)
        Me.Label26.TabIndex = 6
        Me.Label26.Text = "Usuario"
        '
        'CoCobro
        '
        Me.CoCobro.BackColor = System.Drawing.SystemColors.Window
        Me.CoCobro.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoCobro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoCobro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoCobro.Location = New System.Drawing.Point(337, 128)
        Me.CoCobro.Name = "CoCobro"
        Me.CoCobro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoCobro.Size = New System.Drawing.Size(76, 21)
        Me.CoCobro.TabIndex = 20
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(264, 131)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Pago/Cobro"
        '
        'CoOrigen
        '
        Me.CoOrigen.BackColor = System.Drawing.SystemColors.Window
        Me.CoOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoOrigen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoOrigen.Location = New System.Drawing.Point(337, 108)
        Me.CoOrigen.Name = "CoOrigen"
        Me.CoOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoOrigen.Size = New System.Drawing.Size(76, 21)
        Me.CoOrigen.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(264, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(39, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "Origen"
        '
        'CoRectificativas
        '
        Me.CoRectificativas.BackColor = System.Drawing.SystemColors.Window
        Me.CoRectificativas.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoRectificativas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoRectificativas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoRectificativas.Location = New System.Drawing.Point(337, 88)
        Me.CoRectificativas.Name = "CoRectificativas"
        Me.CoRectificativas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoRectificativas.Size = New System.Drawing.Size(76, 21)
        Me.CoRectificativas.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(264, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Rectificativas"
        '
        'CoExportacion
        '
        Me.CoExportacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoExportacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoExportacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoExportacion.DropDownWidth = 130
        Me.CoExportacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoExportacion.Location = New System.Drawing.Point(337, 68)
        Me.CoExportacion.Name = "CoExportacion"
        Me.CoExportacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoExportacion.Size = New System.Drawing.Size(76, 21)
        Me.CoExportacion.TabIndex = 14
        '
        'LExportacion
        '
        Me.LExportacion.AutoSize = True
        Me.LExportacion.BackColor = System.Drawing.SystemColors.Control
        Me.LExportacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExportacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExportacion.Location = New System.Drawing.Point(264, 72)
        Me.LExportacion.Name = "LExportacion"
        Me.LExportacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExportacion.Size = New System.Drawing.Size(64, 13)
        Me.LExportacion.TabIndex = 13
        Me.LExportacion.Text = "Exportación"
        '
        'CoEdi
        '
        Me.CoEdi.BackColor = System.Drawing.SystemColors.Window
        Me.CoEdi.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEdi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEdi.DropDownWidth = 130
        Me.CoEdi.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEdi.Location = New System.Drawing.Point(187, 108)
        Me.CoEdi.Name = "CoEdi"
        Me.CoEdi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEdi.Size = New System.Drawing.Size(76, 21)
        Me.CoEdi.TabIndex = 9
        Me.CoEdi.Visible = False
        '
        'LEdi
        '
        Me.LEdi.AutoSize = True
        Me.LEdi.BackColor = System.Drawing.SystemColors.Control
        Me.LEdi.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEdi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEdi.Location = New System.Drawing.Point(116, 112)
        Me.LEdi.Name = "LEdi"
        Me.LEdi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEdi.Size = New System.Drawing.Size(24, 13)
        Me.LEdi.TabIndex = 8
        Me.LEdi.Text = "EDI"
        Me.LEdi.Visible = False
        '
        'CConta
        '
        Me.CConta.BackColor = System.Drawing.SystemColors.Window
        Me.CConta.Cursor = System.Windows.Forms.Cursors.Default
        Me.CConta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CConta.DropDownWidth = 130
        Me.CConta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CConta.Location = New System.Drawing.Point(337, 148)
        Me.CConta.Name = "CConta"
        Me.CConta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CConta.Size = New System.Drawing.Size(76, 21)
        Me.CConta.TabIndex = 7
        Me.CConta.Visible = False
        '
        'LContabilidad
        '
        Me.LContabilidad.AutoSize = True
        Me.LContabilidad.BackColor = System.Drawing.SystemColors.Control
        Me.LContabilidad.Cursor = System.Windows.Forms.Cursors.Default
        Me.LContabilidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LContabilidad.Location = New System.Drawing.Point(264, 151)
        Me.LContabilidad.Name = "LContabilidad"
        Me.LContabilidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LContabilidad.Size = New System.Drawing.Size(66, 13)
        Me.LContabilidad.TabIndex = 6
        Me.LContabilidad.Text = "Contabilidad"
        '
        'CoEstado
        '
        Me.CoEstado.BackColor = System.Drawing.SystemColors.Window
        Me.CoEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.DropDownWidth = 130
        Me.CoEstado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEstado.Location = New System.Drawing.Point(187, 88)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEstado.Size = New System.Drawing.Size(76, 21)
        Me.CoEstado.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(116, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Estado"
        '
        'CoDocumentos
        '
        Me.CoDocumentos.BackColor = System.Drawing.SystemColors.Window
        Me.CoDocumentos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDocumentos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoDocumentos.DropDownWidth = 130
        Me.CoDocumentos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDocumentos.Location = New System.Drawing.Point(187, 68)
        Me.CoDocumentos.Name = "CoDocumentos"
        Me.CoDocumentos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDocumentos.Size = New System.Drawing.Size(76, 21)
        Me.CoDocumentos.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(116, 72)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(66, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Documentos"
        '
        'FrFechasProd_0
        '
        Me.FrFechasProd_0.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_0)
        Me.FrFechasProd_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechasProd_0.Location = New System.Drawing.Point(116, 4)
        Me.FrFechasProd_0.Name = "FrFechasProd_0"
        Me.FrFechasProd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechasProd_0.Size = New System.Drawing.Size(148, 61)
        Me.FrFechasProd_0.TabIndex = 1
        Me.FrFechasProd_0.TabStop = False
        Me.FrFechasProd_0.Text = "Filtro por FECHAS"
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(109, 37)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_1.TabIndex = 5
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(40, 37)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(69, 21)
        Me.TFecha_1.TabIndex = 4
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(40, 16)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(69, 21)
        Me.TFecha_0.TabIndex = 1
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(109, 16)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_0.TabIndex = 2
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(4, 41)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(29, 13)
        Me.LFecha_1.TabIndex = 3
        Me.LFecha_1.Text = "Final"
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(4, 20)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(34, 13)
        Me.LFecha_0.TabIndex = 0
        Me.LFecha_0.Text = "Inicial"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MantenimientoToolStripMenuItem, Me.ListaToolStripMenuItem, Me.FacturaActualToolStripMenuItem, Me.SelecciónToolStripMenuItem, Me.FiltroActualToolStripMenuItem, Me.InformesMenuItem, Me.HerramientasToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1047, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'MantenimientoToolStripMenuItem
        '
        Me.MantenimientoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TercerosToolStripMenuItem, Me.ArticulosMenuItem, Me.ToolStripSeparator1, Me.ContadoresToolStripMenuItem, Me.ToolStripSeparator2, Me.OrigenDeDatosToolStripMenuItem, Me.ToolStripSeparator3, Me.CerrarPantallaToolStripMenuItem})
        Me.MantenimientoToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MantenimientoToolStripMenuItem.Name = "MantenimientoToolStripMenuItem"
        Me.MantenimientoToolStripMenuItem.Size = New System.Drawing.Size(101, 20)
        Me.MantenimientoToolStripMenuItem.Text = "Mantenimiento"
        '
        'TercerosToolStripMenuItem
        '
        Me.TercerosToolStripMenuItem.Name = "TercerosToolStripMenuItem"
        Me.TercerosToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.TercerosToolStripMenuItem.Text = "Clientes / Proveedores"
        '
        'ArticulosMenuItem
        '
        Me.ArticulosMenuItem.Name = "ArticulosMenuItem"
        Me.ArticulosMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ArticulosMenuItem.Text = "Artículos"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(189, 6)
        '
        'ContadoresToolStripMenuItem
        '
        Me.ContadoresToolStripMenuItem.Name = "ContadoresToolStripMenuItem"
        Me.ContadoresToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ContadoresToolStripMenuItem.Text = "Contadores"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(189, 6)
        '
        'OrigenDeDatosToolStripMenuItem
        '
        Me.OrigenDeDatosToolStripMenuItem.Name = "OrigenDeDatosToolStripMenuItem"
        Me.OrigenDeDatosToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.OrigenDeDatosToolStripMenuItem.Text = "Origen de datos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(189, 6)
        '
        'CerrarPantallaToolStripMenuItem
        '
        Me.CerrarPantallaToolStripMenuItem.Name = "CerrarPantallaToolStripMenuItem"
        Me.CerrarPantallaToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.CerrarPantallaToolStripMenuItem.Text = "Cerrar pantalla"
        '
        'ListaToolStripMenuItem
        '
        Me.ListaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.ToolStripSeparator4, Me.CopiarListadoCompletoToolStripMenuItem, Me.CopiarSelecciónToolStripMenuItem, Me.ToolStripSeparator22, Me.VerLineasMenuItem})
        Me.ListaToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.ListaToolStripMenuItem.Name = "ListaToolStripMenuItem"
        Me.ListaToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ListaToolStripMenuItem.Text = "Lista"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(223, 6)
        '
        'CopiarListadoCompletoToolStripMenuItem
        '
        Me.CopiarListadoCompletoToolStripMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListadoCompletoToolStripMenuItem.Name = "CopiarListadoCompletoToolStripMenuItem"
        Me.CopiarListadoCompletoToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.CopiarListadoCompletoToolStripMenuItem.Text = "Copiar listado completo"
        '
        'CopiarSelecciónToolStripMenuItem
        '
        Me.CopiarSelecciónToolStripMenuItem.Name = "CopiarSelecciónToolStripMenuItem"
        Me.CopiarSelecciónToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.CopiarSelecciónToolStripMenuItem.Text = "Copiar selección"
        Me.CopiarSelecciónToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(223, 6)
        '
        'VerLineasMenuItem
        '
        Me.VerLineasMenuItem.Checked = True
        Me.VerLineasMenuItem.CheckOnClick = True
        Me.VerLineasMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VerLineasMenuItem.Name = "VerLineasMenuItem"
        Me.VerLineasMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.VerLineasMenuItem.Text = "Ver líneas de la factura actual"
        '
        'FacturaActualToolStripMenuItem
        '
        Me.FacturaActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarActualMenuItem, Me.VerAlbaranesToolStripMenuItem, Me.ActualEditarNexus, Me.MenuActualDuplicar, Me.MostrarFichaTerceroMenuItem, Me.ToolStripSeparator17, Me.RegistrarCobroMenuItem, Me.VerCobrosToolStripMenuItem, Me.ToolStripSeparator18, Me.CreditoTerceroMenuItem, Me.RiesgoTerceroMenuItem, Me.ToolStripSeparator19, Me.ImprimirFacturaToolStripMenuItem, Me.ImprimirReciboMenu, Me.ToolStripSeparator20, Me.DescontabilizarToolStripMenuItem, Me.ToolStripSeparator21, Me.AnularToolStripMenuItem1, Me.BorrarActualMenu})
        Me.FacturaActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.FacturaActualToolStripMenuItem.Name = "FacturaActualToolStripMenuItem"
        Me.FacturaActualToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.FacturaActualToolStripMenuItem.Text = "Factura actual"
        '
        'EditarActualMenuItem
        '
        Me.EditarActualMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarActualMenuItem.Name = "EditarActualMenuItem"
        Me.EditarActualMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.EditarActualMenuItem.Text = "Editar"
        '
        'VerAlbaranesToolStripMenuItem
        '
        Me.VerAlbaranesToolStripMenuItem.Name = "VerAlbaranesToolStripMenuItem"
        Me.VerAlbaranesToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.VerAlbaranesToolStripMenuItem.Text = "Ver albaranes"
        '
        'ActualEditarNexus
        '
        Me.ActualEditarNexus.Name = "ActualEditarNexus"
        Me.ActualEditarNexus.Size = New System.Drawing.Size(203, 22)
        Me.ActualEditarNexus.Text = "Editar copia de A3ERP"
        '
        'MenuActualDuplicar
        '
        Me.MenuActualDuplicar.Name = "MenuActualDuplicar"
        Me.MenuActualDuplicar.Size = New System.Drawing.Size(203, 22)
        Me.MenuActualDuplicar.Text = "Duplicar"
        '
        'MostrarFichaTerceroMenuItem
        '
        Me.MostrarFichaTerceroMenuItem.Name = "MostrarFichaTerceroMenuItem"
        Me.MostrarFichaTerceroMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.MostrarFichaTerceroMenuItem.Text = "Mostrar ficha del tercero"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(200, 6)
        '
        'RegistrarCobroMenuItem
        '
        Me.RegistrarCobroMenuItem.Name = "RegistrarCobroMenuItem"
        Me.RegistrarCobroMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.RegistrarCobroMenuItem.Text = "Registrar cobro"
        '
        'VerCobrosToolStripMenuItem
        '
        Me.VerCobrosToolStripMenuItem.Name = "VerCobrosToolStripMenuItem"
        Me.VerCobrosToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.VerCobrosToolStripMenuItem.Text = "Ver cobros"
        Me.VerCobrosToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(200, 6)
        '
        'CreditoTerceroMenuItem
        '
        Me.CreditoTerceroMenuItem.Name = "CreditoTerceroMenuItem"
        Me.CreditoTerceroMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.CreditoTerceroMenuItem.Text = "Ver crédito del tercero"
        '
        'RiesgoTerceroMenuItem
        '
        Me.RiesgoTerceroMenuItem.Name = "RiesgoTerceroMenuItem"
        Me.RiesgoTerceroMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.RiesgoTerceroMenuItem.Text = "Ver riesgo del tercero"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(200, 6)
        '
        'ImprimirFacturaToolStripMenuItem
        '
        Me.ImprimirFacturaToolStripMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirFacturaToolStripMenuItem.Name = "ImprimirFacturaToolStripMenuItem"
        Me.ImprimirFacturaToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.ImprimirFacturaToolStripMenuItem.Text = "Imprimir factura"
        '
        'ImprimirReciboMenu
        '
        Me.ImprimirReciboMenu.Name = "ImprimirReciboMenu"
        Me.ImprimirReciboMenu.Size = New System.Drawing.Size(203, 22)
        Me.ImprimirReciboMenu.Text = "Imprimir recibo"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(200, 6)
        '
        'DescontabilizarToolStripMenuItem
        '
        Me.DescontabilizarToolStripMenuItem.Name = "DescontabilizarToolStripMenuItem"
        Me.DescontabilizarToolStripMenuItem.Size = New System.Drawing.Size(203, 22)
        Me.DescontabilizarToolStripMenuItem.Text = "Descontabilizar"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(200, 6)
        '
        'AnularToolStripMenuItem1
        '
        Me.AnularToolStripMenuItem1.Image = My.Resources.Imagenes.Anular_16
        Me.AnularToolStripMenuItem1.Name = "AnularToolStripMenuItem1"
        Me.AnularToolStripMenuItem1.Size = New System.Drawing.Size(203, 22)
        Me.AnularToolStripMenuItem1.Text = "Anular"
        Me.AnularToolStripMenuItem1.Visible = False
        '
        'BorrarActualMenu
        '
        Me.BorrarActualMenu.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarActualMenu.Name = "BorrarActualMenu"
        Me.BorrarActualMenu.Size = New System.Drawing.Size(203, 22)
        Me.BorrarActualMenu.Text = "Borrar"
        '
        'SelecciónToolStripMenuItem
        '
        Me.SelecciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirFacturasToolStripMenuItem, Me.SeleccionEnviarPorEmailMenuItem, Me.ToolStripSeparator13, Me.ImprimirRecibosMenuItem, Me.ToolStripSeparator9, Me.RecalcularFacturasToolStripMenuItem, Me.ToolStripSeparator10, Me.PasarDefinitivaMenuItem, Me.PasarProvisionalMenuItem, Me.ToolStripSeparator11, Me.AnularToolStripMenuItem, Me.SeleccionBorrarMenuItem, Me.ToolStripSeparator23, Me.AgruparFrasMenuItem, Me.ToolStripSeparator12, Me.ContabilizarMenuItem, Me.DescontabilizarMenuItem, Me.TSS_Contabilizar, Me.EdiMenuItem, Me.ToolStripSeparator14, Me.ExportarFacturasMenuItem, Me.QuitarMarcasDeExportadasToolStripMenuItem, Me.ToolStripSeparator15, Me.AsignarAgenciaToolStripMenuItem, Me.SeleccionAsignarCuentas, Me.CambiarValorDeCampoToolStripMenuItem, Me.ReasignarCodigosEstadisticosMenuItem, Me.ToolStripSeparator28, Me.IntrastatMenuItem, Me.ToolStripSeparator16, Me.MoverAOtrasTablasToolStripMenuItem})
        Me.SelecciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.SelecciónToolStripMenuItem.Name = "SelecciónToolStripMenuItem"
        Me.SelecciónToolStripMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SelecciónToolStripMenuItem.Text = "Selección"
        '
        'ImprimirFacturasToolStripMenuItem
        '
        Me.ImprimirFacturasToolStripMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirFacturasToolStripMenuItem.Name = "ImprimirFacturasToolStripMenuItem"
        Me.ImprimirFacturasToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ImprimirFacturasToolStripMenuItem.Text = "Imprimir facturas"
        '
        'SeleccionEnviarPorEmailMenuItem
        '
        Me.SeleccionEnviarPorEmailMenuItem.Image = My.Resources.Imagenes.Mail_16
        Me.SeleccionEnviarPorEmailMenuItem.Name = "SeleccionEnviarPorEmailMenuItem"
        Me.SeleccionEnviarPorEmailMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.SeleccionEnviarPorEmailMenuItem.Text = "Enviar por email"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(267, 6)
        '
        'ImprimirRecibosMenuItem
        '
        Me.ImprimirRecibosMenuItem.Name = "ImprimirRecibosMenuItem"
        Me.ImprimirRecibosMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ImprimirRecibosMenuItem.Text = "Imprimir recibos"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(267, 6)
        '
        'RecalcularFacturasToolStripMenuItem
        '
        Me.RecalcularFacturasToolStripMenuItem.Name = "RecalcularFacturasToolStripMenuItem"
        Me.RecalcularFacturasToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.RecalcularFacturasToolStripMenuItem.Text = "Recalcular facturas"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(267, 6)
        '
        'PasarDefinitivaMenuItem
        '
        Me.PasarDefinitivaMenuItem.Name = "PasarDefinitivaMenuItem"
        Me.PasarDefinitivaMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.PasarDefinitivaMenuItem.Text = "Pasar a definitiva"
        '
        'PasarProvisionalMenuItem
        '
        Me.PasarProvisionalMenuItem.Name = "PasarProvisionalMenuItem"
        Me.PasarProvisionalMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.PasarProvisionalMenuItem.Text = "Pasar a provisional"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(267, 6)
        '
        'AnularToolStripMenuItem
        '
        Me.AnularToolStripMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.AnularToolStripMenuItem.Name = "AnularToolStripMenuItem"
        Me.AnularToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.AnularToolStripMenuItem.Text = "Anular"
        Me.AnularToolStripMenuItem.Visible = False
        '
        'SeleccionBorrarMenuItem
        '
        Me.SeleccionBorrarMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.SeleccionBorrarMenuItem.Name = "SeleccionBorrarMenuItem"
        Me.SeleccionBorrarMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.SeleccionBorrarMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(267, 6)
        '
        'AgruparFrasMenuItem
        '
        Me.AgruparFrasMenuItem.Name = "AgruparFrasMenuItem"
        Me.AgruparFrasMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.AgruparFrasMenuItem.Text = "Agrupar facturas"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(267, 6)
        '
        'ContabilizarMenuItem
        '
        Me.ContabilizarMenuItem.Name = "ContabilizarMenuItem"
        Me.ContabilizarMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ContabilizarMenuItem.Text = "Contabilizar"
        '
        'DescontabilizarMenuItem
        '
        Me.DescontabilizarMenuItem.Name = "DescontabilizarMenuItem"
        Me.DescontabilizarMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.DescontabilizarMenuItem.Text = "Descontabilizar"
        '
        'TSS_Contabilizar
        '
        Me.TSS_Contabilizar.Name = "TSS_Contabilizar"
        Me.TSS_Contabilizar.Size = New System.Drawing.Size(267, 6)
        '
        'EdiMenuItem
        '
        Me.EdiMenuItem.Name = "EdiMenuItem"
        Me.EdiMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.EdiMenuItem.Text = "EDI-Generar archivo INVOIC"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(267, 6)
        '
        'ExportarFacturasMenuItem
        '
        Me.ExportarFacturasMenuItem.Image = My.Resources.Imagenes.Salir_16
        Me.ExportarFacturasMenuItem.Name = "ExportarFacturasMenuItem"
        Me.ExportarFacturasMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ExportarFacturasMenuItem.Text = "Exportar facturas"
        '
        'QuitarMarcasDeExportadasToolStripMenuItem
        '
        Me.QuitarMarcasDeExportadasToolStripMenuItem.Name = "QuitarMarcasDeExportadasToolStripMenuItem"
        Me.QuitarMarcasDeExportadasToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.QuitarMarcasDeExportadasToolStripMenuItem.Text = "Quitar marcas de exportadas"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(267, 6)
        '
        'AsignarAgenciaToolStripMenuItem
        '
        Me.AsignarAgenciaToolStripMenuItem.Name = "AsignarAgenciaToolStripMenuItem"
        Me.AsignarAgenciaToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.AsignarAgenciaToolStripMenuItem.Text = "Asignar agencia"
        '
        'SeleccionAsignarCuentas
        '
        Me.SeleccionAsignarCuentas.Name = "SeleccionAsignarCuentas"
        Me.SeleccionAsignarCuentas.Size = New System.Drawing.Size(270, 22)
        Me.SeleccionAsignarCuentas.Text = "Asignar cuentas contables"
        '
        'CambiarValorDeCampoToolStripMenuItem
        '
        Me.CambiarValorDeCampoToolStripMenuItem.Name = "CambiarValorDeCampoToolStripMenuItem"
        Me.CambiarValorDeCampoToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.CambiarValorDeCampoToolStripMenuItem.Text = "Cambiar valor de campo de cabecera"
        '
        'ReasignarCodigosEstadisticosMenuItem
        '
        Me.ReasignarCodigosEstadisticosMenuItem.Name = "ReasignarCodigosEstadisticosMenuItem"
        Me.ReasignarCodigosEstadisticosMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ReasignarCodigosEstadisticosMenuItem.Text = "Reasignar códigos estadísticos"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(267, 6)
        '
        'IntrastatMenuItem
        '
        Me.IntrastatMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntrTipEntAMenuItem, Me.ToolStripSeparator29, Me.ActivarInstrastatMenuItem, Me.DesactivarIntrastatMenuItem})
        Me.IntrastatMenuItem.Name = "IntrastatMenuItem"
        Me.IntrastatMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.IntrastatMenuItem.Text = "Intrastat"
        '
        'IntrTipEntAMenuItem
        '
        Me.IntrTipEntAMenuItem.Name = "IntrTipEntAMenuItem"
        Me.IntrTipEntAMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.IntrTipEntAMenuItem.Text = "Cambiar código de tipo de entrega"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(255, 6)
        '
        'ActivarInstrastatMenuItem
        '
        Me.ActivarInstrastatMenuItem.Name = "ActivarInstrastatMenuItem"
        Me.ActivarInstrastatMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.ActivarInstrastatMenuItem.Text = "Activar instrastat"
        '
        'DesactivarIntrastatMenuItem
        '
        Me.DesactivarIntrastatMenuItem.Name = "DesactivarIntrastatMenuItem"
        Me.DesactivarIntrastatMenuItem.Size = New System.Drawing.Size(258, 22)
        Me.DesactivarIntrastatMenuItem.Text = "Desactivar intrastat"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(267, 6)
        '
        'MoverAOtrasTablasToolStripMenuItem
        '
        Me.MoverAOtrasTablasToolStripMenuItem.Name = "MoverAOtrasTablasToolStripMenuItem"
        Me.MoverAOtrasTablasToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.MoverAOtrasTablasToolStripMenuItem.Text = "Mover a otras tablas"
        '
        'FiltroActualToolStripMenuItem
        '
        Me.FiltroActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.VerAlbaranesMenuItem, Me.ComparativoAlbFraMenuItem, Me.DiferenciasAlbFraMenuItem, Me.ToolStripSeparator8, Me.ExportarArchivoTextoMenu, Me.ToolStripSeparator7, Me.ExportarStrGeneradorArchivosMenuItem})
        Me.FiltroActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.FiltroActualToolStripMenuItem.Name = "FiltroActualToolStripMenuItem"
        Me.FiltroActualToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.FiltroActualToolStripMenuItem.Text = "Filtro actual"
        '
        'VerAlbaranesMenuItem
        '
        Me.VerAlbaranesMenuItem.Name = "VerAlbaranesMenuItem"
        Me.VerAlbaranesMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.VerAlbaranesMenuItem.Text = "Ver albaranes que forman las facturas"
        '
        'ComparativoAlbFraMenuItem
        '
        Me.ComparativoAlbFraMenuItem.Name = "ComparativoAlbFraMenuItem"
        Me.ComparativoAlbFraMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.ComparativoAlbFraMenuItem.Text = "Comparativo importes entre albaranes y facturas"
        '
        'DiferenciasAlbFraMenuItem
        '
        Me.DiferenciasAlbFraMenuItem.Name = "DiferenciasAlbFraMenuItem"
        Me.DiferenciasAlbFraMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.DiferenciasAlbFraMenuItem.Text = "Sólo diferencias entre albaranes y facturas"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(327, 6)
        '
        'ExportarArchivoTextoMenu
        '
        Me.ExportarArchivoTextoMenu.Name = "ExportarArchivoTextoMenu"
        Me.ExportarArchivoTextoMenu.Size = New System.Drawing.Size(330, 22)
        Me.ExportarArchivoTextoMenu.Text = "Exportar facturas a archivo de texto"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(327, 6)
        '
        'ExportarStrGeneradorArchivosMenuItem
        '
        Me.ExportarStrGeneradorArchivosMenuItem.Name = "ExportarStrGeneradorArchivosMenuItem"
        Me.ExportarStrGeneradorArchivosMenuItem.Size = New System.Drawing.Size(330, 22)
        Me.ExportarStrGeneradorArchivosMenuItem.Text = "Exportar usando StrGeneradorArchivos"
        '
        'InformesMenuItem
        '
        Me.InformesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadosStrInformesMenuItem, Me.ToolStripSeparator5})
        Me.InformesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.InformesMenuItem.Name = "InformesMenuItem"
        Me.InformesMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesMenuItem.Text = "Informes"
        '
        'ListadosStrInformesMenuItem
        '
        Me.ListadosStrInformesMenuItem.Name = "ListadosStrInformesMenuItem"
        Me.ListadosStrInformesMenuItem.Size = New System.Drawing.Size(261, 22)
        Me.ListadosStrInformesMenuItem.Text = "Listados definidos con Str-Informes"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(258, 6)
        '
        'HerramientasToolStripMenuItem
        '
        Me.HerramientasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HerramientasImportarFrasMenu, Me.HerramientasAsignarAgenciaMenuItem, Me.RecalcularRiestgoToolStripMenuItem})
        Me.HerramientasToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.HerramientasToolStripMenuItem.Name = "HerramientasToolStripMenuItem"
        Me.HerramientasToolStripMenuItem.Size = New System.Drawing.Size(90, 20)
        Me.HerramientasToolStripMenuItem.Text = "Herramientas"
        '
        'HerramientasImportarFrasMenu
        '
        Me.HerramientasImportarFrasMenu.Name = "HerramientasImportarFrasMenu"
        Me.HerramientasImportarFrasMenu.Size = New System.Drawing.Size(325, 22)
        Me.HerramientasImportarFrasMenu.Text = "Importar facturas"
        '
        'HerramientasAsignarAgenciaMenuItem
        '
        Me.HerramientasAsignarAgenciaMenuItem.Name = "HerramientasAsignarAgenciaMenuItem"
        Me.HerramientasAsignarAgenciaMenuItem.Size = New System.Drawing.Size(325, 22)
        Me.HerramientasAsignarAgenciaMenuItem.Text = "Asignar agencia indicando números de facturas"
        '
        'RecalcularRiestgoToolStripMenuItem
        '
        Me.RecalcularRiestgoToolStripMenuItem.Name = "RecalcularRiestgoToolStripMenuItem"
        Me.RecalcularRiestgoToolStripMenuItem.Size = New System.Drawing.Size(325, 22)
        Me.RecalcularRiestgoToolStripMenuItem.Text = "Recalcular riesgo"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfoLista, Me.ToolStripSeparator24, Me.TSB_RehacerLista, Me.TSB_CopiarLista, Me.ToolStripSeparator6, Me.TSB_Nueva, Me.TSB_Editar, Me.TSB_Imprimir, Me.TSB_VistaPrevia, Me.ToolStripSeparator26, Me.LInfoFiltro, Me.ToolStripSeparator27, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1047, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'LInfoLista
        '
        Me.LInfoLista.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LInfoLista.Name = "LInfoLista"
        Me.LInfoLista.Size = New System.Drawing.Size(153, 22)
        Me.LInfoLista.Text = "FACTURAS DE COMPRA"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_CopiarLista
        '
        Me.TSB_CopiarLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_CopiarLista.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_CopiarLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_CopiarLista.Name = "TSB_CopiarLista"
        Me.TSB_CopiarLista.Size = New System.Drawing.Size(23, 22)
        Me.TSB_CopiarLista.Text = "Copiar lista"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nueva
        '
        Me.TSB_Nueva.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nueva.Name = "TSB_Nueva"
        Me.TSB_Nueva.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Nueva.Text = "Nuevo"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'TSB_VistaPrevia
        '
        Me.TSB_VistaPrevia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_VistaPrevia.Image = My.Resources.Resources.Preview_16x16
        Me.TSB_VistaPrevia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VistaPrevia.Name = "TSB_VistaPrevia"
        Me.TSB_VistaPrevia.Size = New System.Drawing.Size(23, 22)
        Me.TSB_VistaPrevia.Text = "Vista previa"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(6, 25)
        '
        'LInfoFiltro
        '
        Me.LInfoFiltro.Name = "LInfoFiltro"
        Me.LInfoFiltro.Size = New System.Drawing.Size(12, 22)
        Me.LInfoFiltro.Text = "-"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 172)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1037, 272)
        Me.GridControl1.TabIndex = 5
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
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
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 49)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.SplitCCabVinculos)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.GridLineas)
        Me.SplitC.Size = New System.Drawing.Size(1047, 592)
        Me.SplitC.SplitterDistance = 444
        Me.SplitC.TabIndex = 6
        '
        'SplitCCabVinculos
        '
        Me.SplitCCabVinculos.Collapsed = True
        Me.SplitCCabVinculos.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitCCabVinculos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCCabVinculos.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCCabVinculos.Location = New System.Drawing.Point(0, 0)
        Me.SplitCCabVinculos.Name = "SplitCCabVinculos"
        '
        'SplitCCabVinculos.Panel1
        '
        Me.SplitCCabVinculos.Panel1.Controls.Add(Me.GridControl1)
        Me.SplitCCabVinculos.Panel1.Controls.Add(Me.Panel1)
        Me.SplitCCabVinculos.Panel1.Text = "Panel1"
        Me.SplitCCabVinculos.Panel2.Text = "Panel2"
        Me.SplitCCabVinculos.Size = New System.Drawing.Size(1047, 444)
        Me.SplitCCabVinculos.SplitterPosition = 646
        Me.SplitCCabVinculos.TabIndex = 6
        Me.SplitCCabVinculos.Text = "SplitContainerControl1"
        '
        'GridLineas
        '
        Me.GridLineas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLineas.Location = New System.Drawing.Point(0, 0)
        Me.GridLineas.MainView = Me.GridView2
        Me.GridLineas.Name = "GridLineas"
        Me.GridLineas.Size = New System.Drawing.Size(1047, 144)
        Me.GridLineas.TabIndex = 6
        Me.GridLineas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridLineas
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.OptionsView.ShowGroupPanel = False
        Me.GridView2.VertScrollTipFieldName = "COD_FACTURA"
        '
        'FFrasLista
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1047, 669)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.PanelInferior)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FFrasLista"
        Me.Text = "Lista de facturas"
        Me.FrDivisa.ResumeLayout(False)
        Me.FrDivisa.PerformLayout()
        Me.PanelInferior.ResumeLayout(False)
        Me.PanelInferior.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrFiltros.ResumeLayout(False)
        Me.GrFiltros.PerformLayout()
        Me.FrCobros.ResumeLayout(False)
        Me.FrCobros.PerformLayout()
        Me.FrFechasProd_0.ResumeLayout(False)
        Me.FrFechasProd_0.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel2.ResumeLayout(False)
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.SplitCCabVinculos.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCCabVinculos.Panel1.ResumeLayout(False)
        CType(Me.SplitCCabVinculos.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCCabVinculos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCCabVinculos.ResumeLayout(False)
        CType(Me.GridLineas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
