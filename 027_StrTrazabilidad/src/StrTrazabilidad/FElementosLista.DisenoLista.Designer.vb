Namespace StrTrazabilidad
Partial Class FElementosLista
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FElementosLista))
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Copiar.Text = "Copiar lista"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(100, 22)
        Me.TSB_Editar.Text = "Editar registro"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_VerOrigen
        '
        Me.TSB_VerOrigen.Image = My.Resources.Imagenes.FlechaIzquierda
        Me.TSB_VerOrigen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VerOrigen.Name = "TSB_VerOrigen"
        Me.TSB_VerOrigen.Size = New System.Drawing.Size(80, 22)
        Me.TSB_VerOrigen.Text = "Ver origen"
        '
        'TSB_VerDestino
        '
        Me.TSB_VerDestino.Image = My.Resources.Imagenes.FlechaDerecha
        Me.TSB_VerDestino.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VerDestino.Name = "TSB_VerDestino"
        Me.TSB_VerDestino.Size = New System.Drawing.Size(85, 22)
        Me.TSB_VerDestino.Text = "Ver destino"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Dividir
        '
        Me.TSB_Dividir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Dividir.Image = CType(resources.GetObject("TSB_Dividir.Image"), System.Drawing.Image)
        Me.TSB_Dividir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Dividir.Name = "TSB_Dividir"
        Me.TSB_Dividir.Size = New System.Drawing.Size(45, 22)
        Me.TSB_Dividir.Text = "Dividir"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(102, 22)
        Me.TSB_Borrar.Text = "Borrar registro"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(6, 25)
        '
        'TSC_TablaDatos
        '
        Me.TSC_TablaDatos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TSC_TablaDatos.Name = "TSC_TablaDatos"
        Me.TSC_TablaDatos.Size = New System.Drawing.Size(121, 25)
        '
        'TSL_Tabla
        '
        Me.TSL_Tabla.Name = "TSL_Tabla"
        Me.TSL_Tabla.Size = New System.Drawing.Size(34, 22)
        Me.TSL_Tabla.Text = "Tabla"
        '
        'TST_Tabla
        '
        Me.TST_Tabla.Name = "TST_Tabla"
        Me.TST_Tabla.Size = New System.Drawing.Size(80, 25)
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'PanelInf
        '
        Me.PanelInf.BackColor = System.Drawing.SystemColors.Control
        Me.PanelInf.Controls.Add(Me.CoLista)
        Me.PanelInf.Controls.Add(Me.Label7)
        Me.PanelInf.Controls.Add(Me.LListado)
        Me.PanelInf.Controls.Add(Me.LInfo)
        Me.PanelInf.Controls.Add(Me.LNRegistros)
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(0, 606)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(1184, 32)
        Me.PanelInf.TabIndex = 45
        '
        'CoLista
        '
        Me.CoLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLista.FormattingEnabled = True
        Me.CoLista.Location = New System.Drawing.Point(405, 5)
        Me.CoLista.Name = "CoLista"
        Me.CoLista.Size = New System.Drawing.Size(193, 21)
        Me.CoLista.TabIndex = 24
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(96, 6)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 20)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "registros"
        '
        'LListado
        '
        Me.LListado.AutoSize = True
        Me.LListado.BackColor = System.Drawing.SystemColors.Control
        Me.LListado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LListado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LListado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LListado.Location = New System.Drawing.Point(360, 8)
        Me.LListado.Name = "LListado"
        Me.LListado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LListado.Size = New System.Drawing.Size(41, 13)
        Me.LListado.TabIndex = 20
        Me.LListado.Text = "Listado"
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.Location = New System.Drawing.Point(860, 5)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(320, 23)
        Me.LInfo.TabIndex = 10
        '
        'LNRegistros
        '
        Me.LNRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRegistros.Location = New System.Drawing.Point(8, 4)
        Me.LNRegistros.Name = "LNRegistros"
        Me.LNRegistros.Size = New System.Drawing.Size(88, 23)
        Me.LNRegistros.TabIndex = 0
        Me.LNRegistros.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelTop2
        '
        Me.PanelTop2.Controls.Add(Me.TabC)
        Me.PanelTop2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTop2.Location = New System.Drawing.Point(0, 49)
        Me.PanelTop2.Name = "PanelTop2"
        Me.PanelTop2.Size = New System.Drawing.Size(1184, 557)
        Me.PanelTop2.TabIndex = 46
        '
        'TabC
        '
        Me.TabC.Controls.Add(Me.TabLista)
        Me.TabC.Controls.Add(Me.TabFiltro)
        Me.TabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabC.Location = New System.Drawing.Point(0, 0)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(1184, 557)
        Me.TabC.TabIndex = 36
        '
        'TabLista
        '
        Me.TabLista.Controls.Add(Me.GridControl1)
        Me.TabLista.Controls.Add(Me.LInfoFiltro)
        Me.TabLista.Controls.Add(Me.PanelTop)
        Me.TabLista.Location = New System.Drawing.Point(4, 22)
        Me.TabLista.Name = "TabLista"
        Me.TabLista.Size = New System.Drawing.Size(1176, 531)
        Me.TabLista.TabIndex = 0
        Me.TabLista.Text = "Lista"
        Me.TabLista.UseVisualStyleBackColor = True
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 116)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1176, 415)
        Me.GridControl1.TabIndex = 46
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
        'LInfoFiltro
        '
        Me.LInfoFiltro.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LInfoFiltro.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfoFiltro.Dock = System.Windows.Forms.DockStyle.Top
        Me.LInfoFiltro.Location = New System.Drawing.Point(0, 68)
        Me.LInfoFiltro.Name = "LInfoFiltro"
        Me.LInfoFiltro.Size = New System.Drawing.Size(1176, 48)
        Me.LInfoFiltro.TabIndex = 44
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.GrAgrupacionDatos)
        Me.PanelTop.Controls.Add(Me.Label60)
        Me.PanelTop.Controls.Add(Me.RaAgrupados)
        Me.PanelTop.Controls.Add(Me.RaSinAgrupar)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1176, 68)
        Me.PanelTop.TabIndex = 45
        '
        'GrAgrupacionDatos
        '
        Me.GrAgrupacionDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparTipoRegistro)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparArtPalet)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparArtCaja)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparLote2Origen)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparLote2Destino)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparLoteOrigen)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparLoteDestino)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparProveedor)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparCliente)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparMarca)
        Me.GrAgrupacionDatos.Controls.Add(Me.CHAgruparOperario)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparFechaPref)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparFechaCaducidad)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparDestino)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparOrigen)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparFechaExpedicion)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparFechaEntradaTransformacion)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparFechaProduccion)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparFechaRecepcion)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparPalet)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparCaja)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparUbicacion)
        Me.GrAgrupacionDatos.Controls.Add(Me.ChAgruparArticulo)
        Me.GrAgrupacionDatos.Location = New System.Drawing.Point(139, 1)
        Me.GrAgrupacionDatos.Name = "GrAgrupacionDatos"
        Me.GrAgrupacionDatos.Size = New System.Drawing.Size(1029, 59)
        Me.GrAgrupacionDatos.TabIndex = 3
        Me.GrAgrupacionDatos.TabStop = False
        '
        'ChAgruparTipoRegistro
        '
        Me.ChAgruparTipoRegistro.AutoSize = True
        Me.ChAgruparTipoRegistro.Location = New System.Drawing.Point(895, 11)
        Me.ChAgruparTipoRegistro.Name = "ChAgruparTipoRegistro"
        Me.ChAgruparTipoRegistro.Size = New System.Drawing.Size(84, 17)
        Me.ChAgruparTipoRegistro.TabIndex = 22
        Me.ChAgruparTipoRegistro.Text = "Tipo registro"
        Me.ChAgruparTipoRegistro.UseVisualStyleBackColor = True
        '
        'ChAgruparArtPalet
        '
        Me.ChAgruparArtPalet.AutoSize = True
        Me.ChAgruparArtPalet.Location = New System.Drawing.Point(824, 34)
        Me.ChAgruparArtPalet.Name = "ChAgruparArtPalet"
        Me.ChAgruparArtPalet.Size = New System.Drawing.Size(68, 17)
        Me.ChAgruparArtPalet.TabIndex = 21
        Me.ChAgruparArtPalet.Text = "Art. palet"
        Me.ChAgruparArtPalet.UseVisualStyleBackColor = True
        '
        'ChAgruparArtCaja
        '
        Me.ChAgruparArtCaja.AutoSize = True
        Me.ChAgruparArtCaja.Location = New System.Drawing.Point(824, 11)
        Me.ChAgruparArtCaja.Name = "ChAgruparArtCaja"
        Me.ChAgruparArtCaja.Size = New System.Drawing.Size(65, 17)
        Me.ChAgruparArtCaja.TabIndex = 20
        Me.ChAgruparArtCaja.Text = "Art. caja"
        Me.ChAgruparArtCaja.UseVisualStyleBackColor = True
        '
        'ChAgruparLote2Origen
        '
        Me.ChAgruparLote2Origen.AutoSize = True
        Me.ChAgruparLote2Origen.Location = New System.Drawing.Point(424, 34)
        Me.ChAgruparLote2Origen.Name = "ChAgruparLote2Origen"
        Me.ChAgruparLote2Origen.Size = New System.Drawing.Size(65, 17)
        Me.ChAgruparLote2Origen.TabIndex = 19
        Me.ChAgruparLote2Origen.Text = "Lote2 or"
        Me.ChAgruparLote2Origen.UseVisualStyleBackColor = True
        '
        'ChAgruparLote2Destino
        '
        Me.ChAgruparLote2Destino.AutoSize = True
        Me.ChAgruparLote2Destino.Location = New System.Drawing.Point(424, 11)
        Me.ChAgruparLote2Destino.Name = "ChAgruparLote2Destino"
        Me.ChAgruparLote2Destino.Size = New System.Drawing.Size(67, 17)
        Me.ChAgruparLote2Destino.TabIndex = 18
        Me.ChAgruparLote2Destino.Text = "Lote2 ds"
        Me.ChAgruparLote2Destino.UseVisualStyleBackColor = True
        '
        'ChAgruparLoteOrigen
        '
        Me.ChAgruparLoteOrigen.AutoSize = True
        Me.ChAgruparLoteOrigen.Location = New System.Drawing.Point(344, 34)
        Me.ChAgruparLoteOrigen.Name = "ChAgruparLoteOrigen"
        Me.ChAgruparLoteOrigen.Size = New System.Drawing.Size(79, 17)
        Me.ChAgruparLoteOrigen.TabIndex = 17
        Me.ChAgruparLoteOrigen.Text = "Lote origen"
        Me.ChAgruparLoteOrigen.UseVisualStyleBackColor = True
        '
        'ChAgruparLoteDestino
        '
        Me.ChAgruparLoteDestino.AutoSize = True
        Me.ChAgruparLoteDestino.Location = New System.Drawing.Point(344, 11)
        Me.ChAgruparLoteDestino.Name = "ChAgruparLoteDestino"
        Me.ChAgruparLoteDestino.Size = New System.Drawing.Size(84, 17)
        Me.ChAgruparLoteDestino.TabIndex = 16
        Me.ChAgruparLoteDestino.Text = "Lote destino"
        Me.ChAgruparLoteDestino.UseVisualStyleBackColor = True
        '
        'ChAgruparProveedor
        '
        Me.ChAgruparProveedor.AutoSize = True
        Me.ChAgruparProveedor.Location = New System.Drawing.Point(268, 11)
        Me.ChAgruparProveedor.Name = "ChAgruparProveedor"
        Me.ChAgruparProveedor.Size = New System.Drawing.Size(75, 17)
        Me.ChAgruparProveedor.TabIndex = 15
        Me.ChAgruparProveedor.Text = "Proveedor"
        Me.ChAgruparProveedor.UseVisualStyleBackColor = True
        '
        'ChAgruparCliente
        '
        Me.ChAgruparCliente.AutoSize = True
        Me.ChAgruparCliente.Location = New System.Drawing.Point(268, 34)
        Me.ChAgruparCliente.Name = "ChAgruparCliente"
        Me.ChAgruparCliente.Size = New System.Drawing.Size(58, 17)
        Me.ChAgruparCliente.TabIndex = 14
        Me.ChAgruparCliente.Text = "Cliente"
        Me.ChAgruparCliente.UseVisualStyleBackColor = True
        '
        'ChAgruparMarca
        '
        Me.ChAgruparMarca.AutoSize = True
        Me.ChAgruparMarca.Location = New System.Drawing.Point(202, 11)
        Me.ChAgruparMarca.Name = "ChAgruparMarca"
        Me.ChAgruparMarca.Size = New System.Drawing.Size(56, 17)
        Me.ChAgruparMarca.TabIndex = 13
        Me.ChAgruparMarca.Text = "Marca"
        Me.ChAgruparMarca.UseVisualStyleBackColor = True
        '
        'CHAgruparOperario
        '
        Me.CHAgruparOperario.AutoSize = True
        Me.CHAgruparOperario.Location = New System.Drawing.Point(202, 34)
        Me.CHAgruparOperario.Name = "CHAgruparOperario"
        Me.CHAgruparOperario.Size = New System.Drawing.Size(66, 17)
        Me.CHAgruparOperario.TabIndex = 12
        Me.CHAgruparOperario.Text = "Operario"
        Me.CHAgruparOperario.UseVisualStyleBackColor = True
        '
        'ChAgruparFechaPref
        '
        Me.ChAgruparFechaPref.AutoSize = True
        Me.ChAgruparFechaPref.Location = New System.Drawing.Point(730, 34)
        Me.ChAgruparFechaPref.Name = "ChAgruparFechaPref"
        Me.ChAgruparFechaPref.Size = New System.Drawing.Size(86, 17)
        Me.ChAgruparFechaPref.TabIndex = 11
        Me.ChAgruparFechaPref.Text = "F. preferente"
        Me.ChAgruparFechaPref.UseVisualStyleBackColor = True
        '
        'ChAgruparFechaCaducidad
        '
        Me.ChAgruparFechaCaducidad.AutoSize = True
        Me.ChAgruparFechaCaducidad.Location = New System.Drawing.Point(730, 11)
        Me.ChAgruparFechaCaducidad.Name = "ChAgruparFechaCaducidad"
        Me.ChAgruparFechaCaducidad.Size = New System.Drawing.Size(88, 17)
        Me.ChAgruparFechaCaducidad.TabIndex = 10
        Me.ChAgruparFechaCaducidad.Text = "F. caducidad"
        Me.ChAgruparFechaCaducidad.UseVisualStyleBackColor = True
        '
        'ChAgruparDestino
        '
        Me.ChAgruparDestino.AutoSize = True
        Me.ChAgruparDestino.Location = New System.Drawing.Point(86, 34)
        Me.ChAgruparDestino.Name = "ChAgruparDestino"
        Me.ChAgruparDestino.Size = New System.Drawing.Size(62, 17)
        Me.ChAgruparDestino.TabIndex = 9
        Me.ChAgruparDestino.Text = "Destino"
        Me.ChAgruparDestino.UseVisualStyleBackColor = True
        '
        'ChAgruparOrigen
        '
        Me.ChAgruparOrigen.AutoSize = True
        Me.ChAgruparOrigen.Location = New System.Drawing.Point(86, 11)
        Me.ChAgruparOrigen.Name = "ChAgruparOrigen"
        Me.ChAgruparOrigen.Size = New System.Drawing.Size(57, 17)
        Me.ChAgruparOrigen.TabIndex = 8
        Me.ChAgruparOrigen.Text = "Origen"
        Me.ChAgruparOrigen.UseVisualStyleBackColor = True
        '
        'ChAgruparFechaExpedicion
        '
        Me.ChAgruparFechaExpedicion.AutoSize = True
        Me.ChAgruparFechaExpedicion.Location = New System.Drawing.Point(505, 34)
        Me.ChAgruparFechaExpedicion.Name = "ChAgruparFechaExpedicion"
        Me.ChAgruparFechaExpedicion.Size = New System.Drawing.Size(89, 17)
        Me.ChAgruparFechaExpedicion.TabIndex = 7
        Me.ChAgruparFechaExpedicion.Text = "F. expedición"
        Me.ChAgruparFechaExpedicion.UseVisualStyleBackColor = True
        '
        'ChAgruparFechaEntradaTransformacion
        '
        Me.ChAgruparFechaEntradaTransformacion.AutoSize = True
        Me.ChAgruparFechaEntradaTransformacion.Location = New System.Drawing.Point(596, 11)
        Me.ChAgruparFechaEntradaTransformacion.Name = "ChAgruparFechaEntradaTransformacion"
        Me.ChAgruparFechaEntradaTransformacion.Size = New System.Drawing.Size(128, 17)
        Me.ChAgruparFechaEntradaTransformacion.TabIndex = 6
        Me.ChAgruparFechaEntradaTransformacion.Text = "F. entr.transformación"
        Me.ChAgruparFechaEntradaTransformacion.UseVisualStyleBackColor = True
        '
        'ChAgruparFechaProduccion
        '
        Me.ChAgruparFechaProduccion.AutoSize = True
        Me.ChAgruparFechaProduccion.Location = New System.Drawing.Point(596, 34)
        Me.ChAgruparFechaProduccion.Name = "ChAgruparFechaProduccion"
        Me.ChAgruparFechaProduccion.Size = New System.Drawing.Size(91, 17)
        Me.ChAgruparFechaProduccion.TabIndex = 5
        Me.ChAgruparFechaProduccion.Text = "F. producción"
        Me.ChAgruparFechaProduccion.UseVisualStyleBackColor = True
        '
        'ChAgruparFechaRecepcion
        '
        Me.ChAgruparFechaRecepcion.AutoSize = True
        Me.ChAgruparFechaRecepcion.Location = New System.Drawing.Point(505, 11)
        Me.ChAgruparFechaRecepcion.Name = "ChAgruparFechaRecepcion"
        Me.ChAgruparFechaRecepcion.Size = New System.Drawing.Size(85, 17)
        Me.ChAgruparFechaRecepcion.TabIndex = 4
        Me.ChAgruparFechaRecepcion.Text = "F. recepción"
        Me.ChAgruparFechaRecepcion.UseVisualStyleBackColor = True
        '
        'ChAgruparPalet
        '
        Me.ChAgruparPalet.AutoSize = True
        Me.ChAgruparPalet.Location = New System.Drawing.Point(148, 11)
        Me.ChAgruparPalet.Name = "ChAgruparPalet"
        Me.ChAgruparPalet.Size = New System.Drawing.Size(50, 17)
        Me.ChAgruparPalet.TabIndex = 3
        Me.ChAgruparPalet.Text = "Palet"
        Me.ChAgruparPalet.UseVisualStyleBackColor = True
        '
        'ChAgruparCaja
        '
        Me.ChAgruparCaja.AutoSize = True
        Me.ChAgruparCaja.Location = New System.Drawing.Point(148, 34)
        Me.ChAgruparCaja.Name = "ChAgruparCaja"
        Me.ChAgruparCaja.Size = New System.Drawing.Size(47, 17)
        Me.ChAgruparCaja.TabIndex = 2
        Me.ChAgruparCaja.Text = "Caja"
        Me.ChAgruparCaja.UseVisualStyleBackColor = True
        '
        'ChAgruparUbicacion
        '
        Me.ChAgruparUbicacion.AutoSize = True
        Me.ChAgruparUbicacion.Location = New System.Drawing.Point(12, 34)
        Me.ChAgruparUbicacion.Name = "ChAgruparUbicacion"
        Me.ChAgruparUbicacion.Size = New System.Drawing.Size(74, 17)
        Me.ChAgruparUbicacion.TabIndex = 1
        Me.ChAgruparUbicacion.Text = "Ubicación"
        Me.ChAgruparUbicacion.UseVisualStyleBackColor = True
        '
        'ChAgruparArticulo
        '
        Me.ChAgruparArticulo.AutoSize = True
        Me.ChAgruparArticulo.Checked = True
        Me.ChAgruparArticulo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChAgruparArticulo.Location = New System.Drawing.Point(12, 11)
        Me.ChAgruparArticulo.Name = "ChAgruparArticulo"
        Me.ChAgruparArticulo.Size = New System.Drawing.Size(63, 17)
        Me.ChAgruparArticulo.TabIndex = 0
        Me.ChAgruparArticulo.Text = "Artículo"
        Me.ChAgruparArticulo.UseVisualStyleBackColor = True
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label60.Location = New System.Drawing.Point(3, 9)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(98, 13)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "Agrupar elementos:"
        '
        'RaAgrupados
        '
        Me.RaAgrupados.AutoSize = True
        Me.RaAgrupados.Location = New System.Drawing.Point(27, 43)
        Me.RaAgrupados.Name = "RaAgrupados"
        Me.RaAgrupados.Size = New System.Drawing.Size(106, 17)
        Me.RaAgrupados.TabIndex = 1
        Me.RaAgrupados.Text = "Datos agrupados"
        Me.RaAgrupados.UseVisualStyleBackColor = True
        '
        'RaSinAgrupar
        '
        Me.RaSinAgrupar.AutoSize = True
        Me.RaSinAgrupar.Checked = True
        Me.RaSinAgrupar.Location = New System.Drawing.Point(27, 25)
        Me.RaSinAgrupar.Name = "RaSinAgrupar"
        Me.RaSinAgrupar.Size = New System.Drawing.Size(79, 17)
        Me.RaSinAgrupar.TabIndex = 0
        Me.RaSinAgrupar.TabStop = True
        Me.RaSinAgrupar.Text = "Sin agrupar"
        Me.RaSinAgrupar.UseVisualStyleBackColor = True
        '
        'TabFiltro
        '
        Me.TabFiltro.Controls.Add(Me.GroupBox4)
        Me.TabFiltro.Controls.Add(Me.GroupBox3)
        Me.TabFiltro.Controls.Add(Me.GrPaises)
        Me.TabFiltro.Controls.Add(Me.GrAgrupacion)
        Me.TabFiltro.Controls.Add(Me.GrMatanza)
        Me.TabFiltro.Controls.Add(Me.GrProduccion)
        Me.TabFiltro.Controls.Add(Me.GrVentas)
        Me.TabFiltro.Controls.Add(Me.GrEntrTransformacion)
        Me.TabFiltro.Controls.Add(Me.GrCompra)
        Me.TabFiltro.Controls.Add(Me.GrGeneral)
        Me.TabFiltro.Location = New System.Drawing.Point(4, 22)
        Me.TabFiltro.Name = "TabFiltro"
        Me.TabFiltro.Size = New System.Drawing.Size(1176, 531)
        Me.TabFiltro.TabIndex = 1
        Me.TabFiltro.Text = "Filtros"
        Me.TabFiltro.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.TFichaDac)
        Me.GroupBox4.Controls.Add(Me.LFichaDac)
        Me.GroupBox4.Controls.Add(Me.TIdContainer)
        Me.GroupBox4.Controls.Add(Me.Label36)
        Me.GroupBox4.Controls.Add(Me.TIdOrigen)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.BMarca)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me.TMarca)
        Me.GroupBox4.Controls.Add(Me.LMarca)
        Me.GroupBox4.Controls.Add(Me.CoFinalizado)
        Me.GroupBox4.Controls.Add(Me.GroupBox7)
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.CoPrecios)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox4.Location = New System.Drawing.Point(859, 326)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(301, 189)
        Me.GroupBox4.TabIndex = 46
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Varios"
        '
        'TFichaDac
        '
        Me.TFichaDac.AcceptsReturn = True
        Me.TFichaDac.BackColor = System.Drawing.SystemColors.Window
        Me.TFichaDac.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFichaDac.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFichaDac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFichaDac.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFichaDac.Location = New System.Drawing.Point(227, 106)
        Me.TFichaDac.MaxLength = 0
        Me.TFichaDac.Name = "TFichaDac"
        Me.TFichaDac.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFichaDac.Size = New System.Drawing.Size(68, 20)
        Me.TFichaDac.TabIndex = 98
        '
        'LFichaDac
        '
        Me.LFichaDac.AutoSize = True
        Me.LFichaDac.BackColor = System.Drawing.Color.Transparent
        Me.LFichaDac.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFichaDac.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFichaDac.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFichaDac.Location = New System.Drawing.Point(159, 110)
        Me.LFichaDac.Name = "LFichaDac"
        Me.LFichaDac.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFichaDac.Size = New System.Drawing.Size(58, 13)
        Me.LFichaDac.TabIndex = 99
        Me.LFichaDac.Text = "Ficha DAC"
        '
        'TIdContainer
        '
        Me.TIdContainer.AcceptsReturn = True
        Me.TIdContainer.BackColor = System.Drawing.SystemColors.Window
        Me.TIdContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TIdContainer.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIdContainer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIdContainer.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIdContainer.Location = New System.Drawing.Point(227, 155)
        Me.TIdContainer.MaxLength = 0
        Me.TIdContainer.Name = "TIdContainer"
        Me.TIdContainer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIdContainer.Size = New System.Drawing.Size(68, 20)
        Me.TIdContainer.TabIndex = 94
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(160, 157)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(63, 13)
        Me.Label36.TabIndex = 95
        Me.Label36.Text = "Id container"
        '
        'TIdOrigen
        '
        Me.TIdOrigen.AcceptsReturn = True
        Me.TIdOrigen.BackColor = System.Drawing.SystemColors.Window
        Me.TIdOrigen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TIdOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIdOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TIdOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIdOrigen.Location = New System.Drawing.Point(210, 130)
        Me.TIdOrigen.MaxLength = 0
        Me.TIdOrigen.Name = "TIdOrigen"
        Me.TIdOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIdOrigen.Size = New System.Drawing.Size(85, 20)
        Me.TIdOrigen.TabIndex = 90
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(160, 132)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(48, 13)
        Me.Label14.TabIndex = 91
        Me.Label14.Text = "Id origen"
        '
        'BMarca
        '
        Me.BMarca.BackColor = System.Drawing.SystemColors.Control
        Me.BMarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMarca.Location = New System.Drawing.Point(258, 46)
        Me.BMarca.Name = "BMarca"
        Me.BMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMarca.Size = New System.Drawing.Size(33, 21)
        Me.BMarca.TabIndex = 35
        Me.BMarca.TabStop = False
        Me.BMarca.Text = "..."
        Me.BMarca.UseVisualStyleBackColor = False
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(3, 41)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(21, 13)
        Me.Label58.TabIndex = 89
        Me.Label58.Text = "Fin"
        '
        'TMarca
        '
        Me.TMarca.AcceptsReturn = True
        Me.TMarca.BackColor = System.Drawing.SystemColors.Window
        Me.TMarca.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TMarca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMarca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMarca.Location = New System.Drawing.Point(214, 46)
        Me.TMarca.MaxLength = 0
        Me.TMarca.Name = "TMarca"
        Me.TMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMarca.Size = New System.Drawing.Size(44, 20)
        Me.TMarca.TabIndex = 33
        '
        'LMarca
        '
        Me.LMarca.AutoSize = True
        Me.LMarca.BackColor = System.Drawing.Color.Transparent
        Me.LMarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.LMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LMarca.Location = New System.Drawing.Point(171, 50)
        Me.LMarca.Name = "LMarca"
        Me.LMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LMarca.Size = New System.Drawing.Size(37, 13)
        Me.LMarca.TabIndex = 34
        Me.LMarca.Text = "Marca"
        '
        'CoFinalizado
        '
        Me.CoFinalizado.BackColor = System.Drawing.SystemColors.Window
        Me.CoFinalizado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFinalizado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFinalizado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFinalizado.Location = New System.Drawing.Point(51, 37)
        Me.CoFinalizado.Name = "CoFinalizado"
        Me.CoFinalizado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFinalizado.Size = New System.Drawing.Size(106, 21)
        Me.CoFinalizado.TabIndex = 88
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.TFPrefHasta)
        Me.GroupBox7.Controls.Add(Me.TFPrefDesde)
        Me.GroupBox7.Controls.Add(Me.Label56)
        Me.GroupBox7.Controls.Add(Me.Label57)
        Me.GroupBox7.Controls.Add(Me.BFPrefHasta)
        Me.GroupBox7.Controls.Add(Me.BFPrefDesde)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox7.Location = New System.Drawing.Point(5, 125)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox7.Size = New System.Drawing.Size(147, 57)
        Me.GroupBox7.TabIndex = 45
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Fechas preferente"
        '
        'TFPrefHasta
        '
        Me.TFPrefHasta.AcceptsReturn = True
        Me.TFPrefHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFPrefHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFPrefHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFPrefHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFPrefHasta.Location = New System.Drawing.Point(40, 35)
        Me.TFPrefHasta.MaxLength = 0
        Me.TFPrefHasta.Name = "TFPrefHasta"
        Me.TFPrefHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFPrefHasta.Size = New System.Drawing.Size(68, 20)
        Me.TFPrefHasta.TabIndex = 31
        '
        'TFPrefDesde
        '
        Me.TFPrefDesde.AcceptsReturn = True
        Me.TFPrefDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFPrefDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFPrefDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFPrefDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFPrefDesde.Location = New System.Drawing.Point(40, 14)
        Me.TFPrefDesde.MaxLength = 0
        Me.TFPrefDesde.Name = "TFPrefDesde"
        Me.TFPrefDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFPrefDesde.Size = New System.Drawing.Size(68, 20)
        Me.TFPrefDesde.TabIndex = 33
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(4, 18)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(38, 13)
        Me.Label56.TabIndex = 35
        Me.Label56.Text = "Desde"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(4, 39)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(35, 13)
        Me.Label57.TabIndex = 34
        Me.Label57.Text = "Hasta"
        '
        'BFPrefHasta
        '
        Me.BFPrefHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFPrefHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFPrefHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFPrefHasta.Location = New System.Drawing.Point(108, 35)
        Me.BFPrefHasta.Name = "BFPrefHasta"
        Me.BFPrefHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFPrefHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFPrefHasta.TabIndex = 30
        Me.BFPrefHasta.TabStop = False
        Me.BFPrefHasta.Text = "..."
        Me.BFPrefHasta.UseVisualStyleBackColor = False
        '
        'BFPrefDesde
        '
        Me.BFPrefDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFPrefDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFPrefDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFPrefDesde.Location = New System.Drawing.Point(108, 14)
        Me.BFPrefDesde.Name = "BFPrefDesde"
        Me.BFPrefDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFPrefDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFPrefDesde.TabIndex = 32
        Me.BFPrefDesde.TabStop = False
        Me.BFPrefDesde.Text = "..."
        Me.BFPrefDesde.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.TFCadHasta)
        Me.GroupBox5.Controls.Add(Me.TFCadDesde)
        Me.GroupBox5.Controls.Add(Me.Label54)
        Me.GroupBox5.Controls.Add(Me.Label55)
        Me.GroupBox5.Controls.Add(Me.BFCadHasta)
        Me.GroupBox5.Controls.Add(Me.BFCadDesde)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox5.Location = New System.Drawing.Point(5, 62)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(147, 57)
        Me.GroupBox5.TabIndex = 44
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fechas caducidad"
        '
        'TFCadHasta
        '
        Me.TFCadHasta.AcceptsReturn = True
        Me.TFCadHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFCadHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFCadHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFCadHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFCadHasta.Location = New System.Drawing.Point(40, 35)
        Me.TFCadHasta.MaxLength = 0
        Me.TFCadHasta.Name = "TFCadHasta"
        Me.TFCadHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFCadHasta.Size = New System.Drawing.Size(68, 20)
        Me.TFCadHasta.TabIndex = 31
        '
        'TFCadDesde
        '
        Me.TFCadDesde.AcceptsReturn = True
        Me.TFCadDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFCadDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFCadDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFCadDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFCadDesde.Location = New System.Drawing.Point(40, 14)
        Me.TFCadDesde.MaxLength = 0
        Me.TFCadDesde.Name = "TFCadDesde"
        Me.TFCadDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFCadDesde.Size = New System.Drawing.Size(68, 20)
        Me.TFCadDesde.TabIndex = 33
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(4, 18)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(38, 13)
        Me.Label54.TabIndex = 35
        Me.Label54.Text = "Desde"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(4, 39)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(35, 13)
        Me.Label55.TabIndex = 34
        Me.Label55.Text = "Hasta"
        '
        'BFCadHasta
        '
        Me.BFCadHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFCadHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFCadHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFCadHasta.Location = New System.Drawing.Point(108, 35)
        Me.BFCadHasta.Name = "BFCadHasta"
        Me.BFCadHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFCadHasta.Size = New System.Drawing.Size(33, 21)
        Me.BFCadHasta.TabIndex = 30
        Me.BFCadHasta.TabStop = False
        Me.BFCadHasta.Text = "..."
        Me.BFCadHasta.UseVisualStyleBackColor = False
        '
        'BFCadDesde
        '
        Me.BFCadDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFCadDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFCadDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFCadDesde.Location = New System.Drawing.Point(108, 14)
        Me.BFCadDesde.Name = "BFCadDesde"
        Me.BFCadDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFCadDesde.Size = New System.Drawing.Size(33, 21)
        Me.BFCadDesde.TabIndex = 32
        Me.BFCadDesde.TabStop = False
        Me.BFCadDesde.Text = "..."
        Me.BFCadDesde.UseVisualStyleBackColor = False
        '
        'CoPrecios
        '
        Me.CoPrecios.Location = New System.Drawing.Point(51, 14)
        Me.CoPrecios.Name = "CoPrecios"
        Me.CoPrecios.Size = New System.Drawing.Size(106, 21)
        Me.CoPrecios.TabIndex = 43
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(3, 19)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(42, 13)
        Me.Label53.TabIndex = 25
        Me.Label53.Text = "Precios"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.TLote)
        Me.GroupBox3.Controls.Add(Me.TSeriePr)
        Me.GroupBox3.Controls.Add(Me.BSeriePr)
        Me.GroupBox3.Controls.Add(Me.LLote)
        Me.GroupBox3.Controls.Add(Me.TLote2)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.LSeries)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(859, 238)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(163, 82)
        Me.GroupBox3.TabIndex = 45
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "(Versiones anteriores)"
        '
        'TLote
        '
        Me.TLote.AcceptsReturn = True
        Me.TLote.BackColor = System.Drawing.SystemColors.Window
        Me.TLote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote.Location = New System.Drawing.Point(54, 14)
        Me.TLote.MaxLength = 0
        Me.TLote.Name = "TLote"
        Me.TLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote.Size = New System.Drawing.Size(97, 20)
        Me.TLote.TabIndex = 21
        '
        'TSeriePr
        '
        Me.TSeriePr.AcceptsReturn = True
        Me.TSeriePr.BackColor = System.Drawing.SystemColors.Window
        Me.TSeriePr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TSeriePr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSeriePr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSeriePr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSeriePr.Location = New System.Drawing.Point(54, 56)
        Me.TSeriePr.MaxLength = 0
        Me.TSeriePr.Name = "TSeriePr"
        Me.TSeriePr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSeriePr.Size = New System.Drawing.Size(65, 20)
        Me.TSeriePr.TabIndex = 27
        '
        'BSeriePr
        '
        Me.BSeriePr.BackColor = System.Drawing.SystemColors.Control
        Me.BSeriePr.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSeriePr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSeriePr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSeriePr.Location = New System.Drawing.Point(119, 56)
        Me.BSeriePr.Name = "BSeriePr"
        Me.BSeriePr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSeriePr.Size = New System.Drawing.Size(33, 21)
        Me.BSeriePr.TabIndex = 26
        Me.BSeriePr.TabStop = False
        Me.BSeriePr.Text = "..."
        Me.BSeriePr.UseVisualStyleBackColor = False
        '
        'LLote
        '
        Me.LLote.AutoSize = True
        Me.LLote.BackColor = System.Drawing.Color.Transparent
        Me.LLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLote.Location = New System.Drawing.Point(10, 19)
        Me.LLote.Name = "LLote"
        Me.LLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLote.Size = New System.Drawing.Size(28, 13)
        Me.LLote.TabIndex = 25
        Me.LLote.Text = "Lote"
        '
        'TLote2
        '
        Me.TLote2.AcceptsReturn = True
        Me.TLote2.BackColor = System.Drawing.SystemColors.Window
        Me.TLote2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TLote2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote2.Location = New System.Drawing.Point(54, 35)
        Me.TLote2.MaxLength = 0
        Me.TLote2.Name = "TLote2"
        Me.TLote2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote2.Size = New System.Drawing.Size(97, 20)
        Me.TLote2.TabIndex = 30
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(10, 40)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Lote2"
        '
        'LSeries
        '
        Me.LSeries.AutoSize = True
        Me.LSeries.BackColor = System.Drawing.Color.Transparent
        Me.LSeries.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSeries.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSeries.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSeries.Location = New System.Drawing.Point(10, 60)
        Me.LSeries.Name = "LSeries"
        Me.LSeries.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSeries.Size = New System.Drawing.Size(31, 13)
        Me.LSeries.TabIndex = 28
        Me.LSeries.Text = "Serie"
        '
        'GrPaises
        '
        Me.GrPaises.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrPaises.Controls.Add(Me.TNrsDes)
        Me.GrPaises.Controls.Add(Me.Label45)
        Me.GrPaises.Controls.Add(Me.TPaisDes)
        Me.GrPaises.Controls.Add(Me.Label44)
        Me.GrPaises.Controls.Add(Me.TPaisOri)
        Me.GrPaises.Controls.Add(Me.Label41)
        Me.GrPaises.Controls.Add(Me.TPaisCri)
        Me.GrPaises.Controls.Add(Me.Label42)
        Me.GrPaises.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrPaises.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrPaises.Location = New System.Drawing.Point(800, 125)
        Me.GrPaises.Name = "GrPaises"
        Me.GrPaises.Size = New System.Drawing.Size(163, 111)
        Me.GrPaises.TabIndex = 44
        Me.GrPaises.TabStop = False
        Me.GrPaises.Text = "Países"
        Me.GrPaises.Visible = False
        '
        'TNrsDes
        '
        Me.TNrsDes.AcceptsReturn = True
        Me.TNrsDes.BackColor = System.Drawing.SystemColors.Window
        Me.TNrsDes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TNrsDes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNrsDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNrsDes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNrsDes.Location = New System.Drawing.Point(57, 81)
        Me.TNrsDes.MaxLength = 0
        Me.TNrsDes.Name = "TNrsDes"
        Me.TNrsDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNrsDes.Size = New System.Drawing.Size(100, 20)
        Me.TNrsDes.TabIndex = 31
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label45.Location = New System.Drawing.Point(0, 85)
        Me.Label45.Name = "Label45"
        Me.Label45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label45.Size = New System.Drawing.Size(59, 13)
        Me.Label45.TabIndex = 32
        Me.Label45.Text = "NRS desp."
        '
        'TPaisDes
        '
        Me.TPaisDes.AcceptsReturn = True
        Me.TPaisDes.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisDes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPaisDes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisDes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPaisDes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisDes.Location = New System.Drawing.Point(57, 60)
        Me.TPaisDes.MaxLength = 0
        Me.TPaisDes.Name = "TPaisDes"
        Me.TPaisDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisDes.Size = New System.Drawing.Size(100, 20)
        Me.TPaisDes.TabIndex = 29
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(-1, 64)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(60, 13)
        Me.Label44.TabIndex = 30
        Me.Label44.Text = "P.despiece"
        '
        'TPaisOri
        '
        Me.TPaisOri.AcceptsReturn = True
        Me.TPaisOri.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisOri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPaisOri.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisOri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPaisOri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisOri.Location = New System.Drawing.Point(57, 18)
        Me.TPaisOri.MaxLength = 0
        Me.TPaisOri.Name = "TPaisOri"
        Me.TPaisOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisOri.Size = New System.Drawing.Size(100, 20)
        Me.TPaisOri.TabIndex = 27
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(2, 22)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(41, 13)
        Me.Label41.TabIndex = 28
        Me.Label41.Text = "Nacido"
        '
        'TPaisCri
        '
        Me.TPaisCri.AcceptsReturn = True
        Me.TPaisCri.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisCri.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPaisCri.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisCri.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPaisCri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisCri.Location = New System.Drawing.Point(57, 39)
        Me.TPaisCri.MaxLength = 0
        Me.TPaisCri.Name = "TPaisCri"
        Me.TPaisCri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisCri.Size = New System.Drawing.Size(100, 20)
        Me.TPaisCri.TabIndex = 21
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(1, 43)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(37, 13)
        Me.Label42.TabIndex = 25
        Me.Label42.Text = "Criado"
        '
        'GrAgrupacion
        '
        Me.GrAgrupacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrAgrupacion.Controls.Add(Me.TDespiece)
        Me.GrAgrupacion.Controls.Add(Me.Label52)
        Me.GrAgrupacion.Controls.Add(Me.BDespiece)
        Me.GrAgrupacion.Controls.Add(Me.TPalet)
        Me.GrAgrupacion.Controls.Add(Me.Label40)
        Me.GrAgrupacion.Controls.Add(Me.TPartidaT)
        Me.GrAgrupacion.Controls.Add(Me.Label16)
        Me.GrAgrupacion.Controls.Add(Me.TGrupoCaja)
        Me.GrAgrupacion.Controls.Add(Me.Label38)
        Me.GrAgrupacion.Controls.Add(Me.BPartida)
        Me.GrAgrupacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
End Namespace
