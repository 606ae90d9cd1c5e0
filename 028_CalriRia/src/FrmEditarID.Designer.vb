Partial Class FrmEditarID
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEditarID))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.TFechaBloqueo = New DevExpress.XtraEditors.TextEdit()
        Me.LFechaBloqueo = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaPref = New DevExpress.XtraEditors.TextEdit()
        Me.LFechaPref = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaCaducidad = New DevExpress.XtraEditors.TextEdit()
        Me.TEstado = New DevExpress.XtraEditors.TextEdit()
        Me.LFechaCaducidad = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl32 = New DevExpress.XtraEditors.LabelControl()
        Me.TTipoPrecio = New DevExpress.XtraEditors.TextEdit()
        Me.TSSCC = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.BEditarRegistro = New DevExpress.XtraEditors.SimpleButton()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BCopiarId = New DevExpress.XtraEditors.SimpleButton()
        Me.TCodCorto = New DevExpress.XtraEditors.TextEdit()
        Me.TId = New DevExpress.XtraEditors.TextEdit()
        Me.LId = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.TFamilia = New DevExpress.XtraEditors.TextEdit()
        Me.LFamilia = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageDatos = New DevExpress.XtraTab.XtraTabPage()
        Me.StrVisor1 = New CalriRia.StrVisor()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.TFechaEnvasado = New DevExpress.XtraEditors.TextEdit()
        Me.TFechaProduccion = New DevExpress.XtraEditors.TextEdit()
        Me.LFechaProduccion = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaUbicacion = New DevExpress.XtraEditors.TextEdit()
        Me.LFechaUbicacion = New DevExpress.XtraEditors.LabelControl()
        Me.GrTransformacion = New DevExpress.XtraEditors.GroupControl()
        Me.TOtDestino = New DevExpress.XtraEditors.TextEdit()
        Me.LOtDestino = New DevExpress.XtraEditors.LabelControl()
        Me.TOpDestino = New DevExpress.XtraEditors.TextEdit()
        Me.LOpDestino = New DevExpress.XtraEditors.LabelControl()
        Me.TParteDestino = New DevExpress.XtraEditors.TextEdit()
        Me.LParteDestino = New DevExpress.XtraEditors.LabelControl()
        Me.TOperario = New DevExpress.XtraEditors.TextEdit()
        Me.LOperario = New DevExpress.XtraEditors.LabelControl()
        Me.TSerieDestino = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl21 = New DevExpress.XtraEditors.LabelControl()
        Me.TImporteMP = New DevExpress.XtraEditors.TextEdit()
        Me.LImporteMP = New DevExpress.XtraEditors.LabelControl()
        Me.TPrecioMP = New DevExpress.XtraEditors.TextEdit()
        Me.TLoteDes = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl22 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaEntrada = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl23 = New DevExpress.XtraEditors.LabelControl()
        Me.GrExpedicion = New DevExpress.XtraEditors.GroupControl()
        Me.TAlbVLin = New DevExpress.XtraEditors.TextEdit()
        Me.TimporteVenta = New DevExpress.XtraEditors.TextEdit()
        Me.LImporteVenta = New DevExpress.XtraEditors.LabelControl()
        Me.TPrecioVenta = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl14 = New DevExpress.XtraEditors.LabelControl()
        Me.TAlbV = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TNombreCliente = New DevExpress.XtraEditors.TextEdit()
        Me.TCliente = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl9 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaVenta = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl10 = New DevExpress.XtraEditors.LabelControl()
        Me.GrRecepcion = New DevExpress.XtraEditors.GroupControl()
        Me.TAlbCLin = New DevExpress.XtraEditors.TextEdit()
        Me.TImporteCompra = New DevExpress.XtraEditors.TextEdit()
        Me.LImporteCompra = New DevExpress.XtraEditors.LabelControl()
        Me.TPrecioCompra = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.TAlbC = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl8 = New DevExpress.XtraEditors.LabelControl()
        Me.TNombreProveedor = New DevExpress.XtraEditors.TextEdit()
        Me.TProveedor = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl7 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaRecepcion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl6 = New DevExpress.XtraEditors.LabelControl()
        Me.TUbicacion = New DevExpress.XtraEditors.TextEdit()
        Me.LUbicacion = New DevExpress.XtraEditors.LabelControl()
        Me.TLoteDestino = New DevExpress.XtraEditors.TextEdit()
        Me.LLoteDestino = New DevExpress.XtraEditors.LabelControl()
        Me.TLoteOrigen = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.BDestino = New DevExpress.XtraEditors.SimpleButton()
        Me.BOrigen = New DevExpress.XtraEditors.SimpleButton()
        Me.TDestino = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.TOrigen = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageOtrosDatos = New DevExpress.XtraTab.XtraTabPage()
        Me.ChFinalizado = New DevExpress.XtraEditors.CheckEdit()
        Me.TMarca = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl31 = New DevExpress.XtraEditors.LabelControl()
        Me.TIdInicial = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl28 = New DevExpress.XtraEditors.LabelControl()
        Me.GrOrigen = New DevExpress.XtraEditors.GroupControl()
        Me.TFechaNacimiento = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl24 = New DevExpress.XtraEditors.LabelControl()
        Me.TPaisOrigen = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl25 = New DevExpress.XtraEditors.LabelControl()
        Me.TNrsDespiece = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl27 = New DevExpress.XtraEditors.LabelControl()
        Me.TPaisDespiece = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl29 = New DevExpress.XtraEditors.LabelControl()
        Me.TPaisCrianza = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl30 = New DevExpress.XtraEditors.LabelControl()
        Me.GrMatanza = New DevExpress.XtraEditors.GroupControl()
        Me.TSexo = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl26 = New DevExpress.XtraEditors.LabelControl()
        Me.TNrsMatanza = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl13 = New DevExpress.XtraEditors.LabelControl()
        Me.TPaisMatanza = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl17 = New DevExpress.XtraEditors.LabelControl()
        Me.TCrotalPropio = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl12 = New DevExpress.XtraEditors.LabelControl()
        Me.TClasificacion = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.TOrdenMatanza = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl16 = New DevExpress.XtraEditors.LabelControl()
        Me.TCrotal = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaMatanza = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl19 = New DevExpress.XtraEditors.LabelControl()
        Me.TNombreFamilia = New DevExpress.XtraEditors.TextEdit()
        Me.XtraTabPageLog = New DevExpress.XtraTab.XtraTabPage()
        Me.GrProduccion = New DevExpress.XtraEditors.GroupControl()
        Me.TOtOrigen = New DevExpress.XtraEditors.TextEdit()
        Me.LOtOrigen = New DevExpress.XtraEditors.LabelControl()
        Me.TParteOrigen = New DevExpress.XtraEditors.TextEdit()
        Me.LParteOrigen = New DevExpress.XtraEditors.LabelControl()
        Me.TOpOrigen = New DevExpress.XtraEditors.TextEdit()
        Me.LOpOrigen = New DevExpress.XtraEditors.LabelControl()
        Me.TSerieOrigen = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl37 = New DevExpress.XtraEditors.LabelControl()
        Me.TImportePT = New DevExpress.XtraEditors.TextEdit()
        Me.LImportePT = New DevExpress.XtraEditors.LabelControl()
        Me.TPrecioPT = New DevExpress.XtraEditors.TextEdit()
        Me.TLoteOri = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl40 = New DevExpress.XtraEditors.LabelControl()
        Me.TFechaProd = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl41 = New DevExpress.XtraEditors.LabelControl()
        Me.TLote2Origen = New DevExpress.XtraEditors.TextEdit()
        Me.TFechaCreacion = New DevExpress.XtraEditors.TextEdit()
        Me.LFechaCreacion = New DevExpress.XtraEditors.LabelControl()
        Me.TUsuarioCrea = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl33 = New DevExpress.XtraEditors.LabelControl()
        Me.GrDatosAdicionales = New DevExpress.XtraEditors.GroupControl()
        Me.GroupControl2 = New DevExpress.XtraEditors.GroupControl()
        Me.LabelControl34 = New DevExpress.XtraEditors.LabelControl()
        Me.TCodPalet = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl35 = New DevExpress.XtraEditors.LabelControl()
        Me.TArticuloPalet = New DevExpress.XtraEditors.TextEdit()
        Me.TNombreArticuloPalet = New DevExpress.XtraEditors.TextEdit()
        Me.TNombreArticuloCaja = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl36 = New DevExpress.XtraEditors.LabelControl()
        Me.TArticuloCaja = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl39 = New DevExpress.XtraEditors.LabelControl()
        Me.TCodCaja = New DevExpress.XtraEditors.TextEdit()
        Me.TLineaProdOrigen = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl42 = New DevExpress.XtraEditors.LabelControl()
        Me.TLineaProdDestino = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl43 = New DevExpress.XtraEditors.LabelControl()
        Me.LLote2Origen = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl44 = New DevExpress.XtraEditors.LabelControl()
        Me.TLote2Destino = New DevExpress.XtraEditors.TextEdit()
        Me.TFechaCongelacion = New DevExpress.XtraEditors.TextEdit()
        Me.LFechaCongelacion = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.TFechaBloqueo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaPref.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaCaducidad.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TEstado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipoPrecio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TSSCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodCorto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFamilia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageDatos.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.TFechaEnvasado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaProduccion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaUbicacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrTransformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrTransformacion.SuspendLayout()
        CType(Me.TOtDestino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOpDestino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TParteDestino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOperario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TSerieDestino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TImporteMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrecioMP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLoteDes.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaEntrada.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrExpedicion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrExpedicion.SuspendLayout()
        CType(Me.TAlbVLin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TimporteVenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrecioVenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAlbV.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombreCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCliente.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaVenta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrRecepcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrRecepcion.SuspendLayout()
        CType(Me.TAlbCLin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TImporteCompra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrecioCompra.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAlbC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombreProveedor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TProveedor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaRecepcion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUbicacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLoteDestino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLoteOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TDestino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageOtrosDatos.SuspendLayout()
        CType(Me.ChFinalizado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TMarca.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TIdInicial.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrOrigen.SuspendLayout()
        CType(Me.TFechaNacimiento.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPaisOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNrsDespiece.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPaisDespiece.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPaisCrianza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrMatanza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrMatanza.SuspendLayout()
        CType(Me.TSexo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNrsMatanza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPaisMatanza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCrotalPropio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TClasificacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOrdenMatanza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCrotal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaMatanza.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombreFamilia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageLog.SuspendLayout()
        CType(Me.GrProduccion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrProduccion.SuspendLayout()
        CType(Me.TOtOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TParteOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TOpOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TSerieOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TImportePT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPrecioPT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLoteOri.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaProd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLote2Origen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaCreacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TUsuarioCrea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrDatosAdicionales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDatosAdicionales.SuspendLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupControl2.SuspendLayout()
        CType(Me.TCodPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TArticuloPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombreArticuloPalet.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombreArticuloCaja.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TArticuloCaja.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCodCaja.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLineaProdOrigen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLineaProdDestino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TLote2Destino.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFechaCongelacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'PanelTop
        Me.PanelTop.Controls.Add(Me.TFechaBloqueo)
        Me.PanelTop.Controls.Add(Me.LFechaBloqueo)
        Me.PanelTop.Controls.Add(Me.TFechaPref)
        Me.PanelTop.Controls.Add(Me.LFechaPref)
        Me.PanelTop.Controls.Add(Me.TFechaCaducidad)
        Me.PanelTop.Controls.Add(Me.TEstado)
        Me.PanelTop.Controls.Add(Me.LFechaCaducidad)
        Me.PanelTop.Controls.Add(Me.LabelControl32)
        Me.PanelTop.Controls.Add(Me.TTipoPrecio)
        Me.PanelTop.Controls.Add(Me.TSSCC)
        Me.PanelTop.Controls.Add(Me.LabelControl2)
        Me.PanelTop.Controls.Add(Me.BEditarRegistro)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.BCopiarId)
        Me.PanelTop.Controls.Add(Me.TCodCorto)
        Me.PanelTop.Controls.Add(Me.TId)
        Me.PanelTop.Controls.Add(Me.LId)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(4, 4)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(969, 87)
        Me.PanelTop.TabIndex = 0
        'TFechaBloqueo
        Me.TFechaBloqueo.Location = New System.Drawing.Point(627, 51)
        Me.TFechaBloqueo.Name = "TFechaBloqueo"
        Me.TFechaBloqueo.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaBloqueo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaBloqueo.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaBloqueo.Properties.Appearance.Options.UseFont = True
        Me.TFechaBloqueo.Properties.ReadOnly = True
        Me.TFechaBloqueo.Size = New System.Drawing.Size(144, 26)
        Me.TFechaBloqueo.TabIndex = 28
        Me.TFechaBloqueo.Visible = False
        'LFechaBloqueo
        Me.LFechaBloqueo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LFechaBloqueo.Appearance.Options.UseFont = True
        Me.LFechaBloqueo.Location = New System.Drawing.Point(519, 54)
        Me.LFechaBloqueo.Name = "LFechaBloqueo"
        Me.LFechaBloqueo.Size = New System.Drawing.Size(102, 19)
        Me.LFechaBloqueo.TabIndex = 27
        Me.LFechaBloqueo.Text = "Fecha bloqueo"
        Me.LFechaBloqueo.Visible = False
        'TFechaPref
        Me.TFechaPref.Location = New System.Drawing.Point(398, 51)
        Me.TFechaPref.Name = "TFechaPref"
        Me.TFechaPref.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaPref.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaPref.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaPref.Properties.Appearance.Options.UseFont = True
        Me.TFechaPref.Properties.ReadOnly = True
        Me.TFechaPref.Size = New System.Drawing.Size(115, 26)
        Me.TFechaPref.TabIndex = 26
        Me.TFechaPref.Visible = False
        'LFechaPref
        Me.LFechaPref.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LFechaPref.Appearance.Options.UseFont = True
        Me.LFechaPref.Location = New System.Drawing.Point(363, 54)
        Me.LFechaPref.Name = "LFechaPref"
        Me.LFechaPref.Size = New System.Drawing.Size(29, 19)
        Me.LFechaPref.TabIndex = 25
        Me.LFechaPref.Text = "Pref"
        Me.LFechaPref.Visible = False
        'TFechaCaducidad
        Me.TFechaCaducidad.Location = New System.Drawing.Point(242, 51)
        Me.TFechaCaducidad.Name = "TFechaCaducidad"
        Me.TFechaCaducidad.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCaducidad.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaCaducidad.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaCaducidad.Properties.Appearance.Options.UseFont = True
        Me.TFechaCaducidad.Properties.ReadOnly = True
        Me.TFechaCaducidad.Size = New System.Drawing.Size(115, 26)
        Me.TFechaCaducidad.TabIndex = 24
        Me.TFechaCaducidad.Visible = False
        'TEstado
        Me.TEstado.Location = New System.Drawing.Point(107, 51)
        Me.TEstado.Name = "TEstado"
        Me.TEstado.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TEstado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TEstado.Properties.Appearance.Options.UseBackColor = True
        Me.TEstado.Properties.Appearance.Options.UseFont = True
        Me.TEstado.Properties.ReadOnly = True
        Me.TEstado.Size = New System.Drawing.Size(40, 26)
        Me.TEstado.TabIndex = 11
        'LFechaCaducidad
        Me.LFechaCaducidad.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LFechaCaducidad.Appearance.Options.UseFont = True
        Me.LFechaCaducidad.Location = New System.Drawing.Point(161, 54)
        Me.LFechaCaducidad.Name = "LFechaCaducidad"
        Me.LFechaCaducidad.Size = New System.Drawing.Size(73, 19)
        Me.LFechaCaducidad.TabIndex = 23
        Me.LFechaCaducidad.Text = "Caducidad"
        Me.LFechaCaducidad.Visible = False
        'LabelControl32
        Me.LabelControl32.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl32.Appearance.Options.UseFont = True
        Me.LabelControl32.Location = New System.Drawing.Point(54, 54)
        Me.LabelControl32.Name = "LabelControl32"
        Me.LabelControl32.Size = New System.Drawing.Size(47, 19)
        Me.LabelControl32.TabIndex = 10
        Me.LabelControl32.Text = "Estado"
        'TTipoPrecio
        Me.TTipoPrecio.Location = New System.Drawing.Point(742, 16)
        Me.TTipoPrecio.Name = "TTipoPrecio"
        Me.TTipoPrecio.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TTipoPrecio.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TTipoPrecio.Properties.Appearance.Options.UseBackColor = True
        Me.TTipoPrecio.Properties.Appearance.Options.UseFont = True
        Me.TTipoPrecio.Properties.ReadOnly = True
        Me.TTipoPrecio.Size = New System.Drawing.Size(29, 26)
        Me.TTipoPrecio.TabIndex = 8
        Me.TTipoPrecio.ToolTip = "Código corto"
        Me.TTipoPrecio.Visible = False
        'TSSCC
        Me.TSSCC.Location = New System.Drawing.Point(473, 16)
        Me.TSSCC.Name = "TSSCC"
        Me.TSSCC.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TSSCC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TSSCC.Properties.Appearance.Options.UseBackColor = True
        Me.TSSCC.Properties.Appearance.Options.UseFont = True
        Me.TSSCC.Properties.ReadOnly = True
        Me.TSSCC.Size = New System.Drawing.Size(263, 26)
        Me.TSSCC.TabIndex = 7
        'LabelControl2
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(423, 19)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(38, 19)
        Me.LabelControl2.TabIndex = 6
        Me.LabelControl2.Text = "SSCC"
        'BEditarRegistro
        Me.BEditarRegistro.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BEditarRegistro.ImageOptions.SvgImage = My.Resources.Resources.edit
        Me.BEditarRegistro.Location = New System.Drawing.Point(367, 8)
        Me.BEditarRegistro.Name = "BEditarRegistro"
        Me.BEditarRegistro.Size = New System.Drawing.Size(41, 37)
        Me.BEditarRegistro.TabIndex = 5
        'BCerrar
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter3
        Me.BCerrar.Location = New System.Drawing.Point(852, 8)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(107, 37)
        Me.BCerrar.TabIndex = 4
        Me.BCerrar.Text = "(F11) Cerrar"
        'BCopiarId
        Me.BCopiarId.ImageOptions.Image = CType(resources.GetObject("BCopiarId.ImageOptions.Image"), System.Drawing.Image)
        Me.BCopiarId.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BCopiarId.Location = New System.Drawing.Point(247, 16)
        Me.BCopiarId.Name = "BCopiarId"
        Me.BCopiarId.Size = New System.Drawing.Size(29, 26)
        Me.BCopiarId.TabIndex = 3
        'TCodCorto
        Me.TCodCorto.Location = New System.Drawing.Point(278, 16)
        Me.TCodCorto.Name = "TCodCorto"
        Me.TCodCorto.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCodCorto.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCodCorto.Properties.Appearance.Options.UseBackColor = True
        Me.TCodCorto.Properties.Appearance.Options.UseFont = True
        Me.TCodCorto.Properties.ReadOnly = True
        Me.TCodCorto.Size = New System.Drawing.Size(79, 26)
        Me.TCodCorto.TabIndex = 2
        Me.TCodCorto.ToolTip = "Código corto"
        'TId
        Me.TId.Location = New System.Drawing.Point(46, 16)
        Me.TId.Name = "TId"
        Me.TId.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TId.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TId.Properties.Appearance.Options.UseBackColor = True
        Me.TId.Properties.Appearance.Options.UseFont = True
        Me.TId.Properties.ReadOnly = True
        Me.TId.Size = New System.Drawing.Size(199, 26)
        Me.TId.TabIndex = 1
        'LId
        Me.LId.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LId.Appearance.Options.UseFont = True
        Me.LId.Location = New System.Drawing.Point(15, 19)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(17, 19)
        Me.LId.TabIndex = 0
        Me.LId.Text = "ID"
        'PanelControl1
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(4, 91)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(969, 11)
        Me.PanelControl1.TabIndex = 1
        'TFamilia
        Me.TFamilia.Location = New System.Drawing.Point(82, 13)
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFamilia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFamilia.Properties.Appearance.Options.UseBackColor = True
        Me.TFamilia.Properties.Appearance.Options.UseFont = True
        Me.TFamilia.Properties.ReadOnly = True
        Me.TFamilia.Size = New System.Drawing.Size(93, 26)
        Me.TFamilia.TabIndex = 5
        'LFamilia
        Me.LFamilia.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LFamilia.Appearance.Options.UseFont = True
        Me.LFamilia.Location = New System.Drawing.Point(14, 16)
        Me.LFamilia.Name = "LFamilia"
        Me.LFamilia.Size = New System.Drawing.Size(50, 19)
        Me.LFamilia.TabIndex = 4
        Me.LFamilia.Text = "Familia"
        'XtraTabC
        Me.XtraTabC.AppearancePage.Header.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.XtraTabC.AppearancePage.Header.Options.UseFont = True
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(4, 102)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageDatos
        Me.XtraTabC.Size = New System.Drawing.Size(969, 652)
        Me.XtraTabC.TabIndex = 2
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageDatos, Me.XtraTabPageOtrosDatos, Me.XtraTabPageLog})
        'XtraTabPageDatos
        Me.XtraTabPageDatos.Controls.Add(Me.StrVisor1)
        Me.XtraTabPageDatos.Controls.Add(Me.PanelControl2)
        Me.XtraTabPageDatos.Name = "XtraTabPageDatos"
        Me.XtraTabPageDatos.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageDatos.Size = New System.Drawing.Size(967, 621)
        Me.XtraTabPageDatos.Text = "Datos principales"
        'StrVisor1
        Me.StrVisor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StrVisor1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StrVisor1.Location = New System.Drawing.Point(4, 313)
        Me.StrVisor1.Logistica = Nothing
        Me.StrVisor1.MinimumSize = New System.Drawing.Size(849, 272)
        Me.StrVisor1.Name = "StrVisor1"
        Me.StrVisor1.NumeroCajas = 1
        Me.StrVisor1.PesoBrutoVisor = New Decimal(New Integer() {0, 0, 0, 0})
        Me.StrVisor1.PesoManual = False
        Me.StrVisor1.Size = New System.Drawing.Size(959, 304)
        Me.StrVisor1.TabIndex = 3
        Me.StrVisor1.TipoCaja = ""
        Me.StrVisor1.TipoPalet = ""
        'PanelControl2
        Me.PanelControl2.Controls.Add(Me.TFechaCongelacion)
        Me.PanelControl2.Controls.Add(Me.LFechaCongelacion)
        Me.PanelControl2.Controls.Add(Me.GrProduccion)
        Me.PanelControl2.Controls.Add(Me.TFechaProduccion)
        Me.PanelControl2.Controls.Add(Me.LFechaProduccion)
        Me.PanelControl2.Controls.Add(Me.TFechaUbicacion)
        Me.PanelControl2.Controls.Add(Me.LFechaUbicacion)
        Me.PanelControl2.Controls.Add(Me.GrTransformacion)
        Me.PanelControl2.Controls.Add(Me.GrExpedicion)
        Me.PanelControl2.Controls.Add(Me.GrRecepcion)
        Me.PanelControl2.Controls.Add(Me.TUbicacion)
        Me.PanelControl2.Controls.Add(Me.LUbicacion)
        Me.PanelControl2.Controls.Add(Me.TLoteDestino)
        Me.PanelControl2.Controls.Add(Me.LLoteDestino)
        Me.PanelControl2.Controls.Add(Me.TLoteOrigen)
        Me.PanelControl2.Controls.Add(Me.LabelControl5)
        Me.PanelControl2.Controls.Add(Me.BDestino)
        Me.PanelControl2.Controls.Add(Me.BOrigen)
        Me.PanelControl2.Controls.Add(Me.TDestino)
        Me.PanelControl2.Controls.Add(Me.LabelControl3)
        Me.PanelControl2.Controls.Add(Me.TOrigen)
        Me.PanelControl2.Controls.Add(Me.LabelControl4)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(4, 4)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(959, 283)
        Me.PanelControl2.TabIndex = 2
        'TFechaEnvasado
        Me.TFechaEnvasado.Location = New System.Drawing.Point(260, 29)
        Me.TFechaEnvasado.Name = "TFechaEnvasado"
        Me.TFechaEnvasado.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFechaEnvasado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaEnvasado.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaEnvasado.Properties.Appearance.Options.UseFont = True
        Me.TFechaEnvasado.Properties.ReadOnly = True
        Me.TFechaEnvasado.Size = New System.Drawing.Size(113, 26)
        Me.TFechaEnvasado.TabIndex = 22
        Me.TFechaEnvasado.ToolTip = "Fecha de envasado"
        'TFechaProduccion
        Me.TFechaProduccion.Location = New System.Drawing.Point(166, 80)
        Me.TFechaProduccion.Name = "TFechaProduccion"
        Me.TFechaProduccion.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFechaProduccion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaProduccion.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaProduccion.Properties.Appearance.Options.UseFont = True
        Me.TFechaProduccion.Properties.ReadOnly = True
        Me.TFechaProduccion.Size = New System.Drawing.Size(139, 26)
        Me.TFechaProduccion.TabIndex = 20
        'LFechaProduccion
        Me.LFechaProduccion.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LFechaProduccion.Appearance.Options.UseFont = True
        Me.LFechaProduccion.Location = New System.Drawing.Point(62, 83)
        Me.LFechaProduccion.Name = "LFechaProduccion"
        Me.LFechaProduccion.Size = New System.Drawing.Size(96, 19)
        Me.LFechaProduccion.TabIndex = 19
        Me.LFechaProduccion.Text = "F. producción"
        'TFechaUbicacion
        Me.TFechaUbicacion.Location = New System.Drawing.Point(166, 210)
        Me.TFechaUbicacion.Name = "TFechaUbicacion"
        Me.TFechaUbicacion.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaUbicacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaUbicacion.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaUbicacion.Properties.Appearance.Options.UseFont = True
        Me.TFechaUbicacion.Properties.ReadOnly = True
        Me.TFechaUbicacion.Size = New System.Drawing.Size(139, 26)
        Me.TFechaUbicacion.TabIndex = 18
        Me.TFechaUbicacion.Visible = False
        'LFechaUbicacion
        Me.LFechaUbicacion.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LFechaUbicacion.Appearance.Options.UseFont = True
        Me.LFechaUbicacion.Location = New System.Drawing.Point(76, 213)
        Me.LFechaUbicacion.Name = "LFechaUbicacion"
        Me.LFechaUbicacion.Size = New System.Drawing.Size(84, 19)
        Me.LFechaUbicacion.TabIndex = 17
        Me.LFechaUbicacion.Text = "F. ubicación"
        Me.LFechaUbicacion.Visible = False
        'GrTransformacion
        Me.GrTransformacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTransformacion.Controls.Add(Me.LabelControl44)
        Me.GrTransformacion.Controls.Add(Me.TLote2Destino)
        Me.GrTransformacion.Controls.Add(Me.TLineaProdDestino)
        Me.GrTransformacion.Controls.Add(Me.LabelControl43)
        Me.GrTransformacion.Controls.Add(Me.TOtDestino)
        Me.GrTransformacion.Controls.Add(Me.LOtDestino)
        Me.GrTransformacion.Controls.Add(Me.TOpDestino)
        Me.GrTransformacion.Controls.Add(Me.LOpDestino)
        Me.GrTransformacion.Controls.Add(Me.TParteDestino)
        Me.GrTransformacion.Controls.Add(Me.LParteDestino)
        Me.GrTransformacion.Controls.Add(Me.TOperario)
        Me.GrTransformacion.Controls.Add(Me.LOperario)
        Me.GrTransformacion.Controls.Add(Me.TSerieDestino)
        Me.GrTransformacion.Controls.Add(Me.LabelControl21)
        Me.GrTransformacion.Controls.Add(Me.TImporteMP)
        Me.GrTransformacion.Controls.Add(Me.LImporteMP)
        Me.GrTransformacion.Controls.Add(Me.TPrecioMP)
        Me.GrTransformacion.Controls.Add(Me.TLoteDes)
        Me.GrTransformacion.Controls.Add(Me.LabelControl22)
        Me.GrTransformacion.Controls.Add(Me.TFechaEntrada)
        Me.GrTransformacion.Controls.Add(Me.LabelControl23)
        Me.GrTransformacion.Location = New System.Drawing.Point(322, 145)
        Me.GrTransformacion.Name = "GrTransformacion"
        Me.GrTransformacion.Size = New System.Drawing.Size(631, 134)
        Me.GrTransformacion.TabIndex = 16
        Me.GrTransformacion.Text = "MATERIA PRIMA DE TRANSFORMACION"
        'TOtDestino
        Me.TOtDestino.Location = New System.Drawing.Point(324, 93)
        Me.TOtDestino.Name = "TOtDestino"
        Me.TOtDestino.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TOtDestino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TOtDestino.Properties.Appearance.Options.UseBackColor = True
        Me.TOtDestino.Properties.Appearance.Options.UseFont = True
        Me.TOtDestino.Properties.ReadOnly = True
        Me.TOtDestino.Size = New System.Drawing.Size(107, 26)
        Me.TOtDestino.TabIndex = 30
        'LOtDestino
        Me.LOtDestino.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LOtDestino.Appearance.Options.UseFont = True
        Me.LOtDestino.Location = New System.Drawing.Point(276, 96)
        Me.LOtDestino.Name = "LOtDestino"
        Me.LOtDestino.Size = New System.Drawing.Size(32, 19)
        Me.LOtDestino.TabIndex = 29
        Me.LOtDestino.Text = "O.T."
        'TOpDestino
        Me.TOpDestino.Location = New System.Drawing.Point(146, 93)
        Me.TOpDestino.Name = "TOpDestino"
        Me.TOpDestino.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TOpDestino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TOpDestino.Properties.Appearance.Options.UseBackColor = True
        Me.TOpDestino.Properties.Appearance.Options.UseFont = True
        Me.TOpDestino.Properties.ReadOnly = True
        Me.TOpDestino.Size = New System.Drawing.Size(107, 26)
        Me.TOpDestino.TabIndex = 28
        'LOpDestino
        Me.LOpDestino.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LOpDestino.Appearance.Options.UseFont = True
        Me.LOpDestino.Location = New System.Drawing.Point(5, 96)
        Me.LOpDestino.Name = "LOpDestino"
        Me.LOpDestino.Size = New System.Drawing.Size(92, 19)
        Me.LOpDestino.TabIndex = 27
        Me.LOpDestino.Text = "Parte destino"
        'TParteDestino
        Me.TParteDestino.Location = New System.Drawing.Point(146, 93)
        Me.TParteDestino.Name = "TParteDestino"
        Me.TParteDestino.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TParteDestino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TParteDestino.Properties.Appearance.Options.UseBackColor = True
        Me.TParteDestino.Properties.Appearance.Options.UseFont = True
        Me.TParteDestino.Properties.ReadOnly = True
        Me.TParteDestino.Size = New System.Drawing.Size(107, 26)
        Me.TParteDestino.TabIndex = 26
        'LParteDestino
        Me.LParteDestino.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LParteDestino.Appearance.Options.UseFont = True
        Me.LParteDestino.Location = New System.Drawing.Point(5, 96)
        Me.LParteDestino.Name = "LParteDestino"
        Me.LParteDestino.Size = New System.Drawing.Size(92, 19)
        Me.LParteDestino.TabIndex = 25
        Me.LParteDestino.Text = "Parte destino"
        'TOperario
        Me.TOperario.Location = New System.Drawing.Point(325, 29)
        Me.TOperario.Name = "TOperario"
        Me.TOperario.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TOperario.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TOperario.Properties.Appearance.Options.UseBackColor = True
        Me.TOperario.Properties.Appearance.Options.UseFont = True
        Me.TOperario.Properties.ReadOnly = True
        Me.TOperario.Size = New System.Drawing.Size(69, 26)
        Me.TOperario.TabIndex = 24
        'LOperario
        Me.LOperario.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LOperario.Appearance.Options.UseFont = True
        Me.LOperario.Location = New System.Drawing.Point(259, 32)
        Me.LOperario.Name = "LOperario"
        Me.LOperario.Size = New System.Drawing.Size(62, 19)
        Me.LOperario.TabIndex = 23
        Me.LOperario.Text = "Operario"
        'TSerieDestino
        Me.TSerieDestino.Location = New System.Drawing.Point(503, 61)
        Me.TSerieDestino.Name = "TSerieDestino"
        Me.TSerieDestino.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TSerieDestino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TSerieDestino.Properties.Appearance.Options.UseBackColor = True
        Me.TSerieDestino.Properties.Appearance.Options.UseFont = True
        Me.TSerieDestino.Properties.ReadOnly = True
        Me.TSerieDestino.Size = New System.Drawing.Size(59, 26)
        Me.TSerieDestino.TabIndex = 22
        'LabelControl21
        Me.LabelControl21.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl21.Appearance.Options.UseFont = True
        Me.LabelControl21.Location = New System.Drawing.Point(454, 64)
        Me.LabelControl21.Name = "LabelControl21"
        Me.LabelControl21.Size = New System.Drawing.Size(35, 19)
        Me.LabelControl21.TabIndex = 21
        Me.LabelControl21.Text = "Serie"
        'TImporteMP
        Me.TImporteMP.Location = New System.Drawing.Point(527, 29)
        Me.TImporteMP.Name = "TImporteMP"
        Me.TImporteMP.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TImporteMP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TImporteMP.Properties.Appearance.Options.UseBackColor = True
        Me.TImporteMP.Properties.Appearance.Options.UseFont = True
        Me.TImporteMP.Properties.ReadOnly = True
        Me.TImporteMP.Size = New System.Drawing.Size(99, 26)
        Me.TImporteMP.TabIndex = 20
        'LImporteMP
        Me.LImporteMP.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LImporteMP.Appearance.Options.UseFont = True
        Me.LImporteMP.Location = New System.Drawing.Point(399, 32)
        Me.LImporteMP.Name = "LImporteMP"
        Me.LImporteMP.Size = New System.Drawing.Size(63, 19)
        Me.LImporteMP.TabIndex = 19
        Me.LImporteMP.Text = "Valor MP"
        'TPrecioMP
        Me.TPrecioMP.Location = New System.Drawing.Point(466, 29)
        Me.TPrecioMP.Name = "TPrecioMP"
        Me.TPrecioMP.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPrecioMP.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPrecioMP.Properties.Appearance.Options.UseBackColor = True
        Me.TPrecioMP.Properties.Appearance.Options.UseFont = True
        Me.TPrecioMP.Properties.ReadOnly = True
        Me.TPrecioMP.Size = New System.Drawing.Size(55, 26)
        Me.TPrecioMP.TabIndex = 18
        'TLoteDes
        Me.TLoteDes.Location = New System.Drawing.Point(146, 61)
        Me.TLoteDes.Name = "TLoteDes"
        Me.TLoteDes.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLoteDes.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TLoteDes.Properties.Appearance.Options.UseBackColor = True
        Me.TLoteDes.Properties.Appearance.Options.UseFont = True
        Me.TLoteDes.Properties.ReadOnly = True
        Me.TLoteDes.Size = New System.Drawing.Size(107, 26)
        Me.TLoteDes.TabIndex = 13
        'LabelControl22
        Me.LabelControl22.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl22.Appearance.Options.UseFont = True
        Me.LabelControl22.Location = New System.Drawing.Point(5, 64)
        Me.LabelControl22.Name = "LabelControl22"
        Me.LabelControl22.Size = New System.Drawing.Size(86, 19)
        Me.LabelControl22.TabIndex = 12
        Me.LabelControl22.Text = "Lote destino"
        'TFechaEntrada
        Me.TFechaEntrada.Location = New System.Drawing.Point(146, 29)
        Me.TFechaEntrada.Name = "TFechaEntrada"
        Me.TFechaEntrada.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFechaEntrada.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaEntrada.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaEntrada.Properties.Appearance.Options.UseFont = True
        Me.TFechaEntrada.Properties.ReadOnly = True
        Me.TFechaEntrada.Size = New System.Drawing.Size(107, 26)
        Me.TFechaEntrada.TabIndex = 11
        'LabelControl23
        Me.LabelControl23.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl23.Appearance.Options.UseFont = True
        Me.LabelControl23.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl23.Name = "LabelControl23"
        Me.LabelControl23.Size = New System.Drawing.Size(124, 19)
        Me.LabelControl23.TabIndex = 10
        Me.LabelControl23.Text = "F. transformación"
        'GrExpedicion
        Me.GrExpedicion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrExpedicion.Controls.Add(Me.TAlbVLin)
        Me.GrExpedicion.Controls.Add(Me.TimporteVenta)
        Me.GrExpedicion.Controls.Add(Me.LImporteVenta)
        Me.GrExpedicion.Controls.Add(Me.TPrecioVenta)
        Me.GrExpedicion.Controls.Add(Me.LabelControl14)
        Me.GrExpedicion.Controls.Add(Me.TAlbV)
        Me.GrExpedicion.Controls.Add(Me.LabelControl1)
        Me.GrExpedicion.Controls.Add(Me.TNombreCliente)
        Me.GrExpedicion.Controls.Add(Me.TCliente)
        Me.GrExpedicion.Controls.Add(Me.LabelControl9)
        Me.GrExpedicion.Controls.Add(Me.TFechaVenta)
        Me.GrExpedicion.Controls.Add(Me.LabelControl10)
        Me.GrExpedicion.Location = New System.Drawing.Point(323, 149)
        Me.GrExpedicion.Name = "GrExpedicion"
        Me.GrExpedicion.Size = New System.Drawing.Size(631, 125)
        Me.GrExpedicion.TabIndex = 15
        Me.GrExpedicion.Text = "VENTA"
        'TAlbVLin
        Me.TAlbVLin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAlbVLin.Location = New System.Drawing.Point(577, 92)
        Me.TAlbVLin.Name = "TAlbVLin"
        Me.TAlbVLin.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TAlbVLin.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TAlbVLin.Properties.Appearance.Options.UseBackColor = True
        Me.TAlbVLin.Properties.Appearance.Options.UseFont = True
        Me.TAlbVLin.Properties.ReadOnly = True
        Me.TAlbVLin.Size = New System.Drawing.Size(49, 26)
        Me.TAlbVLin.TabIndex = 25
        'TimporteVenta
        Me.TimporteVenta.Location = New System.Drawing.Point(462, 29)
        Me.TimporteVenta.Name = "TimporteVenta"
        Me.TimporteVenta.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TimporteVenta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TimporteVenta.Properties.Appearance.Options.UseBackColor = True
        Me.TimporteVenta.Properties.Appearance.Options.UseFont = True
        Me.TimporteVenta.Properties.ReadOnly = True
        Me.TimporteVenta.Size = New System.Drawing.Size(99, 26)
        Me.TimporteVenta.TabIndex = 24
        'LImporteVenta
        Me.LImporteVenta.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LImporteVenta.Appearance.Options.UseFont = True
        Me.LImporteVenta.Location = New System.Drawing.Point(399, 32)
        Me.LImporteVenta.Name = "LImporteVenta"
        Me.LImporteVenta.Size = New System.Drawing.Size(57, 19)
        Me.LImporteVenta.TabIndex = 23
        Me.LImporteVenta.Text = "Importe"
        'TPrecioVenta
        Me.TPrecioVenta.Location = New System.Drawing.Point(324, 29)
        Me.TPrecioVenta.Name = "TPrecioVenta"
        Me.TPrecioVenta.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPrecioVenta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPrecioVenta.Properties.Appearance.Options.UseBackColor = True
        Me.TPrecioVenta.Properties.Appearance.Options.UseFont = True
        Me.TPrecioVenta.Properties.ReadOnly = True
        Me.TPrecioVenta.Size = New System.Drawing.Size(65, 26)
        Me.TPrecioVenta.TabIndex = 22
        'LabelControl14
        Me.LabelControl14.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl14.Appearance.Options.UseFont = True
        Me.LabelControl14.Location = New System.Drawing.Point(275, 32)
        Me.LabelControl14.Name = "LabelControl14"
        Me.LabelControl14.Size = New System.Drawing.Size(43, 19)
        Me.LabelControl14.TabIndex = 21
        Me.LabelControl14.Text = "Precio"
        'TAlbV
        Me.TAlbV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAlbV.Location = New System.Drawing.Point(92, 92)
        Me.TAlbV.Name = "TAlbV"
        Me.TAlbV.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TAlbV.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TAlbV.Properties.Appearance.Options.UseBackColor = True
        Me.TAlbV.Properties.Appearance.Options.UseFont = True
        Me.TAlbV.Properties.ReadOnly = True
        Me.TAlbV.Size = New System.Drawing.Size(479, 26)
        Me.TAlbV.TabIndex = 16
        'LabelControl1
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(5, 95)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(81, 19)
        Me.LabelControl1.TabIndex = 15
        Me.LabelControl1.Text = "Documento"
        'TNombreCliente
        Me.TNombreCliente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreCliente.Location = New System.Drawing.Point(185, 61)
        Me.TNombreCliente.Name = "TNombreCliente"
        Me.TNombreCliente.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNombreCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNombreCliente.Properties.Appearance.Options.UseBackColor = True
        Me.TNombreCliente.Properties.Appearance.Options.UseFont = True
        Me.TNombreCliente.Properties.ReadOnly = True
        Me.TNombreCliente.Size = New System.Drawing.Size(441, 26)
        Me.TNombreCliente.TabIndex = 14
        'TCliente
        Me.TCliente.Location = New System.Drawing.Point(92, 61)
        Me.TCliente.Name = "TCliente"
        Me.TCliente.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCliente.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCliente.Properties.Appearance.Options.UseBackColor = True
        Me.TCliente.Properties.Appearance.Options.UseFont = True
        Me.TCliente.Properties.ReadOnly = True
        Me.TCliente.Size = New System.Drawing.Size(87, 26)
        Me.TCliente.TabIndex = 13
        'LabelControl9
        Me.LabelControl9.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl9.Appearance.Options.UseFont = True
        Me.LabelControl9.Location = New System.Drawing.Point(5, 64)
        Me.LabelControl9.Name = "LabelControl9"
        Me.LabelControl9.Size = New System.Drawing.Size(48, 19)
        Me.LabelControl9.TabIndex = 12
        Me.LabelControl9.Text = "Cliente"
        'TFechaVenta
        Me.TFechaVenta.Location = New System.Drawing.Point(130, 29)
        Me.TFechaVenta.Name = "TFechaVenta"
        Me.TFechaVenta.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFechaVenta.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaVenta.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaVenta.Properties.Appearance.Options.UseFont = True
        Me.TFechaVenta.Properties.ReadOnly = True
        Me.TFechaVenta.Size = New System.Drawing.Size(130, 26)
        Me.TFechaVenta.TabIndex = 11
        'LabelControl10
        Me.LabelControl10.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl10.Appearance.Options.UseFont = True
        Me.LabelControl10.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl10.Name = "LabelControl10"
        Me.LabelControl10.Size = New System.Drawing.Size(120, 19)
        Me.LabelControl10.TabIndex = 10
        Me.LabelControl10.Text = "Fecha expedición"
        'GrRecepcion
        Me.GrRecepcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrRecepcion.Controls.Add(Me.TAlbCLin)
        Me.GrRecepcion.Controls.Add(Me.TImporteCompra)
        Me.GrRecepcion.Controls.Add(Me.LImporteCompra)
        Me.GrRecepcion.Controls.Add(Me.TPrecioCompra)
        Me.GrRecepcion.Controls.Add(Me.LabelControl11)
        Me.GrRecepcion.Controls.Add(Me.TAlbC)
        Me.GrRecepcion.Controls.Add(Me.LabelControl8)
        Me.GrRecepcion.Controls.Add(Me.TNombreProveedor)
        Me.GrRecepcion.Controls.Add(Me.TProveedor)
        Me.GrRecepcion.Controls.Add(Me.LabelControl7)
        Me.GrRecepcion.Controls.Add(Me.TFechaRecepcion)
        Me.GrRecepcion.Controls.Add(Me.LabelControl6)
        Me.GrRecepcion.Location = New System.Drawing.Point(323, 5)
        Me.GrRecepcion.Name = "GrRecepcion"
        Me.GrRecepcion.Size = New System.Drawing.Size(631, 125)
        Me.GrRecepcion.TabIndex = 14
        Me.GrRecepcion.Text = "COMPRA"
        'TAlbCLin
        Me.TAlbCLin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAlbCLin.Location = New System.Drawing.Point(577, 92)
        Me.TAlbCLin.Name = "TAlbCLin"
        Me.TAlbCLin.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TAlbCLin.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TAlbCLin.Properties.Appearance.Options.UseBackColor = True
        Me.TAlbCLin.Properties.Appearance.Options.UseFont = True
        Me.TAlbCLin.Properties.ReadOnly = True
        Me.TAlbCLin.Size = New System.Drawing.Size(49, 26)
        Me.TAlbCLin.TabIndex = 21
        'TImporteCompra
        Me.TImporteCompra.Location = New System.Drawing.Point(462, 29)
        Me.TImporteCompra.Name = "TImporteCompra"
        Me.TImporteCompra.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TImporteCompra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TImporteCompra.Properties.Appearance.Options.UseBackColor = True
        Me.TImporteCompra.Properties.Appearance.Options.UseFont = True
        Me.TImporteCompra.Properties.ReadOnly = True
        Me.TImporteCompra.Size = New System.Drawing.Size(99, 26)
        Me.TImporteCompra.TabIndex = 20
        'LImporteCompra
        Me.LImporteCompra.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LImporteCompra.Appearance.Options.UseFont = True
        Me.LImporteCompra.Location = New System.Drawing.Point(399, 32)
        Me.LImporteCompra.Name = "LImporteCompra"
        Me.LImporteCompra.Size = New System.Drawing.Size(57, 19)
        Me.LImporteCompra.TabIndex = 19
        Me.LImporteCompra.Text = "Importe"
        'TPrecioCompra
        Me.TPrecioCompra.Location = New System.Drawing.Point(324, 29)
        Me.TPrecioCompra.Name = "TPrecioCompra"
        Me.TPrecioCompra.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPrecioCompra.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPrecioCompra.Properties.Appearance.Options.UseBackColor = True
        Me.TPrecioCompra.Properties.Appearance.Options.UseFont = True
        Me.TPrecioCompra.Properties.ReadOnly = True
        Me.TPrecioCompra.Size = New System.Drawing.Size(65, 26)
        Me.TPrecioCompra.TabIndex = 18
        'LabelControl11
        Me.LabelControl11.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl11.Appearance.Options.UseFont = True
        Me.LabelControl11.Location = New System.Drawing.Point(275, 32)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(43, 19)
        Me.LabelControl11.TabIndex = 17
        Me.LabelControl11.Text = "Precio"
        'TAlbC
        Me.TAlbC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAlbC.Location = New System.Drawing.Point(92, 92)
        Me.TAlbC.Name = "TAlbC"
        Me.TAlbC.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TAlbC.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TAlbC.Properties.Appearance.Options.UseBackColor = True
        Me.TAlbC.Properties.Appearance.Options.UseFont = True
        Me.TAlbC.Properties.ReadOnly = True
        Me.TAlbC.Size = New System.Drawing.Size(479, 26)
        Me.TAlbC.TabIndex = 16
        'LabelControl8
        Me.LabelControl8.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl8.Appearance.Options.UseFont = True
        Me.LabelControl8.Location = New System.Drawing.Point(5, 95)
        Me.LabelControl8.Name = "LabelControl8"
        Me.LabelControl8.Size = New System.Drawing.Size(81, 19)
        Me.LabelControl8.TabIndex = 15
        Me.LabelControl8.Text = "Documento"
        'TNombreProveedor
        Me.TNombreProveedor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreProveedor.Location = New System.Drawing.Point(185, 61)
        Me.TNombreProveedor.Name = "TNombreProveedor"
        Me.TNombreProveedor.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNombreProveedor.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNombreProveedor.Properties.Appearance.Options.UseBackColor = True
        Me.TNombreProveedor.Properties.Appearance.Options.UseFont = True
        Me.TNombreProveedor.Properties.ReadOnly = True
        Me.TNombreProveedor.Size = New System.Drawing.Size(441, 26)
        Me.TNombreProveedor.TabIndex = 14
        'TProveedor
        Me.TProveedor.Location = New System.Drawing.Point(92, 61)
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TProveedor.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TProveedor.Properties.Appearance.Options.UseBackColor = True
        Me.TProveedor.Properties.Appearance.Options.UseFont = True
        Me.TProveedor.Properties.ReadOnly = True
        Me.TProveedor.Size = New System.Drawing.Size(87, 26)
        Me.TProveedor.TabIndex = 13
        'LabelControl7
        Me.LabelControl7.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl7.Appearance.Options.UseFont = True
        Me.LabelControl7.Location = New System.Drawing.Point(5, 64)
        Me.LabelControl7.Name = "LabelControl7"
        Me.LabelControl7.Size = New System.Drawing.Size(72, 19)
        Me.LabelControl7.TabIndex = 12
        Me.LabelControl7.Text = "Proveedor"
        'TFechaRecepcion
        Me.TFechaRecepcion.Location = New System.Drawing.Point(130, 29)
        Me.TFechaRecepcion.Name = "TFechaRecepcion"
        Me.TFechaRecepcion.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFechaRecepcion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaRecepcion.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaRecepcion.Properties.Appearance.Options.UseFont = True
        Me.TFechaRecepcion.Properties.ReadOnly = True
        Me.TFechaRecepcion.Size = New System.Drawing.Size(130, 26)
        Me.TFechaRecepcion.TabIndex = 11
        'LabelControl6
        Me.LabelControl6.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl6.Appearance.Options.UseFont = True
        Me.LabelControl6.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl6.Name = "LabelControl6"
        Me.LabelControl6.Size = New System.Drawing.Size(112, 19)
        Me.LabelControl6.TabIndex = 10
        Me.LabelControl6.Text = "Fecha recepcion"
        'TUbicacion
        Me.TUbicacion.Location = New System.Drawing.Point(166, 178)
        Me.TUbicacion.Name = "TUbicacion"
        Me.TUbicacion.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TUbicacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TUbicacion.Properties.Appearance.Options.UseBackColor = True
        Me.TUbicacion.Properties.Appearance.Options.UseFont = True
        Me.TUbicacion.Properties.ReadOnly = True
        Me.TUbicacion.Size = New System.Drawing.Size(139, 26)
        Me.TUbicacion.TabIndex = 13
        Me.TUbicacion.Visible = False
        'LUbicacion
        Me.LUbicacion.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LUbicacion.Appearance.Options.UseFont = True
        Me.LUbicacion.Location = New System.Drawing.Point(74, 178)
        Me.LUbicacion.Name = "LUbicacion"
        Me.LUbicacion.Size = New System.Drawing.Size(68, 19)
        Me.LUbicacion.TabIndex = 12
        Me.LUbicacion.Text = "Ubicación"
        Me.LUbicacion.Visible = False
        'TLoteDestino
        Me.TLoteDestino.Location = New System.Drawing.Point(166, 178)
        Me.TLoteDestino.Name = "TLoteDestino"
        Me.TLoteDestino.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLoteDestino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TLoteDestino.Properties.Appearance.Options.UseBackColor = True
        Me.TLoteDestino.Properties.Appearance.Options.UseFont = True
        Me.TLoteDestino.Properties.ReadOnly = True
        Me.TLoteDestino.Size = New System.Drawing.Size(139, 26)
        Me.TLoteDestino.TabIndex = 11
        Me.TLoteDestino.Visible = False
        'LLoteDestino
        Me.LLoteDestino.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLoteDestino.Appearance.Options.UseFont = True
        Me.LLoteDestino.Location = New System.Drawing.Point(74, 178)
        Me.LLoteDestino.Name = "LLoteDestino"
        Me.LLoteDestino.Size = New System.Drawing.Size(86, 19)
        Me.LLoteDestino.TabIndex = 10
        Me.LLoteDestino.Text = "Lote destino"
        Me.LLoteDestino.Visible = False
        'TLoteOrigen
        Me.TLoteOrigen.Location = New System.Drawing.Point(166, 48)
        Me.TLoteOrigen.Name = "TLoteOrigen"
        Me.TLoteOrigen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLoteOrigen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TLoteOrigen.Properties.Appearance.Options.UseBackColor = True
        Me.TLoteOrigen.Properties.Appearance.Options.UseFont = True
        Me.TLoteOrigen.Properties.ReadOnly = True
        Me.TLoteOrigen.Size = New System.Drawing.Size(139, 26)
        Me.TLoteOrigen.TabIndex = 9
        'LabelControl5
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(80, 51)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(80, 19)
        Me.LabelControl5.TabIndex = 8
        Me.LabelControl5.Text = "Lote origen"
        'BDestino
        Me.BDestino.Enabled = False
        Me.BDestino.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BDestino.ImageOptions.SvgImage = My.Resources.Resources.security_visibility
        Me.BDestino.Location = New System.Drawing.Point(216, 145)
        Me.BDestino.Name = "BDestino"
        Me.BDestino.Size = New System.Drawing.Size(44, 26)
        Me.BDestino.TabIndex = 7
        'BOrigen
        Me.BOrigen.Enabled = False
        Me.BOrigen.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BOrigen.ImageOptions.SvgImage = My.Resources.Resources.security_visibility
        Me.BOrigen.Location = New System.Drawing.Point(216, 16)
        Me.BOrigen.Name = "BOrigen"
        Me.BOrigen.Size = New System.Drawing.Size(44, 26)
        Me.BOrigen.TabIndex = 6
        'TDestino
        Me.TDestino.Location = New System.Drawing.Point(83, 145)
        Me.TDestino.Name = "TDestino"
        Me.TDestino.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TDestino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TDestino.Properties.Appearance.Options.UseBackColor = True
        Me.TDestino.Properties.Appearance.Options.UseFont = True
        Me.TDestino.Properties.ReadOnly = True
        Me.TDestino.Size = New System.Drawing.Size(127, 26)
        Me.TDestino.TabIndex = 4
        'LabelControl3
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(15, 148)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(53, 19)
        Me.LabelControl3.TabIndex = 3
        Me.LabelControl3.Text = "Destino"
        'TOrigen
        Me.TOrigen.Location = New System.Drawing.Point(83, 16)
        Me.TOrigen.Name = "TOrigen"
        Me.TOrigen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TOrigen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TOrigen.Properties.Appearance.Options.UseBackColor = True
        Me.TOrigen.Properties.Appearance.Options.UseFont = True
        Me.TOrigen.Properties.ReadOnly = True
        Me.TOrigen.Size = New System.Drawing.Size(127, 26)
        Me.TOrigen.TabIndex = 1
        'LabelControl4
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(15, 19)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(48, 19)
        Me.LabelControl4.TabIndex = 0
        Me.LabelControl4.Text = "Origen"
        'XtraTabPageOtrosDatos
        Me.XtraTabPageOtrosDatos.Controls.Add(Me.GroupControl2)
        Me.XtraTabPageOtrosDatos.Controls.Add(Me.GrDatosAdicionales)
        Me.XtraTabPageOtrosDatos.Controls.Add(Me.GrOrigen)
        Me.XtraTabPageOtrosDatos.Controls.Add(Me.GrMatanza)
        Me.XtraTabPageOtrosDatos.Controls.Add(Me.TNombreFamilia)
        Me.XtraTabPageOtrosDatos.Controls.Add(Me.TFamilia)
        Me.XtraTabPageOtrosDatos.Controls.Add(Me.LFamilia)
        Me.XtraTabPageOtrosDatos.Name = "XtraTabPageOtrosDatos"
        Me.XtraTabPageOtrosDatos.Size = New System.Drawing.Size(967, 621)
        Me.XtraTabPageOtrosDatos.Text = "Otros datos"
        'ChFinalizado
        Me.ChFinalizado.Location = New System.Drawing.Point(14, 112)
        Me.ChFinalizado.Name = "ChFinalizado"
        Me.ChFinalizado.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.ChFinalizado.Properties.Appearance.Options.UseFont = True
        Me.ChFinalizado.Properties.Caption = "Finalizado"
        Me.ChFinalizado.Properties.ReadOnly = True
        Me.ChFinalizado.Size = New System.Drawing.Size(116, 23)
        Me.ChFinalizado.TabIndex = 21
        'TMarca
        Me.TMarca.Location = New System.Drawing.Point(123, 66)
        Me.TMarca.Name = "TMarca"
        Me.TMarca.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TMarca.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TMarca.Properties.Appearance.Options.UseBackColor = True
        Me.TMarca.Properties.Appearance.Options.UseFont = True
        Me.TMarca.Properties.ReadOnly = True
        Me.TMarca.Size = New System.Drawing.Size(174, 26)
        Me.TMarca.TabIndex = 20
        'LabelControl31
        Me.LabelControl31.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl31.Appearance.Options.UseFont = True
        Me.LabelControl31.Location = New System.Drawing.Point(14, 69)
        Me.LabelControl31.Name = "LabelControl31"
        Me.LabelControl31.Size = New System.Drawing.Size(41, 19)
        Me.LabelControl31.TabIndex = 19
        Me.LabelControl31.Text = "Marca"
        'TIdInicial
        Me.TIdInicial.Location = New System.Drawing.Point(123, 34)
        Me.TIdInicial.Name = "TIdInicial"
        Me.TIdInicial.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TIdInicial.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TIdInicial.Properties.Appearance.Options.UseBackColor = True
        Me.TIdInicial.Properties.Appearance.Options.UseFont = True
        Me.TIdInicial.Properties.ReadOnly = True
        Me.TIdInicial.Size = New System.Drawing.Size(174, 26)
        Me.TIdInicial.TabIndex = 18
        'LabelControl28
        Me.LabelControl28.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl28.Appearance.Options.UseFont = True
        Me.LabelControl28.Location = New System.Drawing.Point(14, 37)
        Me.LabelControl28.Name = "LabelControl28"
        Me.LabelControl28.Size = New System.Drawing.Size(60, 19)
        Me.LabelControl28.TabIndex = 17
        Me.LabelControl28.Text = "Id inicial"
        'GrOrigen
        Me.GrOrigen.Controls.Add(Me.TFechaNacimiento)
        Me.GrOrigen.Controls.Add(Me.LabelControl24)
        Me.GrOrigen.Controls.Add(Me.TPaisOrigen)
        Me.GrOrigen.Controls.Add(Me.LabelControl25)
        Me.GrOrigen.Controls.Add(Me.TNrsDespiece)
        Me.GrOrigen.Controls.Add(Me.LabelControl27)
        Me.GrOrigen.Controls.Add(Me.TPaisDespiece)
        Me.GrOrigen.Controls.Add(Me.LabelControl29)
        Me.GrOrigen.Controls.Add(Me.TPaisCrianza)
        Me.GrOrigen.Controls.Add(Me.LabelControl30)
        Me.GrOrigen.Location = New System.Drawing.Point(14, 45)
        Me.GrOrigen.Name = "GrOrigen"
        Me.GrOrigen.Size = New System.Drawing.Size(576, 139)
        Me.GrOrigen.TabIndex = 16
        Me.GrOrigen.Text = "ORIGEN"
        'TFechaNacimiento
        Me.TFechaNacimiento.Location = New System.Drawing.Point(430, 34)
        Me.TFechaNacimiento.Name = "TFechaNacimiento"
        Me.TFechaNacimiento.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFechaNacimiento.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaNacimiento.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaNacimiento.Properties.Appearance.Options.UseFont = True
        Me.TFechaNacimiento.Properties.ReadOnly = True
        Me.TFechaNacimiento.Size = New System.Drawing.Size(130, 26)
        Me.TFechaNacimiento.TabIndex = 29
        'LabelControl24
        Me.LabelControl24.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl24.Appearance.Options.UseFont = True
        Me.LabelControl24.Location = New System.Drawing.Point(300, 37)
        Me.LabelControl24.Name = "LabelControl24"
        Me.LabelControl24.Size = New System.Drawing.Size(122, 19)
        Me.LabelControl24.TabIndex = 28
        Me.LabelControl24.Text = "Fecha nacimiento"
        'TPaisOrigen
        Me.TPaisOrigen.Location = New System.Drawing.Point(130, 34)
        Me.TPaisOrigen.Name = "TPaisOrigen"
        Me.TPaisOrigen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPaisOrigen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPaisOrigen.Properties.Appearance.Options.UseBackColor = True
        Me.TPaisOrigen.Properties.Appearance.Options.UseFont = True
        Me.TPaisOrigen.Properties.ReadOnly = True
        Me.TPaisOrigen.Size = New System.Drawing.Size(130, 26)
        Me.TPaisOrigen.TabIndex = 27
        'LabelControl25
        Me.LabelControl25.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl25.Appearance.Options.UseFont = True
        Me.LabelControl25.Location = New System.Drawing.Point(5, 37)
        Me.LabelControl25.Name = "LabelControl25"
        Me.LabelControl25.Size = New System.Drawing.Size(78, 19)
        Me.LabelControl25.TabIndex = 26
        Me.LabelControl25.Text = "Pais origen"
        'TNrsDespiece
        Me.TNrsDespiece.Location = New System.Drawing.Point(430, 98)
        Me.TNrsDespiece.Name = "TNrsDespiece"
        Me.TNrsDespiece.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNrsDespiece.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNrsDespiece.Properties.Appearance.Options.UseBackColor = True
        Me.TNrsDespiece.Properties.Appearance.Options.UseFont = True
        Me.TNrsDespiece.Properties.ReadOnly = True
        Me.TNrsDespiece.Size = New System.Drawing.Size(130, 26)
        Me.TNrsDespiece.TabIndex = 23
        'LabelControl27
        Me.LabelControl27.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl27.Appearance.Options.UseFont = True
        Me.LabelControl27.Location = New System.Drawing.Point(300, 101)
        Me.LabelControl27.Name = "LabelControl27"
        Me.LabelControl27.Size = New System.Drawing.Size(95, 19)
        Me.LabelControl27.TabIndex = 22
        Me.LabelControl27.Text = "NRS despìece"
        'TPaisDespiece
        Me.TPaisDespiece.Location = New System.Drawing.Point(130, 98)
        Me.TPaisDespiece.Name = "TPaisDespiece"
        Me.TPaisDespiece.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPaisDespiece.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPaisDespiece.Properties.Appearance.Options.UseBackColor = True
        Me.TPaisDespiece.Properties.Appearance.Options.UseFont = True
        Me.TPaisDespiece.Properties.ReadOnly = True
        Me.TPaisDespiece.Size = New System.Drawing.Size(131, 26)
        Me.TPaisDespiece.TabIndex = 13
        'LabelControl29
        Me.LabelControl29.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl29.Appearance.Options.UseFont = True
        Me.LabelControl29.Location = New System.Drawing.Point(5, 101)
        Me.LabelControl29.Name = "LabelControl29"
        Me.LabelControl29.Size = New System.Drawing.Size(93, 19)
        Me.LabelControl29.TabIndex = 12
        Me.LabelControl29.Text = "Pais despiece"
        'TPaisCrianza
        Me.TPaisCrianza.Location = New System.Drawing.Point(130, 66)
        Me.TPaisCrianza.Name = "TPaisCrianza"
        Me.TPaisCrianza.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPaisCrianza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPaisCrianza.Properties.Appearance.Options.UseBackColor = True
        Me.TPaisCrianza.Properties.Appearance.Options.UseFont = True
        Me.TPaisCrianza.Properties.ReadOnly = True
        Me.TPaisCrianza.Size = New System.Drawing.Size(130, 26)
        Me.TPaisCrianza.TabIndex = 11
        'LabelControl30
        Me.LabelControl30.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl30.Appearance.Options.UseFont = True
        Me.LabelControl30.Location = New System.Drawing.Point(5, 69)
        Me.LabelControl30.Name = "LabelControl30"
        Me.LabelControl30.Size = New System.Drawing.Size(82, 19)
        Me.LabelControl30.TabIndex = 10
        Me.LabelControl30.Text = "Pais crianza"
        'GrMatanza
        Me.GrMatanza.Controls.Add(Me.TSexo)
        Me.GrMatanza.Controls.Add(Me.LabelControl26)
        Me.GrMatanza.Controls.Add(Me.TNrsMatanza)
        Me.GrMatanza.Controls.Add(Me.LabelControl13)
        Me.GrMatanza.Controls.Add(Me.TPaisMatanza)
        Me.GrMatanza.Controls.Add(Me.LabelControl17)
        Me.GrMatanza.Controls.Add(Me.TCrotalPropio)
        Me.GrMatanza.Controls.Add(Me.LabelControl12)
        Me.GrMatanza.Controls.Add(Me.TClasificacion)
        Me.GrMatanza.Controls.Add(Me.LabelControl15)
        Me.GrMatanza.Controls.Add(Me.TOrdenMatanza)
        Me.GrMatanza.Controls.Add(Me.LabelControl16)
        Me.GrMatanza.Controls.Add(Me.TCrotal)
        Me.GrMatanza.Controls.Add(Me.LabelControl18)
        Me.GrMatanza.Controls.Add(Me.TFechaMatanza)
        Me.GrMatanza.Controls.Add(Me.LabelControl19)
        Me.GrMatanza.Location = New System.Drawing.Point(14, 190)
        Me.GrMatanza.Name = "GrMatanza"
        Me.GrMatanza.Size = New System.Drawing.Size(576, 170)
        Me.GrMatanza.TabIndex = 15
        Me.GrMatanza.Text = "SACRIFICIO"
        'TSexo
        Me.TSexo.Location = New System.Drawing.Point(430, 130)
        Me.TSexo.Name = "TSexo"
        Me.TSexo.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TSexo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TSexo.Properties.Appearance.Options.UseBackColor = True
        Me.TSexo.Properties.Appearance.Options.UseFont = True
        Me.TSexo.Properties.ReadOnly = True
        Me.TSexo.Size = New System.Drawing.Size(130, 26)
        Me.TSexo.TabIndex = 31
        'LabelControl26
        Me.LabelControl26.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl26.Appearance.Options.UseFont = True
        Me.LabelControl26.Location = New System.Drawing.Point(300, 133)
        Me.LabelControl26.Name = "LabelControl26"
        Me.LabelControl26.Size = New System.Drawing.Size(34, 19)
        Me.LabelControl26.TabIndex = 30
        Me.LabelControl26.Text = "Sexo"
        'TNrsMatanza
        Me.TNrsMatanza.Location = New System.Drawing.Point(430, 34)
        Me.TNrsMatanza.Name = "TNrsMatanza"
        Me.TNrsMatanza.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNrsMatanza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNrsMatanza.Properties.Appearance.Options.UseBackColor = True
        Me.TNrsMatanza.Properties.Appearance.Options.UseFont = True
        Me.TNrsMatanza.Properties.ReadOnly = True
        Me.TNrsMatanza.Size = New System.Drawing.Size(130, 26)
        Me.TNrsMatanza.TabIndex = 29
        'LabelControl13
        Me.LabelControl13.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl13.Appearance.Options.UseFont = True
        Me.LabelControl13.Location = New System.Drawing.Point(300, 37)
        Me.LabelControl13.Name = "LabelControl13"
        Me.LabelControl13.Size = New System.Drawing.Size(98, 19)
        Me.LabelControl13.TabIndex = 28
        Me.LabelControl13.Text = "NRS Sacrificio"
        'TPaisMatanza
        Me.TPaisMatanza.Location = New System.Drawing.Point(130, 34)
        Me.TPaisMatanza.Name = "TPaisMatanza"
        Me.TPaisMatanza.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPaisMatanza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPaisMatanza.Properties.Appearance.Options.UseBackColor = True
        Me.TPaisMatanza.Properties.Appearance.Options.UseFont = True
        Me.TPaisMatanza.Properties.ReadOnly = True
        Me.TPaisMatanza.Size = New System.Drawing.Size(130, 26)
        Me.TPaisMatanza.TabIndex = 27
        'LabelControl17
        Me.LabelControl17.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl17.Appearance.Options.UseFont = True
        Me.LabelControl17.Location = New System.Drawing.Point(5, 37)
        Me.LabelControl17.Name = "LabelControl17"
        Me.LabelControl17.Size = New System.Drawing.Size(94, 19)
        Me.LabelControl17.TabIndex = 26
        Me.LabelControl17.Text = "Pais sacrificio"
        'TCrotalPropio
        Me.TCrotalPropio.Location = New System.Drawing.Point(130, 130)
        Me.TCrotalPropio.Name = "TCrotalPropio"
        Me.TCrotalPropio.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCrotalPropio.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCrotalPropio.Properties.Appearance.Options.UseBackColor = True
        Me.TCrotalPropio.Properties.Appearance.Options.UseFont = True
        Me.TCrotalPropio.Properties.ReadOnly = True
        Me.TCrotalPropio.Size = New System.Drawing.Size(131, 26)
        Me.TCrotalPropio.TabIndex = 25
        'LabelControl12
        Me.LabelControl12.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl12.Appearance.Options.UseFont = True
        Me.LabelControl12.Location = New System.Drawing.Point(5, 133)
        Me.LabelControl12.Name = "LabelControl12"
        Me.LabelControl12.Size = New System.Drawing.Size(93, 19)
        Me.LabelControl12.TabIndex = 24
        Me.LabelControl12.Text = "Crotal propio"
        'TClasificacion
        Me.TClasificacion.Location = New System.Drawing.Point(430, 98)
        Me.TClasificacion.Name = "TClasificacion"
        Me.TClasificacion.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TClasificacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TClasificacion.Properties.Appearance.Options.UseBackColor = True
        Me.TClasificacion.Properties.Appearance.Options.UseFont = True
        Me.TClasificacion.Properties.ReadOnly = True
        Me.TClasificacion.Size = New System.Drawing.Size(130, 26)
        Me.TClasificacion.TabIndex = 23
        'LabelControl15
        Me.LabelControl15.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl15.Appearance.Options.UseFont = True
        Me.LabelControl15.Location = New System.Drawing.Point(300, 101)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(86, 19)
        Me.LabelControl15.TabIndex = 22
        Me.LabelControl15.Text = "Clasificación"
        'TOrdenMatanza
        Me.TOrdenMatanza.Location = New System.Drawing.Point(430, 66)
        Me.TOrdenMatanza.Name = "TOrdenMatanza"
        Me.TOrdenMatanza.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TOrdenMatanza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TOrdenMatanza.Properties.Appearance.Options.UseBackColor = True
        Me.TOrdenMatanza.Properties.Appearance.Options.UseFont = True
        Me.TOrdenMatanza.Properties.ReadOnly = True
        Me.TOrdenMatanza.Size = New System.Drawing.Size(130, 26)
        Me.TOrdenMatanza.TabIndex = 18
        'LabelControl16
        Me.LabelControl16.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl16.Appearance.Options.UseFont = True
        Me.LabelControl16.Location = New System.Drawing.Point(300, 69)
        Me.LabelControl16.Name = "LabelControl16"
        Me.LabelControl16.Size = New System.Drawing.Size(85, 19)
        Me.LabelControl16.TabIndex = 17
        Me.LabelControl16.Text = "Nº sacrificio"
        'TCrotal
        Me.TCrotal.Location = New System.Drawing.Point(130, 98)
        Me.TCrotal.Name = "TCrotal"
        Me.TCrotal.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCrotal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCrotal.Properties.Appearance.Options.UseBackColor = True
        Me.TCrotal.Properties.Appearance.Options.UseFont = True
        Me.TCrotal.Properties.ReadOnly = True
        Me.TCrotal.Size = New System.Drawing.Size(131, 26)
        Me.TCrotal.TabIndex = 13
        'LabelControl18
        Me.LabelControl18.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl18.Appearance.Options.UseFont = True
        Me.LabelControl18.Location = New System.Drawing.Point(5, 101)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(42, 19)
        Me.LabelControl18.TabIndex = 12
        Me.LabelControl18.Text = "Crotal"
        'TFechaMatanza
        Me.TFechaMatanza.Location = New System.Drawing.Point(130, 66)
        Me.TFechaMatanza.Name = "TFechaMatanza"
        Me.TFechaMatanza.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFechaMatanza.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaMatanza.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaMatanza.Properties.Appearance.Options.UseFont = True
        Me.TFechaMatanza.Properties.ReadOnly = True
        Me.TFechaMatanza.Size = New System.Drawing.Size(130, 26)
        Me.TFechaMatanza.TabIndex = 11
        'LabelControl19
        Me.LabelControl19.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl19.Appearance.Options.UseFont = True
        Me.LabelControl19.Location = New System.Drawing.Point(5, 69)
        Me.LabelControl19.Name = "LabelControl19"
        Me.LabelControl19.Size = New System.Drawing.Size(106, 19)
        Me.LabelControl19.TabIndex = 10
        Me.LabelControl19.Text = "Fecha sacrificio"
        'TNombreFamilia
        Me.TNombreFamilia.Location = New System.Drawing.Point(182, 13)
        Me.TNombreFamilia.Name = "TNombreFamilia"
        Me.TNombreFamilia.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNombreFamilia.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNombreFamilia.Properties.Appearance.Options.UseBackColor = True
        Me.TNombreFamilia.Properties.Appearance.Options.UseFont = True
        Me.TNombreFamilia.Properties.ReadOnly = True
        Me.TNombreFamilia.Size = New System.Drawing.Size(408, 26)
        Me.TNombreFamilia.TabIndex = 6
        'XtraTabPageLog
        Me.XtraTabPageLog.Controls.Add(Me.TUsuarioCrea)
        Me.XtraTabPageLog.Controls.Add(Me.LabelControl33)
        Me.XtraTabPageLog.Controls.Add(Me.TFechaCreacion)
        Me.XtraTabPageLog.Controls.Add(Me.LFechaCreacion)
        Me.XtraTabPageLog.Name = "XtraTabPageLog"
        Me.XtraTabPageLog.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageLog.Size = New System.Drawing.Size(967, 621)
        Me.XtraTabPageLog.Text = "Log"
        'GrProduccion
        Me.GrProduccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrProduccion.Controls.Add(Me.LLote2Origen)
        Me.GrProduccion.Controls.Add(Me.TLineaProdOrigen)
        Me.GrProduccion.Controls.Add(Me.LabelControl42)
        Me.GrProduccion.Controls.Add(Me.TLote2Origen)
        Me.GrProduccion.Controls.Add(Me.TFechaEnvasado)
        Me.GrProduccion.Controls.Add(Me.TOtOrigen)
        Me.GrProduccion.Controls.Add(Me.LOtOrigen)
        Me.GrProduccion.Controls.Add(Me.TParteOrigen)
        Me.GrProduccion.Controls.Add(Me.LParteOrigen)
        Me.GrProduccion.Controls.Add(Me.TOpOrigen)
        Me.GrProduccion.Controls.Add(Me.LOpOrigen)
        Me.GrProduccion.Controls.Add(Me.TSerieOrigen)
        Me.GrProduccion.Controls.Add(Me.LabelControl37)
        Me.GrProduccion.Controls.Add(Me.TImportePT)
        Me.GrProduccion.Controls.Add(Me.LImportePT)
        Me.GrProduccion.Controls.Add(Me.TPrecioPT)
        Me.GrProduccion.Controls.Add(Me.TLoteOri)
        Me.GrProduccion.Controls.Add(Me.LabelControl40)
        Me.GrProduccion.Controls.Add(Me.TFechaProd)
        Me.GrProduccion.Controls.Add(Me.LabelControl41)
        Me.GrProduccion.Location = New System.Drawing.Point(322, 5)
        Me.GrProduccion.Name = "GrProduccion"
        Me.GrProduccion.Size = New System.Drawing.Size(631, 134)
        Me.GrProduccion.TabIndex = 23
        Me.GrProduccion.Text = "PRODUCTO TERMINADO"
        'TOtOrigen
        Me.TOtOrigen.Location = New System.Drawing.Point(324, 94)
        Me.TOtOrigen.Name = "TOtOrigen"
        Me.TOtOrigen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TOtOrigen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TOtOrigen.Properties.Appearance.Options.UseBackColor = True
        Me.TOtOrigen.Properties.Appearance.Options.UseFont = True
        Me.TOtOrigen.Properties.ReadOnly = True
        Me.TOtOrigen.Size = New System.Drawing.Size(107, 26)
        Me.TOtOrigen.TabIndex = 30
        'LOtOrigen
        Me.LOtOrigen.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LOtOrigen.Appearance.Options.UseFont = True
        Me.LOtOrigen.Location = New System.Drawing.Point(276, 96)
        Me.LOtOrigen.Name = "LOtOrigen"
        Me.LOtOrigen.Size = New System.Drawing.Size(32, 19)
        Me.LOtOrigen.TabIndex = 29
        Me.LOtOrigen.Text = "O.T."
        'TParteOrigen
        Me.TParteOrigen.Location = New System.Drawing.Point(146, 93)
        Me.TParteOrigen.Name = "TParteOrigen"
        Me.TParteOrigen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TParteOrigen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TParteOrigen.Properties.Appearance.Options.UseBackColor = True
        Me.TParteOrigen.Properties.Appearance.Options.UseFont = True
        Me.TParteOrigen.Properties.ReadOnly = True
        Me.TParteOrigen.Size = New System.Drawing.Size(107, 26)
        Me.TParteOrigen.TabIndex = 28
        'LParteOrigen
        Me.LParteOrigen.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LParteOrigen.Appearance.Options.UseFont = True
        Me.LParteOrigen.Location = New System.Drawing.Point(6, 95)
        Me.LParteOrigen.Name = "LParteOrigen"
        Me.LParteOrigen.Size = New System.Drawing.Size(86, 19)
        Me.LParteOrigen.TabIndex = 27
        Me.LParteOrigen.Text = "Parte origen"
        'TOpOrigen
        Me.TOpOrigen.Location = New System.Drawing.Point(146, 93)
        Me.TOpOrigen.Name = "TOpOrigen"
        Me.TOpOrigen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TOpOrigen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TOpOrigen.Properties.Appearance.Options.UseBackColor = True
        Me.TOpOrigen.Properties.Appearance.Options.UseFont = True
        Me.TOpOrigen.Properties.ReadOnly = True
        Me.TOpOrigen.Size = New System.Drawing.Size(107, 26)
        Me.TOpOrigen.TabIndex = 26
        'LOpOrigen
        Me.LOpOrigen.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LOpOrigen.Appearance.Options.UseFont = True
        Me.LOpOrigen.Location = New System.Drawing.Point(5, 96)
        Me.LOpOrigen.Name = "LOpOrigen"
        Me.LOpOrigen.Size = New System.Drawing.Size(81, 19)
        Me.LOpOrigen.TabIndex = 25
        Me.LOpOrigen.Text = "O.P. origen"
        'TSerieOrigen
        Me.TSerieOrigen.Location = New System.Drawing.Point(489, 61)
        Me.TSerieOrigen.Name = "TSerieOrigen"
        Me.TSerieOrigen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TSerieOrigen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TSerieOrigen.Properties.Appearance.Options.UseBackColor = True
        Me.TSerieOrigen.Properties.Appearance.Options.UseFont = True
        Me.TSerieOrigen.Properties.ReadOnly = True
        Me.TSerieOrigen.Size = New System.Drawing.Size(59, 26)
        Me.TSerieOrigen.TabIndex = 22
        'LabelControl37
        Me.LabelControl37.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl37.Appearance.Options.UseFont = True
        Me.LabelControl37.Location = New System.Drawing.Point(446, 64)
        Me.LabelControl37.Name = "LabelControl37"
        Me.LabelControl37.Size = New System.Drawing.Size(35, 19)
        Me.LabelControl37.TabIndex = 21
        Me.LabelControl37.Text = "Serie"
        'TImportePT
        Me.TImportePT.Location = New System.Drawing.Point(527, 29)
        Me.TImportePT.Name = "TImportePT"
        Me.TImportePT.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TImportePT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TImportePT.Properties.Appearance.Options.UseBackColor = True
        Me.TImportePT.Properties.Appearance.Options.UseFont = True
        Me.TImportePT.Properties.ReadOnly = True
        Me.TImportePT.Size = New System.Drawing.Size(99, 26)
        Me.TImportePT.TabIndex = 20
        'LImportePT
        Me.LImportePT.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LImportePT.Appearance.Options.UseFont = True
        Me.LImportePT.Location = New System.Drawing.Point(398, 32)
        Me.LImportePT.Name = "LImportePT"
        Me.LImportePT.Size = New System.Drawing.Size(66, 19)
        Me.LImportePT.TabIndex = 19
        Me.LImportePT.Text = "Valor PT."
        'TPrecioPT
        Me.TPrecioPT.Location = New System.Drawing.Point(466, 29)
        Me.TPrecioPT.Name = "TPrecioPT"
        Me.TPrecioPT.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPrecioPT.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TPrecioPT.Properties.Appearance.Options.UseBackColor = True
        Me.TPrecioPT.Properties.Appearance.Options.UseFont = True
        Me.TPrecioPT.Properties.ReadOnly = True
        Me.TPrecioPT.Size = New System.Drawing.Size(55, 26)
        Me.TPrecioPT.TabIndex = 18
        'TLoteOri
        Me.TLoteOri.Location = New System.Drawing.Point(146, 61)
        Me.TLoteOri.Name = "TLoteOri"
        Me.TLoteOri.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLoteOri.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TLoteOri.Properties.Appearance.Options.UseBackColor = True
        Me.TLoteOri.Properties.Appearance.Options.UseFont = True
        Me.TLoteOri.Properties.ReadOnly = True
        Me.TLoteOri.Size = New System.Drawing.Size(107, 26)
        Me.TLoteOri.TabIndex = 13
        'LabelControl40
        Me.LabelControl40.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl40.Appearance.Options.UseFont = True
        Me.LabelControl40.Location = New System.Drawing.Point(5, 64)
        Me.LabelControl40.Name = "LabelControl40"
        Me.LabelControl40.Size = New System.Drawing.Size(80, 19)
        Me.LabelControl40.TabIndex = 12
        Me.LabelControl40.Text = "Lote origen"
        'TFechaProd
        Me.TFechaProd.Location = New System.Drawing.Point(146, 29)
        Me.TFechaProd.Name = "TFechaProd"
        Me.TFechaProd.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFechaProd.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaProd.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaProd.Properties.Appearance.Options.UseFont = True
        Me.TFechaProd.Properties.ReadOnly = True
        Me.TFechaProd.Size = New System.Drawing.Size(107, 26)
        Me.TFechaProd.TabIndex = 11
        'LabelControl41
        Me.LabelControl41.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl41.Appearance.Options.UseFont = True
        Me.LabelControl41.Location = New System.Drawing.Point(5, 32)
        Me.LabelControl41.Name = "LabelControl41"
        Me.LabelControl41.Size = New System.Drawing.Size(123, 19)
        Me.LabelControl41.TabIndex = 10
        Me.LabelControl41.Text = "Fecha producción"
        'TLote2Origen
        Me.TLote2Origen.Location = New System.Drawing.Point(324, 61)
        Me.TLote2Origen.Name = "TLote2Origen"
        Me.TLote2Origen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLote2Origen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TLote2Origen.Properties.Appearance.Options.UseBackColor = True
        Me.TLote2Origen.Properties.Appearance.Options.UseFont = True
        Me.TLote2Origen.Properties.ReadOnly = True
        Me.TLote2Origen.Size = New System.Drawing.Size(107, 26)
        Me.TLote2Origen.TabIndex = 31
        'TFechaCreacion
        Me.TFechaCreacion.Location = New System.Drawing.Point(160, 34)
        Me.TFechaCreacion.Name = "TFechaCreacion"
        Me.TFechaCreacion.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCreacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaCreacion.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaCreacion.Properties.Appearance.Options.UseFont = True
        Me.TFechaCreacion.Properties.ReadOnly = True
        Me.TFechaCreacion.Size = New System.Drawing.Size(150, 26)
        Me.TFechaCreacion.TabIndex = 26
        Me.TFechaCreacion.Visible = False
        'LFechaCreacion
        Me.LFechaCreacion.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LFechaCreacion.Appearance.Options.UseFont = True
        Me.LFechaCreacion.Location = New System.Drawing.Point(27, 37)
        Me.LFechaCreacion.Name = "LFechaCreacion"
        Me.LFechaCreacion.Size = New System.Drawing.Size(125, 19)
        Me.LFechaCreacion.TabIndex = 25
        Me.LFechaCreacion.Text = "Fecha de creación"
        Me.LFechaCreacion.Visible = False
        'TUsuarioCrea
        Me.TUsuarioCrea.Location = New System.Drawing.Point(470, 34)
        Me.TUsuarioCrea.Name = "TUsuarioCrea"
        Me.TUsuarioCrea.Properties.Appearance.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuarioCrea.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TUsuarioCrea.Properties.Appearance.Options.UseBackColor = True
        Me.TUsuarioCrea.Properties.Appearance.Options.UseFont = True
        Me.TUsuarioCrea.Properties.ReadOnly = True
        Me.TUsuarioCrea.Size = New System.Drawing.Size(150, 26)
        Me.TUsuarioCrea.TabIndex = 28
        Me.TUsuarioCrea.Visible = False
        'LabelControl33
        Me.LabelControl33.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl33.Appearance.Options.UseFont = True
        Me.LabelControl33.Location = New System.Drawing.Point(337, 37)
        Me.LabelControl33.Name = "LabelControl33"
        Me.LabelControl33.Size = New System.Drawing.Size(117, 19)
        Me.LabelControl33.TabIndex = 27
        Me.LabelControl33.Text = "Usuario creación"
        Me.LabelControl33.Visible = False
        'GrDatosAdicionales
        Me.GrDatosAdicionales.Controls.Add(Me.LabelControl28)
        Me.GrDatosAdicionales.Controls.Add(Me.TIdInicial)
        Me.GrDatosAdicionales.Controls.Add(Me.ChFinalizado)
        Me.GrDatosAdicionales.Controls.Add(Me.LabelControl31)
        Me.GrDatosAdicionales.Controls.Add(Me.TMarca)
        Me.GrDatosAdicionales.Location = New System.Drawing.Point(596, 45)
        Me.GrDatosAdicionales.Name = "GrDatosAdicionales"
        Me.GrDatosAdicionales.Size = New System.Drawing.Size(325, 139)
        Me.GrDatosAdicionales.TabIndex = 32
        Me.GrDatosAdicionales.Text = "DATOS ADICIONALES"
        'GroupControl2
        Me.GroupControl2.Controls.Add(Me.TNombreArticuloCaja)
        Me.GroupControl2.Controls.Add(Me.LabelControl36)
        Me.GroupControl2.Controls.Add(Me.TArticuloCaja)
        Me.GroupControl2.Controls.Add(Me.LabelControl39)
        Me.GroupControl2.Controls.Add(Me.TCodCaja)
        Me.GroupControl2.Controls.Add(Me.TNombreArticuloPalet)
        Me.GroupControl2.Controls.Add(Me.LabelControl35)
        Me.GroupControl2.Controls.Add(Me.TArticuloPalet)
        Me.GroupControl2.Controls.Add(Me.LabelControl34)
        Me.GroupControl2.Controls.Add(Me.TCodPalet)
        Me.GroupControl2.Location = New System.Drawing.Point(14, 366)
        Me.GroupControl2.Name = "GroupControl2"
        Me.GroupControl2.Size = New System.Drawing.Size(907, 159)
        Me.GroupControl2.TabIndex = 33
        Me.GroupControl2.Text = "AGRUPACION"
        'LabelControl34
        Me.LabelControl34.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl34.Appearance.Options.UseFont = True
        Me.LabelControl34.Location = New System.Drawing.Point(5, 38)
        Me.LabelControl34.Name = "LabelControl34"
        Me.LabelControl34.Size = New System.Drawing.Size(77, 19)
        Me.LabelControl34.TabIndex = 19
        Me.LabelControl34.Text = "SSCC palet"
        'TCodPalet
        Me.TCodPalet.Location = New System.Drawing.Point(114, 35)
        Me.TCodPalet.Name = "TCodPalet"
        Me.TCodPalet.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCodPalet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCodPalet.Properties.Appearance.Options.UseBackColor = True
        Me.TCodPalet.Properties.Appearance.Options.UseFont = True
        Me.TCodPalet.Properties.ReadOnly = True
        Me.TCodPalet.Size = New System.Drawing.Size(253, 26)
        Me.TCodPalet.TabIndex = 20
        'LabelControl35
        Me.LabelControl35.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl35.Appearance.Options.UseFont = True
        Me.LabelControl35.Location = New System.Drawing.Point(383, 38)
        Me.LabelControl35.Name = "LabelControl35"
        Me.LabelControl35.Size = New System.Drawing.Size(94, 19)
        Me.LabelControl35.TabIndex = 21
        Me.LabelControl35.Text = "Artículo palet"
        'TArticuloPalet
        Me.TArticuloPalet.Location = New System.Drawing.Point(492, 35)
        Me.TArticuloPalet.Name = "TArticuloPalet"
        Me.TArticuloPalet.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TArticuloPalet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TArticuloPalet.Properties.Appearance.Options.UseBackColor = True
        Me.TArticuloPalet.Properties.Appearance.Options.UseFont = True
        Me.TArticuloPalet.Properties.ReadOnly = True
        Me.TArticuloPalet.Size = New System.Drawing.Size(84, 26)
        Me.TArticuloPalet.TabIndex = 22
        'TNombreArticuloPalet
        Me.TNombreArticuloPalet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreArticuloPalet.Location = New System.Drawing.Point(582, 35)
        Me.TNombreArticuloPalet.Name = "TNombreArticuloPalet"
        Me.TNombreArticuloPalet.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNombreArticuloPalet.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNombreArticuloPalet.Properties.Appearance.Options.UseBackColor = True
        Me.TNombreArticuloPalet.Properties.Appearance.Options.UseFont = True
        Me.TNombreArticuloPalet.Properties.ReadOnly = True
        Me.TNombreArticuloPalet.Size = New System.Drawing.Size(308, 26)
        Me.TNombreArticuloPalet.TabIndex = 23
        'TNombreArticuloCaja
        Me.TNombreArticuloCaja.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreArticuloCaja.Location = New System.Drawing.Point(582, 67)
        Me.TNombreArticuloCaja.Name = "TNombreArticuloCaja"
        Me.TNombreArticuloCaja.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNombreArticuloCaja.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TNombreArticuloCaja.Properties.Appearance.Options.UseBackColor = True
        Me.TNombreArticuloCaja.Properties.Appearance.Options.UseFont = True
        Me.TNombreArticuloCaja.Properties.ReadOnly = True
        Me.TNombreArticuloCaja.Size = New System.Drawing.Size(308, 26)
        Me.TNombreArticuloCaja.TabIndex = 28
        'LabelControl36
        Me.LabelControl36.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl36.Appearance.Options.UseFont = True
        Me.LabelControl36.Location = New System.Drawing.Point(383, 70)
        Me.LabelControl36.Name = "LabelControl36"
        Me.LabelControl36.Size = New System.Drawing.Size(88, 19)
        Me.LabelControl36.TabIndex = 26
        Me.LabelControl36.Text = "Artículo caja"
        'TArticuloCaja
        Me.TArticuloCaja.Location = New System.Drawing.Point(492, 67)
        Me.TArticuloCaja.Name = "TArticuloCaja"
        Me.TArticuloCaja.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TArticuloCaja.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TArticuloCaja.Properties.Appearance.Options.UseBackColor = True
        Me.TArticuloCaja.Properties.Appearance.Options.UseFont = True
        Me.TArticuloCaja.Properties.ReadOnly = True
        Me.TArticuloCaja.Size = New System.Drawing.Size(84, 26)
        Me.TArticuloCaja.TabIndex = 27
        'LabelControl39
        Me.LabelControl39.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl39.Appearance.Options.UseFont = True
        Me.LabelControl39.Location = New System.Drawing.Point(5, 70)
        Me.LabelControl39.Name = "LabelControl39"
        Me.LabelControl39.Size = New System.Drawing.Size(71, 19)
        Me.LabelControl39.TabIndex = 24
        Me.LabelControl39.Text = "SSCC caja"
        'TCodCaja
        Me.TCodCaja.Location = New System.Drawing.Point(114, 67)
        Me.TCodCaja.Name = "TCodCaja"
        Me.TCodCaja.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TCodCaja.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TCodCaja.Properties.Appearance.Options.UseBackColor = True
        Me.TCodCaja.Properties.Appearance.Options.UseFont = True
        Me.TCodCaja.Properties.ReadOnly = True
        Me.TCodCaja.Size = New System.Drawing.Size(253, 26)
        Me.TCodCaja.TabIndex = 25
        'TLineaProdOrigen
        Me.TLineaProdOrigen.Location = New System.Drawing.Point(489, 92)
        Me.TLineaProdOrigen.Name = "TLineaProdOrigen"
        Me.TLineaProdOrigen.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLineaProdOrigen.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TLineaProdOrigen.Properties.Appearance.Options.UseBackColor = True
        Me.TLineaProdOrigen.Properties.Appearance.Options.UseFont = True
        Me.TLineaProdOrigen.Properties.ReadOnly = True
        Me.TLineaProdOrigen.Size = New System.Drawing.Size(59, 26)
        Me.TLineaProdOrigen.TabIndex = 33
        'LabelControl42
        Me.LabelControl42.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl42.Appearance.Options.UseFont = True
        Me.LabelControl42.Location = New System.Drawing.Point(446, 97)
        Me.LabelControl42.Name = "LabelControl42"
        Me.LabelControl42.Size = New System.Drawing.Size(37, 19)
        Me.LabelControl42.TabIndex = 32
        Me.LabelControl42.Text = "Línea"
        'TLineaProdDestino
        Me.TLineaProdDestino.Location = New System.Drawing.Point(503, 93)
        Me.TLineaProdDestino.Name = "TLineaProdDestino"
        Me.TLineaProdDestino.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLineaProdDestino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TLineaProdDestino.Properties.Appearance.Options.UseBackColor = True
        Me.TLineaProdDestino.Properties.Appearance.Options.UseFont = True
        Me.TLineaProdDestino.Properties.ReadOnly = True
        Me.TLineaProdDestino.Size = New System.Drawing.Size(59, 26)
        Me.TLineaProdDestino.TabIndex = 35
        'LabelControl43
        Me.LabelControl43.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl43.Appearance.Options.UseFont = True
        Me.LabelControl43.Location = New System.Drawing.Point(452, 97)
        Me.LabelControl43.Name = "LabelControl43"
        Me.LabelControl43.Size = New System.Drawing.Size(37, 19)
        Me.LabelControl43.TabIndex = 34
        Me.LabelControl43.Text = "Línea"
        'LLote2Origen
        Me.LLote2Origen.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LLote2Origen.Appearance.Options.UseFont = True
        Me.LLote2Origen.Location = New System.Drawing.Point(275, 64)
        Me.LLote2Origen.Name = "LLote2Origen"
        Me.LLote2Origen.Size = New System.Drawing.Size(39, 19)
        Me.LLote2Origen.TabIndex = 34
        Me.LLote2Origen.Text = "Lote2"
        'LabelControl44
        Me.LabelControl44.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LabelControl44.Appearance.Options.UseFont = True
        Me.LabelControl44.Location = New System.Drawing.Point(275, 64)
        Me.LabelControl44.Name = "LabelControl44"
        Me.LabelControl44.Size = New System.Drawing.Size(39, 19)
        Me.LabelControl44.TabIndex = 37
        Me.LabelControl44.Text = "Lote2"
        'TLote2Destino
        Me.TLote2Destino.Location = New System.Drawing.Point(324, 61)
        Me.TLote2Destino.Name = "TLote2Destino"
        Me.TLote2Destino.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TLote2Destino.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TLote2Destino.Properties.Appearance.Options.UseBackColor = True
        Me.TLote2Destino.Properties.Appearance.Options.UseFont = True
        Me.TLote2Destino.Properties.ReadOnly = True
        Me.TLote2Destino.Size = New System.Drawing.Size(107, 26)
        Me.TLote2Destino.TabIndex = 36
        'TFechaCongelacion
        Me.TFechaCongelacion.Location = New System.Drawing.Point(166, 112)
        Me.TFechaCongelacion.Name = "TFechaCongelacion"
        Me.TFechaCongelacion.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TFechaCongelacion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.TFechaCongelacion.Properties.Appearance.Options.UseBackColor = True
        Me.TFechaCongelacion.Properties.Appearance.Options.UseFont = True
        Me.TFechaCongelacion.Properties.ReadOnly = True
        Me.TFechaCongelacion.Size = New System.Drawing.Size(139, 26)
        Me.TFechaCongelacion.TabIndex = 25
        'LFechaCongelacion
        Me.LFechaCongelacion.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LFechaCongelacion.Appearance.Options.UseFont = True
        Me.LFechaCongelacion.Location = New System.Drawing.Point(62, 115)
        Me.LFechaCongelacion.Name = "LFechaCongelacion"
        Me.LFechaCongelacion.Size = New System.Drawing.Size(101, 19)
        Me.LFechaCongelacion.TabIndex = 24
        Me.LFechaCongelacion.Text = "F. congelación"
        'FrmEditarID
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(977, 758)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.Name = "FrmEditarID"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "ID"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.TFechaBloqueo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaPref.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaCaducidad.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TEstado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipoPrecio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TSSCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodCorto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFamilia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageDatos.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.TFechaEnvasado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaProduccion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaUbicacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrTransformacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrTransformacion.ResumeLayout(False)
        Me.GrTransformacion.PerformLayout()
        CType(Me.TOtDestino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOpDestino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TParteDestino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOperario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TSerieDestino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TImporteMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrecioMP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLoteDes.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaEntrada.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrExpedicion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrExpedicion.ResumeLayout(False)
        Me.GrExpedicion.PerformLayout()
        CType(Me.TAlbVLin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TimporteVenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrecioVenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAlbV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombreCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCliente.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaVenta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrRecepcion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrRecepcion.ResumeLayout(False)
        Me.GrRecepcion.PerformLayout()
        CType(Me.TAlbCLin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TImporteCompra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrecioCompra.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAlbC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombreProveedor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TProveedor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaRecepcion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUbicacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLoteDestino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLoteOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TDestino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageOtrosDatos.ResumeLayout(False)
        Me.XtraTabPageOtrosDatos.PerformLayout()
        CType(Me.ChFinalizado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TMarca.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TIdInicial.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrOrigen.ResumeLayout(False)
        Me.GrOrigen.PerformLayout()
        CType(Me.TFechaNacimiento.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPaisOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNrsDespiece.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPaisDespiece.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPaisCrianza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrMatanza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrMatanza.ResumeLayout(False)
        Me.GrMatanza.PerformLayout()
        CType(Me.TSexo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNrsMatanza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPaisMatanza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCrotalPropio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TClasificacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOrdenMatanza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCrotal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaMatanza.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombreFamilia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageLog.ResumeLayout(False)
        Me.XtraTabPageLog.PerformLayout()
        CType(Me.GrProduccion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrProduccion.ResumeLayout(False)
        Me.GrProduccion.PerformLayout()
        CType(Me.TOtOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TParteOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TOpOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TSerieOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TImportePT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPrecioPT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLoteOri.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaProd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLote2Origen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaCreacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TUsuarioCrea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrDatosAdicionales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDatosAdicionales.ResumeLayout(False)
        Me.GrDatosAdicionales.PerformLayout()
        CType(Me.GroupControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupControl2.ResumeLayout(False)
        Me.GroupControl2.PerformLayout()
        CType(Me.TCodPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TArticuloPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombreArticuloPalet.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombreArticuloCaja.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TArticuloCaja.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCodCaja.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLineaProdOrigen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLineaProdDestino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TLote2Destino.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaCongelacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
