Partial Class FAlbVEditar
    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()

        Me.TabObservacion.UseVisualStyleBackColor = True
        Me.SplitObs1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitObs1.Horizontal = False
        Me.SplitObs1.Location = New System.Drawing.Point(0, 0)
        Me.SplitObs1.Name = "SplitObs1"
        '
        'SplitObs1.Panel1
        '
        Me.SplitObs1.Panel1.Controls.Add(Me.TObservacion)
        Me.SplitObs1.Panel1.Controls.Add(Me.PanelControl1)
        Me.SplitObs1.Panel1.Text = "Panel1"
        '
        'SplitObs1.Panel2
        '
        Me.SplitObs1.Panel2.Controls.Add(Me.SplitObs2)
        Me.SplitObs1.Panel2.Text = "Panel2"
        Me.SplitObs1.Size = New System.Drawing.Size(997, 407)
        Me.SplitObs1.SplitterPosition = 155
        Me.SplitObs1.TabIndex = 12
        Me.SplitObs1.Text = "SplitContainerControl1"
        '
        'TObservacion
        '
        Me.TObservacion.AcceptsReturn = True
        Me.TObservacion.BackColor = System.Drawing.SystemColors.Window
        Me.TObservacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObservacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObservacion.Location = New System.Drawing.Point(0, 25)
        Me.TObservacion.MaxLength = 0
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObservacion.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TObservacion.Size = New System.Drawing.Size(997, 130)
        Me.TObservacion.TabIndex = 12
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LObsPedido)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(997, 25)
        Me.PanelControl1.TabIndex = 13
        '
        'LObsPedido
        '
        Me.LObsPedido.Location = New System.Drawing.Point(5, 5)
        Me.LObsPedido.Name = "LObsPedido"
        Me.LObsPedido.Size = New System.Drawing.Size(123, 13)
        Me.LObsPedido.TabIndex = 0
        Me.LObsPedido.Text = "Observaciones del pedido"
        '
        'SplitObs2
        '
        Me.SplitObs2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitObs2.Horizontal = False
        Me.SplitObs2.Location = New System.Drawing.Point(0, 0)
        Me.SplitObs2.Name = "SplitObs2"
        '
        'SplitObs2.Panel1
        '
        Me.SplitObs2.Panel1.Controls.Add(Me.TObsExpedicion)
        Me.SplitObs2.Panel1.Controls.Add(Me.PanelControl2)
        Me.SplitObs2.Panel1.Text = "Panel1"
        '
        'SplitObs2.Panel2
        '
        Me.SplitObs2.Panel2.Controls.Add(Me.TObsInternas)
        Me.SplitObs2.Panel2.Controls.Add(Me.PanelControl3)
        Me.SplitObs2.Panel2.Text = "Panel2"
        Me.SplitObs2.Size = New System.Drawing.Size(997, 242)
        Me.SplitObs2.SplitterPosition = 127
        Me.SplitObs2.TabIndex = 0
        Me.SplitObs2.Text = "SplitContainerControl1"
        '
        'TObsExpedicion
        '
        Me.TObsExpedicion.AcceptsReturn = True
        Me.TObsExpedicion.BackColor = System.Drawing.SystemColors.Window
        Me.TObsExpedicion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObsExpedicion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsExpedicion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObsExpedicion.Location = New System.Drawing.Point(0, 25)
        Me.TObsExpedicion.MaxLength = 0
        Me.TObsExpedicion.Multiline = True
        Me.TObsExpedicion.Name = "TObsExpedicion"
        Me.TObsExpedicion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObsExpedicion.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TObsExpedicion.Size = New System.Drawing.Size(997, 102)
        Me.TObsExpedicion.TabIndex = 15
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.LObsExpedicion)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(997, 25)
        Me.PanelControl2.TabIndex = 14
        '
        'LObsExpedicion
        '
        Me.LObsExpedicion.Location = New System.Drawing.Point(5, 5)
        Me.LObsExpedicion.Name = "LObsExpedicion"
        Me.LObsExpedicion.Size = New System.Drawing.Size(140, 13)
        Me.LObsExpedicion.TabIndex = 0
        Me.LObsExpedicion.Text = "Observaciones de expedición"
        '
        'TObsInternas
        '
        Me.TObsInternas.AcceptsReturn = True
        Me.TObsInternas.BackColor = System.Drawing.SystemColors.Window
        Me.TObsInternas.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObsInternas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsInternas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObsInternas.Location = New System.Drawing.Point(0, 25)
        Me.TObsInternas.MaxLength = 0
        Me.TObsInternas.Multiline = True
        Me.TObsInternas.Name = "TObsInternas"
        Me.TObsInternas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObsInternas.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TObsInternas.Size = New System.Drawing.Size(997, 80)
        Me.TObsInternas.TabIndex = 15
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.LabelControl2)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(997, 25)
        Me.PanelControl3.TabIndex = 14
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(5, 5)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(113, 13)
        Me.LabelControl2.TabIndex = 0
        Me.LabelControl2.Text = "Observaciones internas"
        '
        'TabCalidad
        '
        Me.TabCalidad.Controls.Add(Me.GroupBox6)
        Me.TabCalidad.Controls.Add(Me.GroupBox5)
        Me.TabCalidad.Location = New System.Drawing.Point(4, 22)
        Me.TabCalidad.Name = "TabCalidad"
        Me.TabCalidad.Size = New System.Drawing.Size(997, 407)
        Me.TabCalidad.TabIndex = 6
        Me.TabCalidad.Text = "Calidad"
        Me.TabCalidad.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label64)
        Me.GroupBox6.Controls.Add(Me.THigieneCamion)
        Me.GroupBox6.Location = New System.Drawing.Point(255, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(322, 89)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Higiene"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.BackColor = System.Drawing.Color.Transparent
        Me.Label64.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label64.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label64.Location = New System.Drawing.Point(9, 21)
        Me.Label64.Name = "Label64"
        Me.Label64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label64.Size = New System.Drawing.Size(80, 13)
        Me.Label64.TabIndex = 19
        Me.Label64.Text = "Higiene camión"
        '
        'THigieneCamion
        '
        Me.THigieneCamion.AcceptsReturn = True
        Me.THigieneCamion.BackColor = System.Drawing.SystemColors.Window
        Me.THigieneCamion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.THigieneCamion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.THigieneCamion.Location = New System.Drawing.Point(105, 18)
        Me.THigieneCamion.MaxLength = 20
        Me.THigieneCamion.Name = "THigieneCamion"
        Me.THigieneCamion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.THigieneCamion.Size = New System.Drawing.Size(192, 20)
        Me.THigieneCamion.TabIndex = 20
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label60)
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.Label58)
        Me.GroupBox5.Controls.Add(Me.TTempCamion)
        Me.GroupBox5.Controls.Add(Me.Label57)
        Me.GroupBox5.Controls.Add(Me.TTempExp)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 15)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(230, 89)
        Me.GroupBox5.TabIndex = 14
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Temperaturas"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(186, 46)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(22, 14)
        Me.Label60.TabIndex = 24
        Me.Label60.Text = "º C"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(186, 18)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(22, 14)
        Me.Label59.TabIndex = 23
        Me.Label59.Text = "º C"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(9, 47)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(42, 13)
        Me.Label58.TabIndex = 21
        Me.Label58.Text = "Camión"
        '
        'TTempCamion
        '
        Me.TTempCamion.AcceptsReturn = True
        Me.TTempCamion.BackColor = System.Drawing.SystemColors.Window
        Me.TTempCamion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTempCamion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTempCamion.Location = New System.Drawing.Point(105, 44)
        Me.TTempCamion.MaxLength = 30
        Me.TTempCamion.Name = "TTempCamion"
        Me.TTempCamion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTempCamion.Size = New System.Drawing.Size(78, 20)
        Me.TTempCamion.TabIndex = 22
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(9, 21)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(59, 13)
        Me.Label57.TabIndex = 19
        Me.Label57.Text = "Mercancía"
        '
        'TTempExp
        '
        Me.TTempExp.AcceptsReturn = True
        Me.TTempExp.BackColor = System.Drawing.SystemColors.Window
        Me.TTempExp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTempExp.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTempExp.Location = New System.Drawing.Point(105, 18)
        Me.TTempExp.MaxLength = 30
        Me.TTempExp.Name = "TTempExp"
        Me.TTempExp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTempExp.Size = New System.Drawing.Size(78, 20)
        Me.TTempExp.TabIndex = 20
        '
        'TabPagePedidoOriginal
        '
        Me.TabPagePedidoOriginal.Controls.Add(Me.GridLineasOri)
        Me.TabPagePedidoOriginal.Controls.Add(Me.PanelControl4)
        Me.TabPagePedidoOriginal.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePedidoOriginal.Name = "TabPagePedidoOriginal"
        Me.TabPagePedidoOriginal.Size = New System.Drawing.Size(997, 407)
        Me.TabPagePedidoOriginal.TabIndex = 7
        Me.TabPagePedidoOriginal.Text = "Pedido original"
        Me.TabPagePedidoOriginal.UseVisualStyleBackColor = True
        '
        'GridLineasOri
        '
        Me.GridLineasOri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLineasOri.Location = New System.Drawing.Point(0, 46)
        Me.GridLineasOri.MainView = Me.GridView3
        Me.GridLineasOri.Name = "GridLineasOri"
        Me.GridLineasOri.Size = New System.Drawing.Size(997, 361)
        Me.GridLineasOri.TabIndex = 10
        Me.GridLineasOri.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridLineasOri
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        Me.GridView3.OptionsCustomization.AllowSort = False
        Me.GridView3.OptionsSelection.MultiSelect = True
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.OptionsView.ShowGroupPanel = False
        Me.GridView3.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl4
        '
        Me.PanelControl4.Controls.Add(Me.RaPedidoOriginalDetallado)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl4.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(997, 46)
        Me.PanelControl4.TabIndex = 11
        '
        'RaPedidoOriginalDetallado
        '
        Me.RaPedidoOriginalDetallado.Location = New System.Drawing.Point(5, 5)
        Me.RaPedidoOriginalDetallado.Name = "RaPedidoOriginalDetallado"
        Me.RaPedidoOriginalDetallado.Properties.Columns = 2
        Me.RaPedidoOriginalDetallado.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Agrupado"), New DevExpress.XtraEditors.Controls.RadioGroupItem(Nothing, "Detallado")})
        Me.RaPedidoOriginalDetallado.Size = New System.Drawing.Size(176, 35)
        Me.RaPedidoOriginalDetallado.TabIndex = 0
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.GroupBox1)
        Me.TabLog.Controls.Add(Me.GroupBox4)
        Me.TabLog.Controls.Add(Me.GrDireccion)
        Me.TabLog.Location = New System.Drawing.Point(4, 22)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Size = New System.Drawing.Size(997, 407)
        Me.TabLog.TabIndex = 5
        Me.TabLog.Text = "Log"
        Me.TabLog.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.LFacturaEvdebex)
        Me.GroupBox1.Controls.Add(Me.LFactura)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 220)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(372, 62)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Facturación"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(22, 39)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(64, 13)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Nº definitivo"
        '
        'LFacturaEvdebex
        '
        Me.LFacturaEvdebex.BackColor = System.Drawing.SystemColors.Control
        Me.LFacturaEvdebex.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFacturaEvdebex.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFacturaEvdebex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFacturaEvdebex.Location = New System.Drawing.Point(113, 38)
        Me.LFacturaEvdebex.Name = "LFacturaEvdebex"
        Me.LFacturaEvdebex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFacturaEvdebex.Size = New System.Drawing.Size(164, 21)
        Me.LFacturaEvdebex.TabIndex = 12
        '
        'LFactura
        '
        Me.LFactura.BackColor = System.Drawing.SystemColors.Control
        Me.LFactura.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFactura.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFactura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFactura.Location = New System.Drawing.Point(113, 16)
        Me.LFactura.Name = "LFactura"
        Me.LFactura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFactura.Size = New System.Drawing.Size(164, 21)
        Me.LFactura.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(22, 17)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Factura"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.LAnulacionMotivo)
        Me.GroupBox4.Controls.Add(Me.Label39)
        Me.GroupBox4.Controls.Add(Me.Label41)
        Me.GroupBox4.Controls.Add(Me.Label42)
        Me.GroupBox4.Controls.Add(Me.LAnulacionFecha)
        Me.GroupBox4.Controls.Add(Me.LAnulacionUsuario)
        Me.GroupBox4.Controls.Add(Me.LMotivoModificacion)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label38)
        Me.GroupBox4.Controls.Add(Me.Label40)
        Me.GroupBox4.Controls.Add(Me.ChExportado)
        Me.GroupBox4.Controls.Add(Me.LFechaModificacion)
        Me.GroupBox4.Controls.Add(Me.Label35)
        Me.GroupBox4.Controls.Add(Me.LModificadoPor)
        Me.GroupBox4.Controls.Add(Me.LExportacionFecha)
        Me.GroupBox4.Controls.Add(Me.LExportacionUsuario)
        Me.GroupBox4.Controls.Add(Me.Label34)
        Me.GroupBox4.Controls.Add(Me.LExpedicionFecha)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.LExpedicionUsuario)
        Me.GroupBox4.Controls.Add(Me.ChConformado)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Controls.Add(Me.LConformacionFecha)
        Me.GroupBox4.Controls.Add(Me.LConformacionUsuario)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.LFechaCrea)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.LUsuario)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(372, 201)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Acciones de usuarios"
        '
        'LAnulacionMotivo
        '
        Me.LAnulacionMotivo.BackColor = System.Drawing.SystemColors.Control
        Me.LAnulacionMotivo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAnulacionMotivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAnulacionMotivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAnulacionMotivo.Location = New System.Drawing.Point(113, 164)
        Me.LAnulacionMotivo.Name = "LAnulacionMotivo"
        Me.LAnulacionMotivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAnulacionMotivo.Size = New System.Drawing.Size(250, 21)
        Me.LAnulacionMotivo.TabIndex = 27
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label39.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label39.Location = New System.Drawing.Point(22, 168)
        Me.Label39.Name = "Label39"
        Me.Label39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label39.Size = New System.Drawing.Size(88, 13)
        Me.Label39.TabIndex = 26
        Me.Label39.Text = "Motivo anulación"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(210, 148)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(37, 13)
        Me.Label41.TabIndex = 29
        Me.Label41.Text = "Fecha"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(22, 147)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(64, 13)
        Me.Label42.TabIndex = 28
        Me.Label42.Text = "Anulado por"
        '
        'LAnulacionFecha
        '
        Me.LAnulacionFecha.BackColor = System.Drawing.SystemColors.Control
        Me.LAnulacionFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAnulacionFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAnulacionFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAnulacionFecha.Location = New System.Drawing.Point(253, 143)
        Me.LAnulacionFecha.Name = "LAnulacionFecha"
        Me.LAnulacionFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAnulacionFecha.Size = New System.Drawing.Size(110, 21)
        Me.LAnulacionFecha.TabIndex = 25
        '
        'LAnulacionUsuario
        '
        Me.LAnulacionUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.LAnulacionUsuario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAnulacionUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAnulacionUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAnulacionUsuario.Location = New System.Drawing.Point(113, 143)
        Me.LAnulacionUsuario.Name = "LAnulacionUsuario"
        Me.LAnulacionUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAnulacionUsuario.Size = New System.Drawing.Size(85, 21)
        Me.LAnulacionUsuario.TabIndex = 24
        '
        'LMotivoModificacion
        '
        Me.LMotivoModificacion.BackColor = System.Drawing.SystemColors.Control
        Me.LMotivoModificacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LMotivoModificacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMotivoModificacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LMotivoModificacion.Location = New System.Drawing.Point(113, 122)
        Me.LMotivoModificacion.Name = "LMotivoModificacion"
        Me.LMotivoModificacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMotivoModificacion.Size = New System.Drawing.Size(250, 21)
        Me.LMotivoModificacion.TabIndex = 9
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(22, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(78, 13)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Motivo modific."
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(210, 106)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(37, 13)
        Me.Label38.TabIndex = 23
        Me.Label38.Text = "Fecha"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(22, 105)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(77, 13)
        Me.Label40.TabIndex = 21
        Me.Label40.Text = "Modificado por"
        '
        'ChExportado
        '
        Me.ChExportado.AutoSize = True
        Me.ChExportado.Enabled = False
        Me.ChExportado.Location = New System.Drawing.Point(6, 82)
        Me.ChExportado.Name = "ChExportado"
        Me.ChExportado.Size = New System.Drawing.Size(92, 17)
        Me.ChExportado.TabIndex = 20
        Me.ChExportado.Text = "Exportado por"
        Me.ChExportado.UseVisualStyleBackColor = True
        '
        'LFechaModificacion
        '
        Me.LFechaModificacion.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaModificacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaModificacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaModificacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaModificacion.Location = New System.Drawing.Point(253, 101)
        Me.LFechaModificacion.Name = "LFechaModificacion"
        Me.LFechaModificacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaModificacion.Size = New System.Drawing.Size(110, 21)
        Me.LFechaModificacion.TabIndex = 7
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(210, 86)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(37, 13)
        Me.Label35.TabIndex = 18
        Me.Label35.Text = "Fecha"
        '
        'LModificadoPor
        '
        Me.LModificadoPor.BackColor = System.Drawing.SystemColors.Control
        Me.LModificadoPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LModificadoPor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LModificadoPor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LModificadoPor.Location = New System.Drawing.Point(113, 101)
        Me.LModificadoPor.Name = "LModificadoPor"
        Me.LModificadoPor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LModificadoPor.Size = New System.Drawing.Size(85, 21)
        Me.LModificadoPor.TabIndex = 5
        '
        'LExportacionFecha
        '
        Me.LExportacionFecha.BackColor = System.Drawing.SystemColors.Control
        Me.LExportacionFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LExportacionFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExportacionFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExportacionFecha.Location = New System.Drawing.Point(253, 80)
        Me.LExportacionFecha.Name = "LExportacionFecha"
        Me.LExportacionFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExportacionFecha.Size = New System.Drawing.Size(110, 21)
        Me.LExportacionFecha.TabIndex = 19
        '
        'LExportacionUsuario
        '
        Me.LExportacionUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.LExportacionUsuario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LExportacionUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExportacionUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExportacionUsuario.Location = New System.Drawing.Point(113, 80)
        Me.LExportacionUsuario.Name = "LExportacionUsuario"
        Me.LExportacionUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExportacionUsuario.Size = New System.Drawing.Size(85, 21)
        Me.LExportacionUsuario.TabIndex = 17
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(210, 43)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(37, 13)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "Fecha"
        '
        'LExpedicionFecha
        '
        Me.LExpedicionFecha.BackColor = System.Drawing.SystemColors.Control
        Me.LExpedicionFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LExpedicionFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExpedicionFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExpedicionFecha.Location = New System.Drawing.Point(253, 38)
        Me.LExpedicionFecha.Name = "LExpedicionFecha"
        Me.LExpedicionFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExpedicionFecha.Size = New System.Drawing.Size(110, 21)
        Me.LExpedicionFecha.TabIndex = 16
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(22, 42)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(69, 13)
        Me.Label36.TabIndex = 13
        Me.Label36.Text = "Expedido por"
        '
        'LExpedicionUsuario
        '
        Me.LExpedicionUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.LExpedicionUsuario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LExpedicionUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExpedicionUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExpedicionUsuario.Location = New System.Drawing.Point(113, 38)
        Me.LExpedicionUsuario.Name = "LExpedicionUsuario"
        Me.LExpedicionUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExpedicionUsuario.Size = New System.Drawing.Size(85, 21)
        Me.LExpedicionUsuario.TabIndex = 14
        '
        'ChConformado
        '
        Me.ChConformado.AutoSize = True
        Me.ChConformado.Enabled = False
        Me.ChConformado.Location = New System.Drawing.Point(6, 61)
        Me.ChConformado.Name = "ChConformado"
        Me.ChConformado.Size = New System.Drawing.Size(101, 17)
        Me.ChConformado.TabIndex = 12
        Me.ChConformado.Text = "Conformado por"
        Me.ChConformado.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(210, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Fecha"
        '
        'LConformacionFecha
        '
        Me.LConformacionFecha.BackColor = System.Drawing.SystemColors.Control
        Me.LConformacionFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LConformacionFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.LConformacionFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LConformacionFecha.Location = New System.Drawing.Point(253, 59)
        Me.LConformacionFecha.Name = "LConformacionFecha"
        Me.LConformacionFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LConformacionFecha.Size = New System.Drawing.Size(110, 21)
        Me.LConformacionFecha.TabIndex = 11
        '
        'LConformacionUsuario
        '
        Me.LConformacionUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.LConformacionUsuario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LConformacionUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LConformacionUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LConformacionUsuario.Location = New System.Drawing.Point(113, 59)
        Me.LConformacionUsuario.Name = "LConformacionUsuario"
        Me.LConformacionUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LConformacionUsuario.Size = New System.Drawing.Size(85, 21)
        Me.LConformacionUsuario.TabIndex = 9
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(210, 22)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Fecha"
        '
        'LFechaCrea
        '
        Me.LFechaCrea.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaCrea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaCrea.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaCrea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaCrea.Location = New System.Drawing.Point(253, 17)
        Me.LFechaCrea.Name = "LFechaCrea"
        Me.LFechaCrea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaCrea.Size = New System.Drawing.Size(110, 21)
        Me.LFechaCrea.TabIndex = 7
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(22, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(59, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Creado por"
        '
        'LUsuario
        '
        Me.LUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.LUsuario.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LUsuario.Location = New System.Drawing.Point(113, 17)
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUsuario.Size = New System.Drawing.Size(85, 21)
        Me.LUsuario.TabIndex = 5
        '
        'GrDireccion
        '
        Me.GrDireccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDireccion.Controls.Add(Me.LDireccion)
        Me.GrDireccion.Location = New System.Drawing.Point(390, 13)
        Me.GrDireccion.Name = "GrDireccion"
        Me.GrDireccion.Size = New System.Drawing.Size(597, 201)
        Me.GrDireccion.TabIndex = 14
        Me.GrDireccion.TabStop = False
        Me.GrDireccion.Text = "Dirección"
        '
        'LDireccion
        '
        Me.LDireccion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDireccion.BackColor = System.Drawing.SystemColors.Control
        Me.LDireccion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDireccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDireccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDireccion.Location = New System.Drawing.Point(6, 21)
        Me.LDireccion.Name = "LDireccion"
        Me.LDireccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDireccion.Size = New System.Drawing.Size(582, 172)
        Me.LDireccion.TabIndex = 10
        '
        'MenuPrecios
        '
        Me.MenuPrecios.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MostrarTarifaMenuItem, Me.MostrarUltimosPreciosDelClienteMenuItem, Me.MostrarUltimosPreciostodosMenuItem, Me.ToolStripSeparator19, Me.AplicarPrecioDeTarifaMenuItem})
        Me.MenuPrecios.Name = "ContextMenuPrecios"
        Me.MenuPrecios.Size = New System.Drawing.Size(302, 98)
        '
        'MostrarTarifaMenuItem
        '
        Me.MostrarTarifaMenuItem.Name = "MostrarTarifaMenuItem"
        Me.MostrarTarifaMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.MostrarTarifaMenuItem.Text = "Mostrar tarifa"
        '
        'MostrarUltimosPreciosDelClienteMenuItem
        '
        Me.MostrarUltimosPreciosDelClienteMenuItem.Name = "MostrarUltimosPreciosDelClienteMenuItem"
        Me.MostrarUltimosPreciosDelClienteMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.MostrarUltimosPreciosDelClienteMenuItem.Text = "Mostrar últimos precios del cliente"
        '
        'MostrarUltimosPreciostodosMenuItem
        '
        Me.MostrarUltimosPreciostodosMenuItem.Name = "MostrarUltimosPreciostodosMenuItem"
        Me.MostrarUltimosPreciostodosMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.MostrarUltimosPreciostodosMenuItem.Text = "Mostrar últimos precios (todos los clientes)"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(298, 6)
        '
        'AplicarPrecioDeTarifaMenuItem
        '
        Me.AplicarPrecioDeTarifaMenuItem.Name = "AplicarPrecioDeTarifaMenuItem"
        Me.AplicarPrecioDeTarifaMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.AplicarPrecioDeTarifaMenuItem.Text = "Aplicar precio de tarifa vigente"
        '
        'FAlbVEditar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1016, 656)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.GrCabecera)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FAlbVEditar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Documento de venta"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrCabecera.ResumeLayout(False)
        Me.GrExpedicion.ResumeLayout(False)
        Me.FrTotales.ResumeLayout(False)
        Me.FrTotales.PerformLayout()
        Me.FrTipicos.ResumeLayout(False)
        Me.FrTipicos.PerformLayout()
        Me.GrDepartamento.ResumeLayout(False)
        Me.GrDepartamento.PerformLayout()
        Me.GrTercero.ResumeLayout(False)
        Me.GrTercero.PerformLayout()
        CType(Me.ImBloqueo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFechas.ResumeLayout(False)
        Me.GrFechas.PerformLayout()
        Me.GrDocumento.ResumeLayout(False)
        Me.GrDocumento.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabCabecera.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GrAcceso.ResumeLayout(False)
        Me.GrAcceso.PerformLayout()
        Me.GrAlmacen.ResumeLayout(False)
        Me.GrAlmacen.PerformLayout()
        CType(Me.SL_Almacen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrMarca.ResumeLayout(False)
        Me.GrMarca.PerformLayout()
        Me.GrTrazabilidad.ResumeLayout(False)
        Me.GrTrazabilidad.PerformLayout()
        Me.GrOtrosDatos.ResumeLayout(False)
        Me.GrOtrosDatos.PerformLayout()
        Me.GrComercial.ResumeLayout(False)
        Me.GrComercial.PerformLayout()
        Me.GrCondiciones.ResumeLayout(False)
        Me.GrCondiciones.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabLineas.ResumeLayout(False)
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.Panel2.PerformLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.GridDetalleLinea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.TabResumen.ResumeLayout(False)
        Me.TabResumen.PerformLayout()
        CType(Me.GridResumen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabDetalle.ResumeLayout(False)
        Me.TabDetalle.PerformLayout()
        CType(Me.GridDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.TabObservacion.ResumeLayout(False)
        CType(Me.SplitObs1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitObs1.Panel1.ResumeLayout(False)
        Me.SplitObs1.Panel1.PerformLayout()
        CType(Me.SplitObs1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitObs1.Panel2.ResumeLayout(False)
        CType(Me.SplitObs1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitObs1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.SplitObs2.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitObs2.Panel1.ResumeLayout(False)
        Me.SplitObs2.Panel1.PerformLayout()
        CType(Me.SplitObs2.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitObs2.Panel2.ResumeLayout(False)
        Me.SplitObs2.Panel2.PerformLayout()
        CType(Me.SplitObs2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitObs2.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        Me.TabCalidad.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPagePedidoOriginal.ResumeLayout(False)
        CType(Me.GridLineasOri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        CType(Me.RaPedidoOriginalDetallado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLog.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GrDireccion.ResumeLayout(False)
        Me.MenuPrecios.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
