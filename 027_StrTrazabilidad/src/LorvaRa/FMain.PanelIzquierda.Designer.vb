Namespace LorvaRa
Partial Class FMain
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMain))
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_Almacen)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_Ventas)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.TS_Transformacion)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.BarraSuperiorIzq)
        Me.SplitPanelIzda.Panel1.Controls.Add(Me.PanelIzdaSup)
        Me.SplitPanelIzda.Panel2.AutoScroll = True
        Me.SplitPanelIzda.Panel2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_Deposito)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_MatanzaPorcino)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_Ventas)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_Compras)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_Transformacion)
        Me.SplitPanelIzda.Panel2.Controls.Add(Me.RaP_Almacen)
        Me.SplitPanelIzda.Panel2MinSize = 50
        Me.SplitPanelIzda.Size = New System.Drawing.Size(207, 549)
        Me.SplitPanelIzda.SplitterDistance = 351
        Me.SplitPanelIzda.TabIndex = 12
        '
        'TS_MatanzaPorcino
        '
        Me.TS_MatanzaPorcino.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.MatanzaPorcinoButton, Me.TSB_MatanzaPorcinoResumen, Me.ToolStripSeparator62, Me.ToolStripButton3, Me.TsbMatanzaPorcinoPartidas, Me.ToolStripSeparator68, Me.TSB_PreciosPrimera, Me.ToolStripSeparator71, Me.TSB_Planificacion, Me.TSB_MatanzaClasificacion})
        Me.TS_MatanzaPorcino.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_MatanzaPorcino.Location = New System.Drawing.Point(0, 51)
        Me.TS_MatanzaPorcino.Name = "TS_MatanzaPorcino"
        Me.TS_MatanzaPorcino.Size = New System.Drawing.Size(207, 223)
        Me.TS_MatanzaPorcino.TabIndex = 19
        Me.TS_MatanzaPorcino.Text = "ToolStrip2"
        Me.TS_MatanzaPorcino.Visible = False
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(205, 16)
        Me.ToolStripLabel1.Text = "Matanza de porcino"
        '
        'MatanzaPorcinoButton
        '
        Me.MatanzaPorcinoButton.Image = CType(resources.GetObject("MatanzaPorcinoButton.Image"), System.Drawing.Image)
        Me.MatanzaPorcinoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MatanzaPorcinoButton.Name = "MatanzaPorcinoButton"
        Me.MatanzaPorcinoButton.Size = New System.Drawing.Size(205, 20)
        Me.MatanzaPorcinoButton.Text = "Listado de matanza"
        '
        'TSB_MatanzaPorcinoResumen
        '
        Me.TSB_MatanzaPorcinoResumen.Image = My.Resources.Imagenes.ActualSizeHS
        Me.TSB_MatanzaPorcinoResumen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MatanzaPorcinoResumen.Name = "TSB_MatanzaPorcinoResumen"
        Me.TSB_MatanzaPorcinoResumen.Size = New System.Drawing.Size(205, 20)
        Me.TSB_MatanzaPorcinoResumen.Text = "Resumen de matanza"
        '
        'ToolStripSeparator62
        '
        Me.ToolStripSeparator62.Name = "ToolStripSeparator62"
        Me.ToolStripSeparator62.Size = New System.Drawing.Size(205, 6)
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(205, 19)
        Me.ToolStripButton3.Text = "Liquidaciones"
        '
        'TsbMatanzaPorcinoPartidas
        '
        Me.TsbMatanzaPorcinoPartidas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TsbMatanzaPorcinoPartidas.Image = CType(resources.GetObject("TsbMatanzaPorcinoPartidas.Image"), System.Drawing.Image)
        Me.TsbMatanzaPorcinoPartidas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbMatanzaPorcinoPartidas.Name = "TsbMatanzaPorcinoPartidas"
        Me.TsbMatanzaPorcinoPartidas.Size = New System.Drawing.Size(205, 19)
        Me.TsbMatanzaPorcinoPartidas.Text = "Partidas"
        '
        'ToolStripSeparator68
        '
        Me.ToolStripSeparator68.Name = "ToolStripSeparator68"
        Me.ToolStripSeparator68.Size = New System.Drawing.Size(205, 6)
        '
        'TSB_PreciosPrimera
        '
        Me.TSB_PreciosPrimera.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PreciosPrimera.Name = "TSB_PreciosPrimera"
        Me.TSB_PreciosPrimera.Size = New System.Drawing.Size(205, 19)
        Me.TSB_PreciosPrimera.Text = "Precios de la primera"
        '
        'ToolStripSeparator71
        '
        Me.ToolStripSeparator71.Name = "ToolStripSeparator71"
        Me.ToolStripSeparator71.Size = New System.Drawing.Size(205, 6)
        '
        'TSB_Planificacion
        '
        Me.TSB_Planificacion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Planificacion.Name = "TSB_Planificacion"
        Me.TSB_Planificacion.Size = New System.Drawing.Size(205, 19)
        Me.TSB_Planificacion.Text = "Planificación de matanza"
        '
        'TSB_MatanzaClasificacion
        '
        Me.TSB_MatanzaClasificacion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_MatanzaClasificacion.Image = CType(resources.GetObject("TSB_MatanzaClasificacion.Image"), System.Drawing.Image)
        Me.TSB_MatanzaClasificacion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MatanzaClasificacion.Name = "TSB_MatanzaClasificacion"
        Me.TSB_MatanzaClasificacion.Size = New System.Drawing.Size(205, 19)
        Me.TSB_MatanzaClasificacion.Text = "Clasificación de matanza"
        '
        'TS_MostrarPanel
        '
        Me.TS_MostrarPanel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMostrarPanel})
        Me.TS_MostrarPanel.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_MostrarPanel.Location = New System.Drawing.Point(0, 51)
        Me.TS_MostrarPanel.Name = "TS_MostrarPanel"
        Me.TS_MostrarPanel.Size = New System.Drawing.Size(190, 250)
        Me.TS_MostrarPanel.TabIndex = 23
        Me.TS_MostrarPanel.Text = "ToolStrip1"
        Me.TS_MostrarPanel.Visible = False
        '
        'ToolStripMostrarPanel
        '
        Me.ToolStripMostrarPanel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolStripMostrarPanel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripMostrarPanel.Name = "ToolStripMostrarPanel"
        Me.ToolStripMostrarPanel.Size = New System.Drawing.Size(188, 217)
        Me.ToolStripMostrarPanel.Text = "Haga CLICK para mostrar panel vertical"
        Me.ToolStripMostrarPanel.TextDirection = System.Windows.Forms.ToolStripTextDirection.Vertical90
        '
        'TS_Compras
        '
        Me.TS_Compras.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TS_Compras.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprasLOfertas, Me.ComprasOfertaNueva, Me.ComprasOfertaLista, Me.ToolStripSeparator35, Me.ToolStripLabel3, Me.ComprasPedNuevo, Me.ComprasPedLista, Me.ComprasRecepcion, Me.ToolStripSeparator37, Me.ToolStripLabel4, Me.ComprasAlbNuevo, Me.ComprasAlbLista, Me.ComprasAlbListaElementos, Me.ToolStripSeparator38, Me.ToolStripLabel5, Me.ComprasFraNueva, Me.ComprasFraLista})
        Me.TS_Compras.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_Compras.Location = New System.Drawing.Point(0, 51)
        Me.TS_Compras.Name = "TS_Compras"
        Me.TS_Compras.Size = New System.Drawing.Size(190, 354)
        Me.TS_Compras.TabIndex = 18
        Me.TS_Compras.Text = "ToolStrip2"
        Me.TS_Compras.Visible = False
        '
        'ComprasLOfertas
        '
        Me.ComprasLOfertas.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ComprasLOfertas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ComprasLOfertas.Name = "ComprasLOfertas"
        Me.ComprasLOfertas.Size = New System.Drawing.Size(188, 16)
        Me.ComprasLOfertas.Text = "Ofertas de proveedores"
        '
        'ComprasOfertaNueva
        '
        Me.ComprasOfertaNueva.Image = My.Resources.Imagenes.NewDocumentHS
        Me.ComprasOfertaNueva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasOfertaNueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasOfertaNueva.Name = "ComprasOfertaNueva"
        Me.ComprasOfertaNueva.Size = New System.Drawing.Size(188, 20)
        Me.ComprasOfertaNueva.Text = "Nueva oferta"
        '
        'ComprasOfertaLista
        '
        Me.ComprasOfertaLista.Image = My.Resources.Imagenes.Ofertas_161
        Me.ComprasOfertaLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasOfertaLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasOfertaLista.Name = "ComprasOfertaLista"
        Me.ComprasOfertaLista.Size = New System.Drawing.Size(188, 20)
        Me.ComprasOfertaLista.Text = "Lista de ofertas"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(188, 6)
        '
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(188, 16)
        Me.ToolStripLabel3.Text = "Pedidos a proveedor"
        '
        'ComprasPedNuevo
        '
        Me.ComprasPedNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.ComprasPedNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasPedNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasPedNuevo.Name = "ComprasPedNuevo"
        Me.ComprasPedNuevo.Size = New System.Drawing.Size(188, 20)
        Me.ComprasPedNuevo.Text = "Nuevo pedido"
        '
        'ComprasPedLista
        '
        Me.ComprasPedLista.Image = My.Resources.Imagenes.Pedido_16
        Me.ComprasPedLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasPedLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasPedLista.Name = "ComprasPedLista"
        Me.ComprasPedLista.Size = New System.Drawing.Size(188, 20)
        Me.ComprasPedLista.Text = "Lista de pedidos"
        '
        'ComprasRecepcion
        '
        Me.ComprasRecepcion.Image = My.Resources.Imagenes.EditCodeHS
        Me.ComprasRecepcion.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasRecepcion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasRecepcion.Name = "ComprasRecepcion"
        Me.ComprasRecepcion.Size = New System.Drawing.Size(188, 20)
        Me.ComprasRecepcion.Text = "Recepción"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(188, 6)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(188, 16)
        Me.ToolStripLabel4.Text = "Albaranes de compra"
        '
        'ComprasAlbNuevo
        '
        Me.ComprasAlbNuevo.Image = CType(resources.GetObject("ComprasAlbNuevo.Image"), System.Drawing.Image)
        Me.ComprasAlbNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasAlbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasAlbNuevo.Name = "ComprasAlbNuevo"
        Me.ComprasAlbNuevo.Size = New System.Drawing.Size(188, 20)
        Me.ComprasAlbNuevo.Text = "Nuevo albarán"
        '
        'ComprasAlbLista
        '
        Me.ComprasAlbLista.Image = My.Resources.Imagenes.Albaran_16
        Me.ComprasAlbLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasAlbLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasAlbLista.Name = "ComprasAlbLista"
        Me.ComprasAlbLista.Size = New System.Drawing.Size(188, 20)
        Me.ComprasAlbLista.Text = "Lista de albaranes"
        '
        'ComprasAlbListaElementos
        '
        Me.ComprasAlbListaElementos.Image = My.Resources.Imagenes.Arbol_16
        Me.ComprasAlbListaElementos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasAlbListaElementos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasAlbListaElementos.Name = "ComprasAlbListaElementos"
        Me.ComprasAlbListaElementos.Size = New System.Drawing.Size(188, 20)
        Me.ComprasAlbListaElementos.Text = "Lista de elementos"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(188, 6)
        '
        'ToolStripLabel5
        '
        Me.ToolStripLabel5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel5.Name = "ToolStripLabel5"
        Me.ToolStripLabel5.Size = New System.Drawing.Size(188, 16)
        Me.ToolStripLabel5.Text = "Facturas de compra"
        '
        'ComprasFraNueva
        '
        Me.ComprasFraNueva.Image = CType(resources.GetObject("ComprasFraNueva.Image"), System.Drawing.Image)
        Me.ComprasFraNueva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasFraNueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasFraNueva.Name = "ComprasFraNueva"
        Me.ComprasFraNueva.Size = New System.Drawing.Size(188, 20)
        Me.ComprasFraNueva.Text = "Nueva factura"
        '
        'ComprasFraLista
        '
        Me.ComprasFraLista.Image = My.Resources.Imagenes.Factura_16
        Me.ComprasFraLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ComprasFraLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprasFraLista.Name = "ComprasFraLista"
        Me.ComprasFraLista.Size = New System.Drawing.Size(188, 20)
        Me.ComprasFraLista.Text = "Lista de facturas"
        '
        'TS_Almacen
        '
        Me.TS_Almacen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel11, Me.AlmacenButton, Me.SeparadorAlmacen, Me.LAlmacenKj, Me.AlmacenKjListado, Me.AlmacenKjSolicitud, Me.SeparadorAlmacenKj, Me.LAlmacenMecalux, Me.AlmacenMecaluxListado, Me.AlmacenMecaluxReferencias, Me.SeparadorAlmacenMecalux})
        Me.TS_Almacen.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_Almacen.Location = New System.Drawing.Point(0, 51)
        Me.TS_Almacen.Name = "TS_Almacen"
        Me.TS_Almacen.Size = New System.Drawing.Size(207, 216)
        Me.TS_Almacen.TabIndex = 22
        Me.TS_Almacen.Text = "Almacén"
        Me.TS_Almacen.Visible = False
        '
        'ToolStripLabel11
        '
        Me.ToolStripLabel11.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel11.Name = "ToolStripLabel11"
        Me.ToolStripLabel11.Size = New System.Drawing.Size(205, 16)
        Me.ToolStripLabel11.Text = "Almacén"
        '
        'AlmacenButton
        '
        Me.AlmacenButton.Image = My.Resources.Imagenes.ActualSizeHS
        Me.AlmacenButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AlmacenButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlmacenButton.Name = "AlmacenButton"
        Me.AlmacenButton.Size = New System.Drawing.Size(205, 20)
        Me.AlmacenButton.Text = "Listado de almacén"
        Me.AlmacenButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SeparadorAlmacen
        '
        Me.SeparadorAlmacen.Name = "SeparadorAlmacen"
        Me.SeparadorAlmacen.Size = New System.Drawing.Size(205, 6)
        '
        'LAlmacenKj
        '
        Me.LAlmacenKj.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LAlmacenKj.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LAlmacenKj.Name = "LAlmacenKj"
        Me.LAlmacenKj.Size = New System.Drawing.Size(205, 16)
        Me.LAlmacenKj.Text = "Almacén mecanizado KJ"
        '
        'AlmacenKjListado
        '
        Me.AlmacenKjListado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AlmacenKjListado.Image = CType(resources.GetObject("AlmacenKjListado.Image"), System.Drawing.Image)
        Me.AlmacenKjListado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AlmacenKjListado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlmacenKjListado.Name = "AlmacenKjListado"
        Me.AlmacenKjListado.Size = New System.Drawing.Size(205, 19)
        Me.AlmacenKjListado.Text = "Listado de stock"
        Me.AlmacenKjListado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AlmacenKjSolicitud
        '
        Me.AlmacenKjSolicitud.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AlmacenKjSolicitud.Image = CType(resources.GetObject("AlmacenKjSolicitud.Image"), System.Drawing.Image)
        Me.AlmacenKjSolicitud.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AlmacenKjSolicitud.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlmacenKjSolicitud.Name = "AlmacenKjSolicitud"
        Me.AlmacenKjSolicitud.Size = New System.Drawing.Size(205, 19)
        Me.AlmacenKjSolicitud.Text = "Solicitud de mercancía directa"
        Me.AlmacenKjSolicitud.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SeparadorAlmacenKj
        '
        Me.SeparadorAlmacenKj.Name = "SeparadorAlmacenKj"
        Me.SeparadorAlmacenKj.Size = New System.Drawing.Size(205, 6)
        '
        'LAlmacenMecalux
        '
        Me.LAlmacenMecalux.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.LAlmacenMecalux.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LAlmacenMecalux.Name = "LAlmacenMecalux"
        Me.LAlmacenMecalux.Size = New System.Drawing.Size(205, 16)
        Me.LAlmacenMecalux.Text = "Almacén MECALUX"
        '
        'AlmacenMecaluxListado
        '
        Me.AlmacenMecaluxListado.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AlmacenMecaluxListado.Image = CType(resources.GetObject("AlmacenMecaluxListado.Image"), System.Drawing.Image)
        Me.AlmacenMecaluxListado.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AlmacenMecaluxListado.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlmacenMecaluxListado.Name = "AlmacenMecaluxListado"
        Me.AlmacenMecaluxListado.Size = New System.Drawing.Size(205, 19)
        Me.AlmacenMecaluxListado.Text = "Listado de stock"
        Me.AlmacenMecaluxListado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AlmacenMecaluxReferencias
        '
        Me.AlmacenMecaluxReferencias.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.AlmacenMecaluxReferencias.Image = CType(resources.GetObject("AlmacenMecaluxReferencias.Image"), System.Drawing.Image)
        Me.AlmacenMecaluxReferencias.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.AlmacenMecaluxReferencias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AlmacenMecaluxReferencias.Name = "AlmacenMecaluxReferencias"
        Me.AlmacenMecaluxReferencias.Size = New System.Drawing.Size(205, 19)
        Me.AlmacenMecaluxReferencias.Text = "Lista de referencias"
        Me.AlmacenMecaluxReferencias.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SeparadorAlmacenMecalux
        '
        Me.SeparadorAlmacenMecalux.Name = "SeparadorAlmacenMecalux"
        Me.SeparadorAlmacenMecalux.Size = New System.Drawing.Size(205, 6)
        '
        'TS_Ventas
        '
        Me.TS_Ventas.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TS_Ventas.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel6, Me.TSB_OfeVNueva, Me.TSB_OfeVLista, Me.ToolStripSeparator40, Me.ToolStripLabel8, Me.VentasPedNuevo, Me.VentasPedLista, Me.VentasPedResumen, Me.VentasPedPocketPC, Me.ToolStripSeparator42, Me.ToolStripLabel9, Me.VentasAlbNuevo, Me.VentasAlbLista, Me.VentasAlbElementos, Me.ToolStripSeparator43, Me.ToolStripLabel10, Me.VentasFraNuevo, Me.VentasFraAgruparAlb, Me.VentasFraLista, Me.VentasFraTpv})
        Me.TS_Ventas.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_Ventas.Location = New System.Drawing.Point(0, 51)
        Me.TS_Ventas.Name = "TS_Ventas"
        Me.TS_Ventas.Size = New System.Drawing.Size(190, 423)
        Me.TS_Ventas.TabIndex = 20
        Me.TS_Ventas.Text = "ToolStrip2"
        Me.TS_Ventas.Visible = False
        '
        'ToolStripLabel6
        '
        Me.ToolStripLabel6.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel6.Name = "ToolStripLabel6"
        Me.ToolStripLabel6.Size = New System.Drawing.Size(188, 16)
        Me.ToolStripLabel6.Text = "Ofertas a clientes"
        '
        'TSB_OfeVNueva
        '
        Me.TSB_OfeVNueva.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_OfeVNueva.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_OfeVNueva.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OfeVNueva.Name = "TSB_OfeVNueva"
        Me.TSB_OfeVNueva.Size = New System.Drawing.Size(188, 20)
        Me.TSB_OfeVNueva.Text = "Nueva oferta"
        '
        'TSB_OfeVLista
        '
        Me.TSB_OfeVLista.Image = My.Resources.Imagenes.Ofertas_161
        Me.TSB_OfeVLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSB_OfeVLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_OfeVLista.Name = "TSB_OfeVLista"
        Me.TSB_OfeVLista.Size = New System.Drawing.Size(188, 20)
        Me.TSB_OfeVLista.Text = "Lista de ofertas"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(188, 6)
        '
        'ToolStripLabel8
        '
        Me.ToolStripLabel8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel8.Name = "ToolStripLabel8"
        Me.ToolStripLabel8.Size = New System.Drawing.Size(188, 16)
        Me.ToolStripLabel8.Text = "Pedidos de clientes"
        '
        'VentasPedNuevo
        '
        Me.VentasPedNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.VentasPedNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasPedNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasPedNuevo.Name = "VentasPedNuevo"
        Me.VentasPedNuevo.Size = New System.Drawing.Size(188, 20)
        Me.VentasPedNuevo.Text = "Nuevo pedido"
        '
        'VentasPedLista
        '
        Me.VentasPedLista.Image = My.Resources.Imagenes.Pedido_16
        Me.VentasPedLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasPedLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasPedLista.Name = "VentasPedLista"
        Me.VentasPedLista.Size = New System.Drawing.Size(188, 20)
        Me.VentasPedLista.Text = "Lista de pedidos"
        '
        'VentasPedResumen
        '
        Me.VentasPedResumen.Image = My.Resources.Imagenes.ActualSizeHS
        Me.VentasPedResumen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasPedResumen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasPedResumen.Name = "VentasPedResumen"
        Me.VentasPedResumen.Size = New System.Drawing.Size(188, 20)
        Me.VentasPedResumen.Text = "Resumen por artículos"
        '
        'VentasPedPocketPC
        '
        Me.VentasPedPocketPC.Image = My.Resources.Imagenes.PublishPlanHS
        Me.VentasPedPocketPC.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasPedPocketPC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasPedPocketPC.Name = "VentasPedPocketPC"
        Me.VentasPedPocketPC.Size = New System.Drawing.Size(188, 20)
        Me.VentasPedPocketPC.Text = "Pocket PC"
        Me.VentasPedPocketPC.ToolTipText = "Pedidos remotos Pocket PC"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(188, 6)
        '
        'ToolStripLabel9
        '
        Me.ToolStripLabel9.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel9.Name = "ToolStripLabel9"
        Me.ToolStripLabel9.Size = New System.Drawing.Size(188, 16)
        Me.ToolStripLabel9.Text = "Albaranes de venta"
        '
        'VentasAlbNuevo
        '
        Me.VentasAlbNuevo.Image = CType(resources.GetObject("VentasAlbNuevo.Image"), System.Drawing.Image)
        Me.VentasAlbNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasAlbNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasAlbNuevo.Name = "VentasAlbNuevo"
        Me.VentasAlbNuevo.Size = New System.Drawing.Size(188, 20)
        Me.VentasAlbNuevo.Text = "Nuevo albarán"
        '
        'VentasAlbLista
        '
        Me.VentasAlbLista.Image = My.Resources.Imagenes.Albaran_16
        Me.VentasAlbLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasAlbLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasAlbLista.Name = "VentasAlbLista"
        Me.VentasAlbLista.Size = New System.Drawing.Size(188, 20)
        Me.VentasAlbLista.Text = "Lista de albaranes"
        '
        'VentasAlbElementos
        '
        Me.VentasAlbElementos.Image = My.Resources.Imagenes.Arbol_16
        Me.VentasAlbElementos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasAlbElementos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasAlbElementos.Name = "VentasAlbElementos"
        Me.VentasAlbElementos.Size = New System.Drawing.Size(188, 20)
        Me.VentasAlbElementos.Text = "Lista de elementos"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(188, 6)
        '
        'ToolStripLabel10
        '
        Me.ToolStripLabel10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel10.Name = "ToolStripLabel10"
        Me.ToolStripLabel10.Size = New System.Drawing.Size(188, 16)
        Me.ToolStripLabel10.Text = "Facturas de venta"
        '
        'VentasFraNuevo
        '
        Me.VentasFraNuevo.Image = CType(resources.GetObject("VentasFraNuevo.Image"), System.Drawing.Image)
        Me.VentasFraNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasFraNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasFraNuevo.Name = "VentasFraNuevo"
        Me.VentasFraNuevo.Size = New System.Drawing.Size(188, 20)
        Me.VentasFraNuevo.Text = "Nueva factura"
        '
        'VentasFraAgruparAlb
        '
        Me.VentasFraAgruparAlb.Image = My.Resources.Imagenes.HtmlBalanceBracesHS
        Me.VentasFraAgruparAlb.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasFraAgruparAlb.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasFraAgruparAlb.Name = "VentasFraAgruparAlb"
        Me.VentasFraAgruparAlb.Size = New System.Drawing.Size(188, 20)
        Me.VentasFraAgruparAlb.Text = "Agrupar albaranes"
        '
        'VentasFraLista
        '
        Me.VentasFraLista.Image = My.Resources.Imagenes.Factura_16
        Me.VentasFraLista.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasFraLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasFraLista.Name = "VentasFraLista"
        Me.VentasFraLista.Size = New System.Drawing.Size(188, 20)
        Me.VentasFraLista.Text = "Lista de facturas"
        '
        'VentasFraTpv
        '
        Me.VentasFraTpv.Image = My.Resources.Imagenes.Computer
        Me.VentasFraTpv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.VentasFraTpv.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.VentasFraTpv.Name = "VentasFraTpv"
        Me.VentasFraTpv.Size = New System.Drawing.Size(188, 20)
        Me.VentasFraTpv.Text = "TPV"
        '
        'TS_Transformacion
        '
        Me.TS_Transformacion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel7, Me.EscandallosButton, Me.MPButton, Me.PTButton, Me.ToolStripSeparator41, Me.EscandalloTeoricoButton, Me.TransformacionPartidas, Me.TransformacionProcesos})
        Me.TS_Transformacion.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me.TS_Transformacion.Location = New System.Drawing.Point(0, 51)
        Me.TS_Transformacion.Name = "TS_Transformacion"
        Me.TS_Transformacion.Size = New System.Drawing.Size(207, 178)
        Me.TS_Transformacion.TabIndex = 21
        Me.TS_Transformacion.Text = "Escan"
        Me.TS_Transformacion.Visible = False
        '
        'ToolStripLabel7
        '
        Me.ToolStripLabel7.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.ToolStripLabel7.Name = "ToolStripLabel7"
        Me.ToolStripLabel7.Size = New System.Drawing.Size(205, 16)
        Me.ToolStripLabel7.Text = "Transformación"
        '
        'EscandallosButton
        '
        Me.EscandallosButton.Image = My.Resources.Imagenes.Transformacion
        Me.EscandallosButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EscandallosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EscandallosButton.Name = "EscandallosButton"
        Me.EscandallosButton.Size = New System.Drawing.Size(205, 20)
        Me.EscandallosButton.Text = "    Escandallos"
        Me.EscandallosButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MPButton
        '
        Me.MPButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.MPButton.Image = CType(resources.GetObject("MPButton.Image"), System.Drawing.Image)
        Me.MPButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.MPButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MPButton.Name = "MPButton"
        Me.MPButton.Size = New System.Drawing.Size(205, 19)
        Me.MPButton.Text = "Lista de materia prima"
        Me.MPButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PTButton
        '
        Me.PTButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.PTButton.Image = CType(resources.GetObject("PTButton.Image"), System.Drawing.Image)
        Me.PTButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.PTButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PTButton.Name = "PTButton"
        Me.PTButton.Size = New System.Drawing.Size(205, 19)
        Me.PTButton.Text = "Lista de producto terminado"
        Me.PTButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(205, 6)
        '
        'EscandalloTeoricoButton
        '
        Me.EscandalloTeoricoButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.EscandalloTeoricoButton.Image = CType(resources.GetObject("EscandalloTeoricoButton.Image"), System.Drawing.Image)
        Me.EscandalloTeoricoButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.EscandalloTeoricoButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EscandalloTeoricoButton.Name = "EscandalloTeoricoButton"
        Me.EscandalloTeoricoButton.Size = New System.Drawing.Size(205, 19)
        Me.EscandalloTeoricoButton.Text = "Escandallos teóricos"
        Me.EscandalloTeoricoButton.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TransformacionPartidas
        '
        Me.TransformacionPartidas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TransformacionPartidas.Image = CType(resources.GetObject("TransformacionPartidas.Image"), System.Drawing.Image)
        Me.TransformacionPartidas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TransformacionPartidas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TransformacionPartidas.Name = "TransformacionPartidas"
        Me.TransformacionPartidas.Size = New System.Drawing.Size(205, 19)
        Me.TransformacionPartidas.Text = "Partidas de transformación"
        Me.TransformacionPartidas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TransformacionProcesos
        '
        Me.TransformacionProcesos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TransformacionProcesos.Image = CType(resources.GetObject("TransformacionProcesos.Image"), System.Drawing.Image)
        Me.TransformacionProcesos.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TransformacionProcesos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TransformacionProcesos.Name = "TransformacionProcesos"
        Me.TransformacionProcesos.Size = New System.Drawing.Size(205, 19)
        Me.TransformacionProcesos.Text = "Procesos de transformación"
        Me.TransformacionProcesos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BarraSuperiorIzq
        '
        Me.BarraSuperiorIzq.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArticulosButton, Me.TercerosButton, Me.TarifasButton, Me.ToolStripSeparator20, Me.ProductividadButton, Me.CalculadoraButton, Me.ToolStripSeparator39, Me.OperacionesButton, Me.TSB_Rol})
        Me.BarraSuperiorIzq.Location = New System.Drawing.Point(0, 26)
        Me.BarraSuperiorIzq.Name = "BarraSuperiorIzq"
        Me.BarraSuperiorIzq.Size = New System.Drawing.Size(207, 25)
        Me.BarraSuperiorIzq.TabIndex = 17
        Me.BarraSuperiorIzq.Text = "Barra superior izquierda"
        '
        'ArticulosButton
        '
        Me.ArticulosButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ArticulosButton.Image = My.Resources.Imagenes.BBDD_16
        Me.ArticulosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ArticulosButton.Name = "ArticulosButton"
        Me.ArticulosButton.Size = New System.Drawing.Size(23, 22)
        Me.ArticulosButton.Text = "Artículos"
        '
        'TercerosButton
        '
        Me.TercerosButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TercerosButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProveedoresMenuItem, Me.ClienteMenuItem})
        Me.TercerosButton.Image = My.Resources.Imagenes.Cara_16
        Me.TercerosButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TercerosButton.Name = "TercerosButton"
        Me.TercerosButton.Size = New System.Drawing.Size(32, 22)
        Me.TercerosButton.Text = "Clientes y proveedores"
        '
        'ProveedoresMenuItem
        '
        Me.ProveedoresMenuItem.Name = "ProveedoresMenuItem"
        Me.ProveedoresMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ProveedoresMenuItem.Text = "Proveedores"
        '
        'ClienteMenuItem
        '
        Me.ClienteMenuItem.Name = "ClienteMenuItem"
        Me.ClienteMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ClienteMenuItem.Text = "Clientes"
        '
        'TarifasButton
        '
        Me.TarifasButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TarifasButton.Image = My.Resources.Imagenes.Coste
        Me.TarifasButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TarifasButton.Name = "TarifasButton"
        Me.TarifasButton.Size = New System.Drawing.Size(23, 22)
        Me.TarifasButton.Text = "Precios y tarifas"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'ProductividadButton
        '
        Me.ProductividadButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ProductividadButton.Image = My.Resources.Imagenes.ExpirationHS
        Me.ProductividadButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ProductividadButton.Name = "ProductividadButton"
        Me.ProductividadButton.Size = New System.Drawing.Size(23, 22)
        Me.ProductividadButton.Text = "Productividad"
        '
        'CalculadoraButton
        '
        Me.CalculadoraButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CalculadoraButton.Image = My.Resources.Imagenes.CalculatorHS
        Me.CalculadoraButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CalculadoraButton.Name = "CalculadoraButton"
        Me.CalculadoraButton.Size = New System.Drawing.Size(23, 22)
        Me.CalculadoraButton.Text = "Calculadora"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(6, 25)
        '
        'OperacionesButton
        '
        Me.OperacionesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OperacionesButton.Image = My.Resources.Imagenes.BarCodeHS
        Me.OperacionesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OperacionesButton.Name = "OperacionesButton"
        Me.OperacionesButton.Size = New System.Drawing.Size(23, 22)
        Me.OperacionesButton.Text = "Operaciones en zonas de trabajo"
        '
        'TSB_Rol
        '
        Me.TSB_Rol.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Rol.Image = My.Resources.Imagenes.HtmlBalanceBracesHS
        Me.TSB_Rol.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Rol.Name = "TSB_Rol"
        Me.TSB_Rol.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Rol.Text = "Rol de pesos"
        '
        'PanelIzdaSup
        '
        Me.PanelIzdaSup.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.PanelIzdaSup.Controls.Add(Me.BPanelOcultar)
        Me.PanelIzdaSup.Controls.Add(Me.LTituloBarra)
        Me.PanelIzdaSup.Controls.Add(Me.BPanelMostrar)
        Me.PanelIzdaSup.Controls.Add(Me.BPanelIzqCerrar)
        Me.PanelIzdaSup.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelIzdaSup.Location = New System.Drawing.Point(0, 0)
        Me.PanelIzdaSup.Name = "PanelIzdaSup"
        Me.PanelIzdaSup.Size = New System.Drawing.Size(207, 26)
        Me.PanelIzdaSup.TabIndex = 2
        '
        'BPanelOcultar
        '
        Me.BPanelOcultar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPanelOcultar.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BPanelOcultar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPanelOcultar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPanelOcultar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BPanelOcultar.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BPanelOcultar.Image = CType(resources.GetObject("BPanelOcultar.Image"), System.Drawing.Image)
        Me.BPanelOcultar.Location = New System.Drawing.Point(165, 3)
        Me.BPanelOcultar.Name = "BPanelOcultar"
        Me.BPanelOcultar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPanelOcultar.Size = New System.Drawing.Size(21, 20)
        Me.BPanelOcultar.TabIndex = 36
        Me.BPanelOcultar.TabStop = False
        Me.BPanelOcultar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BPanelOcultar.UseVisualStyleBackColor = False
        Me.BPanelOcultar.Visible = False
        '
        'LTituloBarra
        '
        Me.LTituloBarra.AutoSize = True
        Me.LTituloBarra.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LTituloBarra.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTituloBarra.ForeColor = System.Drawing.Color.White
        Me.LTituloBarra.Location = New System.Drawing.Point(3, 6)
        Me.LTituloBarra.Name = "LTituloBarra"
        Me.LTituloBarra.Size = New System.Drawing.Size(105, 13)
        Me.LTituloBarra.TabIndex = 4
        Me.LTituloBarra.Text = "Trazabilidad"
        '
        'BPanelMostrar
        '
        Me.BPanelMostrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPanelMostrar.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BPanelMostrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPanelMostrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPanelMostrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BPanelMostrar.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BPanelMostrar.Image = CType(resources.GetObject("BPanelMostrar.Image"), System.Drawing.Image)
        Me.BPanelMostrar.Location = New System.Drawing.Point(165, 3)
        Me.BPanelMostrar.Name = "BPanelMostrar"
        Me.BPanelMostrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPanelMostrar.Size = New System.Drawing.Size(21, 20)
        Me.BPanelMostrar.TabIndex = 35
        Me.BPanelMostrar.TabStop = False
        Me.BPanelMostrar.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BPanelMostrar.UseVisualStyleBackColor = False
        '
        'BPanelIzqCerrar
        '
        Me.BPanelIzqCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BPanelIzqCerrar.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.BPanelIzqCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BPanelIzqCerrar.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.BPanelIzqCerrar.Image = CType(resources.GetObject("BPanelIzqCerrar.Image"), System.Drawing.Image)
        Me.BPanelIzqCerrar.Location = New System.Drawing.Point(183, 1)
        Me.BPanelIzqCerrar.Name = "BPanelIzqCerrar"
        Me.BPanelIzqCerrar.Size = New System.Drawing.Size(21, 23)
        Me.BPanelIzqCerrar.TabIndex = 3
        Me.BPanelIzqCerrar.UseVisualStyleBackColor = False
        '
        'RaP_Deposito
        '
        Me.RaP_Deposito.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaP_Deposito.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaP_Deposito.BackColor = System.Drawing.SystemColors.Control
        Me.RaP_Deposito.Enabled = False
        Me.RaP_Deposito.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Deposito.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RaP_Deposito.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_Deposito.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaP_Deposito.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaP_Deposito.Image = My.Resources.Imagenes.Deposito16
        Me.RaP_Deposito.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RaP_Deposito.Location = New System.Drawing.Point(0, 128)
        Me.RaP_Deposito.Name = "RaP_Deposito"
        Me.RaP_Deposito.Size = New System.Drawing.Size(207, 30)
        Me.RaP_Deposito.TabIndex = 6
        Me.RaP_Deposito.Text = "   DEPOSITO"
        Me.RaP_Deposito.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.RaP_Deposito.UseVisualStyleBackColor = False
        '
        'RaP_MatanzaPorcino
        '
        Me.RaP_MatanzaPorcino.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RaP_MatanzaPorcino.Appearance = System.Windows.Forms.Appearance.Button
        Me.RaP_MatanzaPorcino.BackColor = System.Drawing.SystemColors.Control
        Me.RaP_MatanzaPorcino.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_MatanzaPorcino.FlatAppearance.CheckedBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RaP_MatanzaPorcino.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.RaP_MatanzaPorcino.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaP_MatanzaPorcino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RaP_MatanzaPorcino.Image = My.Resources.Imagenes.Cerdito
        Me.RaP_MatanzaPorcino.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.RaP_MatanzaPorcino.Location = New System.Drawing.Point(0, 157)
        Me.RaP_MatanzaPorcino.Name = "RaP_MatanzaPorcino"
    End Sub
End Class
End Namespace
