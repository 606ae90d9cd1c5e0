Namespace StrTrazabilidad
Partial Class FAlbVLista
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Me.TPedido.BackColor = System.Drawing.SystemColors.Window
        Me.TPedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPedido.Location = New System.Drawing.Point(75, 84)
        Me.TPedido.MaxLength = 0
        Me.TPedido.Name = "TPedido"
        Me.TPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPedido.Size = New System.Drawing.Size(101, 21)
        Me.TPedido.TabIndex = 11
        '
        'TNumero
        '
        Me.TNumero.AcceptsReturn = True
        Me.TNumero.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumero.Location = New System.Drawing.Point(112, 62)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(64, 21)
        Me.TNumero.TabIndex = 9
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(75, 62)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(36, 21)
        Me.TSerie.TabIndex = 7
        '
        'TEjerci
        '
        Me.TEjerci.AcceptsReturn = True
        Me.TEjerci.BackColor = System.Drawing.SystemColors.Window
        Me.TEjerci.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjerci.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjerci.Location = New System.Drawing.Point(75, 40)
        Me.TEjerci.MaxLength = 2
        Me.TEjerci.Name = "TEjerci"
        Me.TEjerci.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjerci.Size = New System.Drawing.Size(101, 21)
        Me.TEjerci.TabIndex = 5
        '
        'TDelega
        '
        Me.TDelega.AcceptsReturn = True
        Me.TDelega.BackColor = System.Drawing.SystemColors.Window
        Me.TDelega.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelega.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelega.Location = New System.Drawing.Point(131, 18)
        Me.TDelega.MaxLength = 3
        Me.TDelega.Name = "TDelega"
        Me.TDelega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelega.Size = New System.Drawing.Size(45, 21)
        Me.TDelega.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TDelega, "Delegación")
        '
        'TEmpresa
        '
        Me.TEmpresa.AcceptsReturn = True
        Me.TEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.TEmpresa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEmpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEmpresa.Location = New System.Drawing.Point(75, 18)
        Me.TEmpresa.MaxLength = 4
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEmpresa.Size = New System.Drawing.Size(55, 21)
        Me.TEmpresa.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TEmpresa, "Empresa")
        '
        'LEmpr
        '
        Me.LEmpr.AutoSize = True
        Me.LEmpr.BackColor = System.Drawing.Color.Transparent
        Me.LEmpr.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEmpr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEmpr.Location = New System.Drawing.Point(5, 21)
        Me.LEmpr.Name = "LEmpr"
        Me.LEmpr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEmpr.Size = New System.Drawing.Size(59, 13)
        Me.LEmpr.TabIndex = 0
        Me.LEmpr.Text = "Delegación"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 87)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Cod. pedido"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(5, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Serie-Número"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(5, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(46, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Ejercicio"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TS_RehacerLista, Me.TS_CopiarLista, Me.ToolStripSeparator2, Me.TSB_Nuevo, Me.TS_Editar, Me.TS_Preparar, Me.TSB_PackingList, Me.ToolStripSeparator14, Me.TSB_Imprimir, Me.TSB_VistaPrevia, Me.ToolStripSeparator18, Me.TSB_Cerrar, Me.PB})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(1198, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TS_RehacerLista
        '
        Me.TS_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TS_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_RehacerLista.Name = "TS_RehacerLista"
        Me.TS_RehacerLista.Size = New System.Drawing.Size(93, 22)
        Me.TS_RehacerLista.Text = "Rehacer lista"
        '
        'TS_CopiarLista
        '
        Me.TS_CopiarLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TS_CopiarLista.Image = My.Resources.Imagenes.CopyHS
        Me.TS_CopiarLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_CopiarLista.Name = "TS_CopiarLista"
        Me.TS_CopiarLista.Size = New System.Drawing.Size(23, 22)
        Me.TS_CopiarLista.Text = "Copiar lista"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoPedidoMenuItem1, Me.NuevoAlbaranMenuItem1, Me.NuevoTraspasoMenuItem})
        Me.TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(74, 22)
        Me.TSB_Nuevo.Text = "Nuevo"
        '
        'NuevoPedidoMenuItem1
        '
        Me.NuevoPedidoMenuItem1.Name = "NuevoPedidoMenuItem1"
        Me.NuevoPedidoMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.NuevoPedidoMenuItem1.Text = "Nuevo pedido"
        '
        'NuevoAlbaranMenuItem1
        '
        Me.NuevoAlbaranMenuItem1.Name = "NuevoAlbaranMenuItem1"
        Me.NuevoAlbaranMenuItem1.Size = New System.Drawing.Size(214, 22)
        Me.NuevoAlbaranMenuItem1.Text = "Nuevo albarán directo"
        '
        'NuevoTraspasoMenuItem
        '
        Me.NuevoTraspasoMenuItem.Name = "NuevoTraspasoMenuItem"
        Me.NuevoTraspasoMenuItem.Size = New System.Drawing.Size(214, 22)
        Me.NuevoTraspasoMenuItem.Text = "Nuevo albarán de traspaso"
        '
        'TS_Editar
        '
        Me.TS_Editar.Image = My.Resources.Imagenes.openHS
        Me.TS_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Editar.Name = "TS_Editar"
        Me.TS_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TS_Editar.Text = "Editar"
        '
        'TS_Preparar
        '
        Me.TS_Preparar.Image = My.Resources.Imagenes.EditInformationHS
        Me.TS_Preparar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TS_Preparar.Name = "TS_Preparar"
        Me.TS_Preparar.Size = New System.Drawing.Size(71, 22)
        Me.TS_Preparar.Text = "Preparar"
        '
        'TSB_PackingList
        '
        Me.TSB_PackingList.Image = My.Resources.Imagenes.Arbol_16
        Me.TSB_PackingList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PackingList.Name = "TSB_PackingList"
        Me.TSB_PackingList.Size = New System.Drawing.Size(89, 22)
        Me.TSB_PackingList.Text = "Packing-list"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(32, 22)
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
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'PB
        '
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(100, 22)
        Me.PB.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaMenuItem, Me.NuevoMenu, Me.ActualMenuItem, Me.SeleccionMenuItem, Me.FiltroActualToolStripMenuItem, Me.InformesMenuItem, Me.InformesPorLineasMenuItem, Me.HerrramientasToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1198, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ListaMenuItem
        '
        Me.ListaMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaMenuItem, Me.CopiarListaMenuItem, Me.ToolStripSeparator12, Me.OrigenDatosMenu, Me.ToolStripSeparator24, Me.ClientesMenuItem, Me.ArticulosMenuItem, Me.ContadoresMenuItem, Me.ToolStripSeparator3, Me.CerrarPantallaToolStripMenuItem})
        Me.ListaMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListaMenuItem.Name = "ListaMenuItem"
        Me.ListaMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ListaMenuItem.Text = "Lista"
        '
        'RehacerListaMenuItem
        '
        Me.RehacerListaMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaMenuItem.Name = "RehacerListaMenuItem"
        Me.RehacerListaMenuItem.ShortcutKeyDisplayString = ""
        Me.RehacerListaMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.RehacerListaMenuItem.Text = "Rehacer lista"
        '
        'CopiarListaMenuItem
        '
        Me.CopiarListaMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaMenuItem.Name = "CopiarListaMenuItem"
        Me.CopiarListaMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CopiarListaMenuItem.Text = "Copiar lista"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(156, 6)
        '
        'OrigenDatosMenu
        '
        Me.OrigenDatosMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionarEjercicioMenuItem, Me.SeleccionarTablasMenuItem, Me.ToolStripSeparator40, Me.ÚltimaSQLToolStripMenuItem})
        Me.OrigenDatosMenu.Name = "OrigenDatosMenu"
        Me.OrigenDatosMenu.Size = New System.Drawing.Size(159, 22)
        Me.OrigenDatosMenu.Text = "Origen de datos"
        '
        'SeleccionarEjercicioMenuItem
        '
        Me.SeleccionarEjercicioMenuItem.Name = "SeleccionarEjercicioMenuItem"
        Me.SeleccionarEjercicioMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.SeleccionarEjercicioMenuItem.Text = "Seleccionar EJERCICIO"
        '
        'SeleccionarTablasMenuItem
        '
        Me.SeleccionarTablasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelTablaCabeceraMenuItem, Me.SelTablaLineasMenuItem, Me.SelTablaResumenMenuItem})
        Me.SeleccionarTablasMenuItem.Name = "SeleccionarTablasMenuItem"
        Me.SeleccionarTablasMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.SeleccionarTablasMenuItem.Text = "Seleccionar tablas de datos"
        '
        'SelTablaCabeceraMenuItem
        '
        Me.SelTablaCabeceraMenuItem.Name = "SelTablaCabeceraMenuItem"
        Me.SelTablaCabeceraMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.SelTablaCabeceraMenuItem.Text = "Cabecera"
        '
        'SelTablaLineasMenuItem
        '
        Me.SelTablaLineasMenuItem.Name = "SelTablaLineasMenuItem"
        Me.SelTablaLineasMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.SelTablaLineasMenuItem.Text = "Líneas"
        '
        'SelTablaResumenMenuItem
        '
        Me.SelTablaResumenMenuItem.Name = "SelTablaResumenMenuItem"
        Me.SelTablaResumenMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.SelTablaResumenMenuItem.Text = "Resumen"
        '
        'ToolStripSeparator40
        '
        Me.ToolStripSeparator40.Name = "ToolStripSeparator40"
        Me.ToolStripSeparator40.Size = New System.Drawing.Size(213, 6)
        '
        'ÚltimaSQLToolStripMenuItem
        '
        Me.ÚltimaSQLToolStripMenuItem.Name = "ÚltimaSQLToolStripMenuItem"
        Me.ÚltimaSQLToolStripMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.ÚltimaSQLToolStripMenuItem.Text = "Última SQL"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(156, 6)
        '
        'ClientesMenuItem
        '
        Me.ClientesMenuItem.Image = My.Resources.Imagenes.Cara_16
        Me.ClientesMenuItem.Name = "ClientesMenuItem"
        Me.ClientesMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ClientesMenuItem.Text = "Clientes"
        '
        'ArticulosMenuItem
        '
        Me.ArticulosMenuItem.Image = My.Resources.Imagenes.BBDD_16
        Me.ArticulosMenuItem.Name = "ArticulosMenuItem"
        Me.ArticulosMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ArticulosMenuItem.Text = "Artículos"
        '
        'ContadoresMenuItem
        '
        Me.ContadoresMenuItem.Name = "ContadoresMenuItem"
        Me.ContadoresMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ContadoresMenuItem.Text = "Contadores"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(156, 6)
        '
        'CerrarPantallaToolStripMenuItem
        '
        Me.CerrarPantallaToolStripMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarPantallaToolStripMenuItem.Name = "CerrarPantallaToolStripMenuItem"
        Me.CerrarPantallaToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.CerrarPantallaToolStripMenuItem.Text = "Cerrar pantalla"
        '
        'NuevoMenu
        '
        Me.NuevoMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoPedidoMenuItem, Me.NuevoAlbaranMenuItem})
        Me.NuevoMenu.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.NuevoMenu.Name = "NuevoMenu"
        Me.NuevoMenu.Size = New System.Drawing.Size(54, 20)
        Me.NuevoMenu.Text = "Nuevo"
        '
        'NuevoPedidoMenuItem
        '
        Me.NuevoPedidoMenuItem.Name = "NuevoPedidoMenuItem"
        Me.NuevoPedidoMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.NuevoPedidoMenuItem.Text = "Nuevo pedido"
        '
        'NuevoAlbaranMenuItem
        '
        Me.NuevoAlbaranMenuItem.Name = "NuevoAlbaranMenuItem"
        Me.NuevoAlbaranMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.NuevoAlbaranMenuItem.Text = "Nuevo albarán directo"
        '
        'ActualMenuItem
        '
        Me.ActualMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarMenuItem, Me.ActualPrepararMenuItem, Me.TSM_Packing, Me.ActualPesadasMatanzaMenuItem, Me.MostrarDetalleCanalesVaqueroMenuItem, Me.MostrarFichaClienteMenuItem, Me.ToolStripSeparator37, Me.ActualAlbaranPacking, Me.TSM_ActualGenerarAlbServicios, Me.ToolStripSeparator13, Me.ActualImprimirMenuItem, Me.ActualGenerarExcelMenuItem, Me.GenerarHTMLToolStripMenuItem, Me.ToolStripSeparator16, Me.ActualAnularMenuItem, Me.ActualBorrarMenuItem, Me.ToolStripSeparator20, Me.ActualExportarArchivoMenu, Me.ToolStripSeparator23, Me.KJCompletarAlbaran, Me.ActualEdiMenuItem, Me.EnvasesMenuItem, Me.ActualVerDocControltte, Me.ToolStripSeparator28, Me.ActualMostrarClienteMenuItem, Me.ActualMostrarObservacionesMenuItem, Me.ActualMostrarPreciosRefMenuItem, Me.ActualVerFacturaMenuItem, Me.ToolStripSeparator48, Me.AsignarPasadasDepoMenuItem, Me.ToolStripSeparator47, Me.ActualClonarMenuItem, Me.ClonarDocMenuItem, Me.ToolStripSeparator56, Me.EditarRegistrosToolStripMenuItem})
        Me.ActualMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ActualMenuItem.Name = "ActualMenuItem"
        Me.ActualMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ActualMenuItem.Text = "Actual"
        '
        'EditarMenuItem
        '
        Me.EditarMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarMenuItem.Name = "EditarMenuItem"
        Me.EditarMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F3
        Me.EditarMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.EditarMenuItem.Text = "Editar"
        '
        'ActualPrepararMenuItem
        '
        Me.ActualPrepararMenuItem.Image = My.Resources.Imagenes.EditInformationHS
        Me.ActualPrepararMenuItem.Name = "ActualPrepararMenuItem"
        Me.ActualPrepararMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F4
        Me.ActualPrepararMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualPrepararMenuItem.Text = "Preparar"
        '
        'TSM_Packing
        '
        Me.TSM_Packing.Image = My.Resources.Imagenes.Arbol_16
        Me.TSM_Packing.Name = "TSM_Packing"
        Me.TSM_Packing.Size = New System.Drawing.Size(301, 22)
        Me.TSM_Packing.Text = "Mostrar packing-list"
        '
        'ActualPesadasMatanzaMenuItem
        '
        Me.ActualPesadasMatanzaMenuItem.Name = "ActualPesadasMatanzaMenuItem"
        Me.ActualPesadasMatanzaMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualPesadasMatanzaMenuItem.Text = "Mostrar pesadas de matanza"
        '
        'MostrarDetalleCanalesVaqueroMenuItem
        '
        Me.MostrarDetalleCanalesVaqueroMenuItem.Name = "MostrarDetalleCanalesVaqueroMenuItem"
        Me.MostrarDetalleCanalesVaqueroMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.MostrarDetalleCanalesVaqueroMenuItem.Text = "Mostrar detalle canales en expediciones"
        Me.MostrarDetalleCanalesVaqueroMenuItem.Visible = False
        '
        'MostrarFichaClienteMenuItem
        '
        Me.MostrarFichaClienteMenuItem.Name = "MostrarFichaClienteMenuItem"
        Me.MostrarFichaClienteMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.MostrarFichaClienteMenuItem.Text = "Mostrar ficha de cliente"
        '
        'ToolStripSeparator37
        '
        Me.ToolStripSeparator37.Name = "ToolStripSeparator37"
        Me.ToolStripSeparator37.Size = New System.Drawing.Size(298, 6)
        '
        'ActualAlbaranPacking
        '
        Me.ActualAlbaranPacking.Name = "ActualAlbaranPacking"
        Me.ActualAlbaranPacking.Size = New System.Drawing.Size(301, 22)
        Me.ActualAlbaranPacking.Text = "Montar el albarán basado en el packing-list"
        '
        'TSM_ActualGenerarAlbServicios
        '
        Me.TSM_ActualGenerarAlbServicios.Name = "TSM_ActualGenerarAlbServicios"
        Me.TSM_ActualGenerarAlbServicios.Size = New System.Drawing.Size(301, 22)
        Me.TSM_ActualGenerarAlbServicios.Text = "Generar albarán de servicios de maquila"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(298, 6)
        '
        'ActualImprimirMenuItem
        '
        Me.ActualImprimirMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirConfirmacionPedidoMenuItem, Me.ImprimirPEDIDOToolStripMenuItem, Me.ImprimirALBARANToolStripMenuItem, Me.ActualImprimirPacking, Me.ToolStripSeparator17, Me.ActualImprimirDocumentosMenuItem, Me.ToolStripSeparator31, Me.ConfiguracionDeImpresoraMenuItem})
        Me.ActualImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ActualImprimirMenuItem.Name = "ActualImprimirMenuItem"
        Me.ActualImprimirMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualImprimirMenuItem.Text = "Imprimir"
        '
        'ImprimirConfirmacionPedidoMenuItem
        '
        Me.ImprimirConfirmacionPedidoMenuItem.Name = "ImprimirConfirmacionPedidoMenuItem"
        Me.ImprimirConfirmacionPedidoMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.ImprimirConfirmacionPedidoMenuItem.Text = "Imprimir CONFIRMACION de pedido"
        '
        'ImprimirPEDIDOToolStripMenuItem
        '
        Me.ImprimirPEDIDOToolStripMenuItem.Name = "ImprimirPEDIDOToolStripMenuItem"
        Me.ImprimirPEDIDOToolStripMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.ImprimirPEDIDOToolStripMenuItem.Text = "Imprimir PEDIDO"
        '
        'ImprimirALBARANToolStripMenuItem
        '
        Me.ImprimirALBARANToolStripMenuItem.Name = "ImprimirALBARANToolStripMenuItem"
        Me.ImprimirALBARANToolStripMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.ImprimirALBARANToolStripMenuItem.Text = "Imprimir ALBARAN"
        '
        'ActualImprimirPacking
        '
        Me.ActualImprimirPacking.Name = "ActualImprimirPacking"
        Me.ActualImprimirPacking.Size = New System.Drawing.Size(284, 22)
        Me.ActualImprimirPacking.Text = "Imprimir PACKING-LIST"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(281, 6)
        '
        'ActualImprimirDocumentosMenuItem
        '
        Me.ActualImprimirDocumentosMenuItem.Name = "ActualImprimirDocumentosMenuItem"
        Me.ActualImprimirDocumentosMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.ActualImprimirDocumentosMenuItem.Text = "Documentos asociados al pedido actual"
        '
        'ToolStripSeparator31
        '
        Me.ToolStripSeparator31.Name = "ToolStripSeparator31"
        Me.ToolStripSeparator31.Size = New System.Drawing.Size(281, 6)
        '
        'ConfiguracionDeImpresoraMenuItem
        '
        Me.ConfiguracionDeImpresoraMenuItem.Name = "ConfiguracionDeImpresoraMenuItem"
        Me.ConfiguracionDeImpresoraMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.ConfiguracionDeImpresoraMenuItem.Text = "Configuración de impresora"
        '
        'ActualGenerarExcelMenuItem
        '
        Me.ActualGenerarExcelMenuItem.Name = "ActualGenerarExcelMenuItem"
        Me.ActualGenerarExcelMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualGenerarExcelMenuItem.Text = "Generar Excel"
        '
        'GenerarHTMLToolStripMenuItem
        '
        Me.GenerarHTMLToolStripMenuItem.Name = "GenerarHTMLToolStripMenuItem"
        Me.GenerarHTMLToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.GenerarHTMLToolStripMenuItem.Text = "Generar HTML"
        Me.GenerarHTMLToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(298, 6)
        '
        'ActualAnularMenuItem
        '
        Me.ActualAnularMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.ActualAnularMenuItem.Name = "ActualAnularMenuItem"
        Me.ActualAnularMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualAnularMenuItem.Text = "Anular"
        '
        'ActualBorrarMenuItem
        '
        Me.ActualBorrarMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.ActualBorrarMenuItem.Name = "ActualBorrarMenuItem"
        Me.ActualBorrarMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualBorrarMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(298, 6)
        '
        'ActualExportarArchivoMenu
        '
        Me.ActualExportarArchivoMenu.Image = My.Resources.Imagenes.Salir_16
        Me.ActualExportarArchivoMenu.Name = "ActualExportarArchivoMenu"
        Me.ActualExportarArchivoMenu.Size = New System.Drawing.Size(301, 22)
        Me.ActualExportarArchivoMenu.Text = "Exportar a archivo"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(298, 6)
        '
        'KJCompletarAlbaran
        '
        Me.KJCompletarAlbaran.Name = "KJCompletarAlbaran"
        Me.KJCompletarAlbaran.Size = New System.Drawing.Size(301, 22)
        Me.KJCompletarAlbaran.Text = "PELVODEX-Completar albarán"
        '
        'ActualEdiMenuItem
        '
        Me.ActualEdiMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActualEdiDatosPedAlbVMenuItem, Me.ToolStripSeparator49, Me.ActualEdiPaletsMenuItem, Me.ActualEdiContenidoPaletsMenuItem, Me.ToolStripSeparator50, Me.ActualEdiGenerardesadvMenuItem})
        Me.ActualEdiMenuItem.Name = "ActualEdiMenuItem"
        Me.ActualEdiMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualEdiMenuItem.Text = "Edi"
        '
        'ActualEdiDatosPedAlbVMenuItem
        '
        Me.ActualEdiDatosPedAlbVMenuItem.Name = "ActualEdiDatosPedAlbVMenuItem"
        Me.ActualEdiDatosPedAlbVMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ActualEdiDatosPedAlbVMenuItem.Text = "Datos EDI del pedido y albarán"
        '
        'ToolStripSeparator49
        '
        Me.ToolStripSeparator49.Name = "ToolStripSeparator49"
        Me.ToolStripSeparator49.Size = New System.Drawing.Size(265, 6)
        '
        'ActualEdiPaletsMenuItem
        '
        Me.ActualEdiPaletsMenuItem.Name = "ActualEdiPaletsMenuItem"
        Me.ActualEdiPaletsMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ActualEdiPaletsMenuItem.Text = "Palets del albarán"
        '
        'ActualEdiContenidoPaletsMenuItem
        '
        Me.ActualEdiContenidoPaletsMenuItem.Name = "ActualEdiContenidoPaletsMenuItem"
        Me.ActualEdiContenidoPaletsMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ActualEdiContenidoPaletsMenuItem.Text = "Contenido de palets"
        '
        'ToolStripSeparator50
        '
        Me.ToolStripSeparator50.Name = "ToolStripSeparator50"
        Me.ToolStripSeparator50.Size = New System.Drawing.Size(265, 6)
        '
        'ActualEdiGenerardesadvMenuItem
        '
        Me.ActualEdiGenerardesadvMenuItem.Name = "ActualEdiGenerardesadvMenuItem"
        Me.ActualEdiGenerardesadvMenuItem.Size = New System.Drawing.Size(268, 22)
        Me.ActualEdiGenerardesadvMenuItem.Text = "Generar aviso de expedición DESADV"
        '
        'EnvasesMenuItem
        '
        Me.EnvasesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ControlEnvasesMenuItem, Me.CrearAlbaranEnvasesMenuItem})
        Me.EnvasesMenuItem.Name = "EnvasesMenuItem"
        Me.EnvasesMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.EnvasesMenuItem.Text = "Envases"
        '
        'ControlEnvasesMenuItem
        '
        Me.ControlEnvasesMenuItem.Name = "ControlEnvasesMenuItem"
        Me.ControlEnvasesMenuItem.Size = New System.Drawing.Size(387, 22)
        Me.ControlEnvasesMenuItem.Text = "Control de envases"
        '
        'CrearAlbaranEnvasesMenuItem
        '
        Me.CrearAlbaranEnvasesMenuItem.Name = "CrearAlbaranEnvasesMenuItem"
        Me.CrearAlbaranEnvasesMenuItem.Size = New System.Drawing.Size(387, 22)
        Me.CrearAlbaranEnvasesMenuItem.Text = "Crear albarán de envases para cliente del documento actual"
        '
        'ActualVerDocControltte
        '
        Me.ActualVerDocControltte.Name = "ActualVerDocControltte"
        Me.ActualVerDocControltte.Size = New System.Drawing.Size(301, 22)
        Me.ActualVerDocControltte.Text = "Ver Documento de Control de Transporte"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(298, 6)
        '
        'ActualMostrarClienteMenuItem
        '
        Me.ActualMostrarClienteMenuItem.Image = My.Resources.Imagenes.Cara_16
        Me.ActualMostrarClienteMenuItem.Name = "ActualMostrarClienteMenuItem"
        Me.ActualMostrarClienteMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualMostrarClienteMenuItem.Text = "Mostrar ficha del cliente"
        '
        'ActualMostrarObservacionesMenuItem
        '
        Me.ActualMostrarObservacionesMenuItem.Name = "ActualMostrarObservacionesMenuItem"
        Me.ActualMostrarObservacionesMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualMostrarObservacionesMenuItem.Text = "Mostrar observaciones"
        '
        'ActualMostrarPreciosRefMenuItem
        '
        Me.ActualMostrarPreciosRefMenuItem.Name = "ActualMostrarPreciosRefMenuItem"
        Me.ActualMostrarPreciosRefMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualMostrarPreciosRefMenuItem.Text = "Mostrar precios de referencia"
        '
        'ActualVerFacturaMenuItem
        '
        Me.ActualVerFacturaMenuItem.Image = My.Resources.Imagenes.Factura_16
        Me.ActualVerFacturaMenuItem.Name = "ActualVerFacturaMenuItem"
        Me.ActualVerFacturaMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualVerFacturaMenuItem.Text = "Ver factura"
        '
        'ToolStripSeparator48
        '
        Me.ToolStripSeparator48.Name = "ToolStripSeparator48"
        Me.ToolStripSeparator48.Size = New System.Drawing.Size(298, 6)
        '
        'AsignarPasadasDepoMenuItem
        '
        Me.AsignarPasadasDepoMenuItem.Name = "AsignarPasadasDepoMenuItem"
        Me.AsignarPasadasDepoMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.AsignarPasadasDepoMenuItem.Text = "Asignar pesadas de depósito"
        '
        'ToolStripSeparator47
        '
        Me.ToolStripSeparator47.Name = "ToolStripSeparator47"
        Me.ToolStripSeparator47.Size = New System.Drawing.Size(298, 6)
        '
        'ActualClonarMenuItem
        '
        Me.ActualClonarMenuItem.Name = "ActualClonarMenuItem"
        Me.ActualClonarMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ActualClonarMenuItem.Text = "Crear pedido igual para otra fecha"
        '
        'ClonarDocMenuItem
        '
        Me.ClonarDocMenuItem.Name = "ClonarDocMenuItem"
        Me.ClonarDocMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.ClonarDocMenuItem.Text = "Clonar documento"
        '
        'ToolStripSeparator56
        '
        Me.ToolStripSeparator56.Name = "ToolStripSeparator56"
        Me.ToolStripSeparator56.Size = New System.Drawing.Size(298, 6)
        '
        'EditarRegistrosToolStripMenuItem
        '
        Me.EditarRegistrosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CabeceraToolStripMenuItem, Me.LíneasToolStripMenuItem, Me.ResumenToolStripMenuItem, Me.IncidenciasToolStripMenuItem})
        Me.EditarRegistrosToolStripMenuItem.Name = "EditarRegistrosToolStripMenuItem"
        Me.EditarRegistrosToolStripMenuItem.Size = New System.Drawing.Size(301, 22)
        Me.EditarRegistrosToolStripMenuItem.Text = "Editar registros"
        '
        'CabeceraToolStripMenuItem
        '
        Me.CabeceraToolStripMenuItem.Name = "CabeceraToolStripMenuItem"
        Me.CabeceraToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.CabeceraToolStripMenuItem.Text = "Cabecera"
        '
        'LíneasToolStripMenuItem
        '
        Me.LíneasToolStripMenuItem.Name = "LíneasToolStripMenuItem"
        Me.LíneasToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.LíneasToolStripMenuItem.Text = "Líneas"
        '
        'ResumenToolStripMenuItem
        '
        Me.ResumenToolStripMenuItem.Name = "ResumenToolStripMenuItem"
        Me.ResumenToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.ResumenToolStripMenuItem.Text = "Resumen"
        '
        'IncidenciasToolStripMenuItem
        '
        Me.IncidenciasToolStripMenuItem.Name = "IncidenciasToolStripMenuItem"
        Me.IncidenciasToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.IncidenciasToolStripMenuItem.Text = "Incidencias"
        '
        'SeleccionMenuItem
        '
        Me.SeleccionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarDatosToolStripMenuItem, Me.ToolStripSeparator19, Me.ToolStripMenuItem1, Me.ToolStripSeparator22, Me.SeleccionAnularMenuItem, Me.SeleccionBorrarMenuItem, Me.ToolStripSeparator25, Me.SeleccionExportarMenu, Me.ToolStripSeparator21, Me.SelGenerarPrevisionPaletsMenuItem, Me.SelReemplazarUdPesoPiezasMenuItem, Me.SeleccionGenerarDocControlTte, Me.SeleccionDesadvMenuItem, Me.EdiBorrarReferenciasDesadvMenuItem, Me.ToolStripSeparator57, Me.SelGenerarAlbMaquilaMenuItem, Me.ToolStripSeparator26, Me.ConformarToolStripMenuItem, Me.AnularConformaciónToolStripMenuItem, Me.ToolStripSeparator27, Me.AgruparPedidosMenuItem, Me.AgruparAlbaranesMenuItem, Me.ToolStripSeparator32, Me.SeleccionCerrarMenuItem, Me.QuitarFechaDeCierreMenuItem, Me.ToolStripSeparator29, Me.SeleccionClonarMenuItem, Me.ToolStripSeparator38, Me.ReasignarDatosClienteMenuItem, Me.ReasignarConceptoMenuItem, Me.ReasignarPreciosMenuItem, Me.ReasignarPuntoVerdeMenuItem, Me.ToolStripSeparator36, Me.RecalcularToolStripMenuItem})
        Me.SeleccionMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SeleccionMenuItem.Name = "SeleccionMenuItem"
        Me.SeleccionMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SeleccionMenuItem.Text = "Selección"
        '
        'AsignarDatosToolStripMenuItem
        '
        Me.AsignarDatosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FechaDePreparacionPrevistaToolStripMenuItem, Me.FechaDeCierrePrevistaToolStripMenuItem, Me.ToolStripSeparator63, Me.AsignarAGENTEToolStripMenuItem, Me.ToolStripSeparator8, Me.AsignarRUTAToolStripMenuItem, Me.AsignarREPARTIDORToolStripMenuItem, Me.SelAsignarVehiculo, Me.ToolStripSeparator9, Me.AsignarTRANSPORTISTAToolStripMenuItem, Me.AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem, Me.AsignarCOSTEDETRANSPORTEToolStripMenuItem, Me.ToolStripSeparator10, Me.AsignarEXPEDIENTEToolStripMenuItem, Me.ToolStripSeparator11, Me.AsignarDescuentoMenuItem, Me.ToolStripSeparator15, Me.SelMarcarComoMuestra, Me.ToolStripSeparator30, Me.AsignarOtroCampoToolStripMenuItem})
        Me.AsignarDatosToolStripMenuItem.Name = "AsignarDatosToolStripMenuItem"
        Me.AsignarDatosToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.AsignarDatosToolStripMenuItem.Text = "Asignar datos"
        '
        'AsignarAGENTEToolStripMenuItem
        '
        Me.AsignarAGENTEToolStripMenuItem.Name = "AsignarAGENTEToolStripMenuItem"
        Me.AsignarAGENTEToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarAGENTEToolStripMenuItem.Text = "Asignar AGENTE"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(288, 6)
        '
        'AsignarRUTAToolStripMenuItem
        '
        Me.AsignarRUTAToolStripMenuItem.Name = "AsignarRUTAToolStripMenuItem"
        Me.AsignarRUTAToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarRUTAToolStripMenuItem.Text = "Asignar RUTA"
        '
        'AsignarREPARTIDORToolStripMenuItem
        '
        Me.AsignarREPARTIDORToolStripMenuItem.Name = "AsignarREPARTIDORToolStripMenuItem"
        Me.AsignarREPARTIDORToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarREPARTIDORToolStripMenuItem.Text = "Asignar REPARTIDOR"
        '
        'SelAsignarVehiculo
        '
        Me.SelAsignarVehiculo.Name = "SelAsignarVehiculo"
        Me.SelAsignarVehiculo.Size = New System.Drawing.Size(291, 22)
        Me.SelAsignarVehiculo.Text = "Asignar VEHICULO"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(288, 6)
        '
        'AsignarTRANSPORTISTAToolStripMenuItem
        '
        Me.AsignarTRANSPORTISTAToolStripMenuItem.Name = "AsignarTRANSPORTISTAToolStripMenuItem"
        Me.AsignarTRANSPORTISTAToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarTRANSPORTISTAToolStripMenuItem.Text = "Asignar TRANSPORTISTA"
        '
        'AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem
        '
        Me.AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem.Name = "AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem"
        Me.AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarREFERENCIADelTRANSPORTISTAToolStripMenuItem.Text = "Asignar REFERENCIA del TRANSPORTISTA"
        '
        'AsignarCOSTEDETRANSPORTEToolStripMenuItem
        '
        Me.AsignarCOSTEDETRANSPORTEToolStripMenuItem.Name = "AsignarCOSTEDETRANSPORTEToolStripMenuItem"
        Me.AsignarCOSTEDETRANSPORTEToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarCOSTEDETRANSPORTEToolStripMenuItem.Text = "Asignar COSTE DE TRANSPORTE"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(288, 6)
        '
        'AsignarEXPEDIENTEToolStripMenuItem
        '
        Me.AsignarEXPEDIENTEToolStripMenuItem.Name = "AsignarEXPEDIENTEToolStripMenuItem"
        Me.AsignarEXPEDIENTEToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarEXPEDIENTEToolStripMenuItem.Text = "Asignar EXPEDIENTE"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(288, 6)
        '
        'AsignarDescuentoMenuItem
        '
        Me.AsignarDescuentoMenuItem.Name = "AsignarDescuentoMenuItem"
        Me.AsignarDescuentoMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarDescuentoMenuItem.Text = "Asignar descuento"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(288, 6)
        '
        'SelMarcarComoMuestra
        '
        Me.SelMarcarComoMuestra.Name = "SelMarcarComoMuestra"
        Me.SelMarcarComoMuestra.Size = New System.Drawing.Size(291, 22)
        Me.SelMarcarComoMuestra.Text = "Marcar como muestra"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(288, 6)
        '
        'AsignarOtroCampoToolStripMenuItem
        '
        Me.AsignarOtroCampoToolStripMenuItem.Name = "AsignarOtroCampoToolStripMenuItem"
        Me.AsignarOtroCampoToolStripMenuItem.Size = New System.Drawing.Size(291, 22)
        Me.AsignarOtroCampoToolStripMenuItem.Text = "Asignar otro campo"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(311, 6)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionImprimirPedidosMenuItem, Me.SeleccionImprimirAlbaranesMenuItem, Me.ToolStripSeparator34, Me.SeleccionDocAsociadosMenuItem})
        Me.ToolStripMenuItem1.Image = My.Resources.Imagenes.PrintHS
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(314, 22)
        Me.ToolStripMenuItem1.Text = "Imprimir"
        '
        'SeleccionImprimirPedidosMenuItem
        '
        Me.SeleccionImprimirPedidosMenuItem.Name = "SeleccionImprimirPedidosMenuItem"
        Me.SeleccionImprimirPedidosMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SeleccionImprimirPedidosMenuItem.Text = "Imprimir pedidos"
        '
        'SeleccionImprimirAlbaranesMenuItem
        '
        Me.SeleccionImprimirAlbaranesMenuItem.Name = "SeleccionImprimirAlbaranesMenuItem"
        Me.SeleccionImprimirAlbaranesMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SeleccionImprimirAlbaranesMenuItem.Text = "Imprimir albaranes"
        '
        'ToolStripSeparator34
        '
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.ToolStripSeparator34.Size = New System.Drawing.Size(266, 6)
        '
        'SeleccionDocAsociadosMenuItem
        '
        Me.SeleccionDocAsociadosMenuItem.Name = "SeleccionDocAsociadosMenuItem"
        Me.SeleccionDocAsociadosMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SeleccionDocAsociadosMenuItem.Text = "Documentos asociados a los pedidos"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(311, 6)
        '
        'SeleccionAnularMenuItem
        '
        Me.SeleccionAnularMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.SeleccionAnularMenuItem.Name = "SeleccionAnularMenuItem"
        Me.SeleccionAnularMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SeleccionAnularMenuItem.Text = "Anular"
        '
        'SeleccionBorrarMenuItem
        '
        Me.SeleccionBorrarMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.SeleccionBorrarMenuItem.Name = "SeleccionBorrarMenuItem"
        Me.SeleccionBorrarMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SeleccionBorrarMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(311, 6)
        '
        'SeleccionExportarMenu
        '
        Me.SeleccionExportarMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SeleccionExportarAArchivoMenuItem, Me.SeleccionExportarAOtraConexionMenuItem, Me.ExportarStrSincroMenuItem, Me.ToolStripSeparator51, Me.SeleccionMoverPedidosOtraEmpresa, Me.ToolStripSeparator53, Me.SeleccionCopiarLineasExcelMenuItem, Me.ToolStripSeparator55, Me.ExportarASGAMecaluxMenuItem, Me.ToolStripSeparator60, Me.ExportarSeleccionSgiMenuItem})
        Me.SeleccionExportarMenu.Image = My.Resources.Imagenes.Salir_16
        Me.SeleccionExportarMenu.Name = "SeleccionExportarMenu"
        Me.SeleccionExportarMenu.Size = New System.Drawing.Size(314, 22)
        Me.SeleccionExportarMenu.Text = "Exportar"
        '
        'SeleccionExportarAArchivoMenuItem
        '
        Me.SeleccionExportarAArchivoMenuItem.Name = "SeleccionExportarAArchivoMenuItem"
        Me.SeleccionExportarAArchivoMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.SeleccionExportarAArchivoMenuItem.Text = "Exportar a archivo"
        '
        'SeleccionExportarAOtraConexionMenuItem
        '
        Me.SeleccionExportarAOtraConexionMenuItem.Name = "SeleccionExportarAOtraConexionMenuItem"
        Me.SeleccionExportarAOtraConexionMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.SeleccionExportarAOtraConexionMenuItem.Text = "Exportar a otra conexión"
        '
        'ExportarStrSincroMenuItem
        '
        Me.ExportarStrSincroMenuItem.Name = "ExportarStrSincroMenuItem"
        Me.ExportarStrSincroMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ExportarStrSincroMenuItem.Text = "Exportación personalizada (StrSincro)"
        '
        'ToolStripSeparator51
        '
        Me.ToolStripSeparator51.Name = "ToolStripSeparator51"
        Me.ToolStripSeparator51.Size = New System.Drawing.Size(267, 6)
        '
        'SeleccionMoverPedidosOtraEmpresa
        '
        Me.SeleccionMoverPedidosOtraEmpresa.Name = "SeleccionMoverPedidosOtraEmpresa"
        Me.SeleccionMoverPedidosOtraEmpresa.Size = New System.Drawing.Size(270, 22)
        Me.SeleccionMoverPedidosOtraEmpresa.Text = "Mover pedidos a otra empresa"
        '
        'ToolStripSeparator53
        '
        Me.ToolStripSeparator53.Name = "ToolStripSeparator53"
        Me.ToolStripSeparator53.Size = New System.Drawing.Size(267, 6)
        '
        'SeleccionCopiarLineasExcelMenuItem
        '
        Me.SeleccionCopiarLineasExcelMenuItem.Name = "SeleccionCopiarLineasExcelMenuItem"
        Me.SeleccionCopiarLineasExcelMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.SeleccionCopiarLineasExcelMenuItem.Text = "Copiar las líneas para pegar en Excel"
        '
        'ToolStripSeparator55
        '
        Me.ToolStripSeparator55.Name = "ToolStripSeparator55"
        Me.ToolStripSeparator55.Size = New System.Drawing.Size(267, 6)
        '
        'ExportarASGAMecaluxMenuItem
        '
        Me.ExportarASGAMecaluxMenuItem.Name = "ExportarASGAMecaluxMenuItem"
        Me.ExportarASGAMecaluxMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ExportarASGAMecaluxMenuItem.Text = "Exportar a SGA Mecalux"
        '
        'ToolStripSeparator60
        '
        Me.ToolStripSeparator60.Name = "ToolStripSeparator60"
        Me.ToolStripSeparator60.Size = New System.Drawing.Size(267, 6)
        '
        'ExportarSeleccionSgiMenuItem
        '
        Me.ExportarSeleccionSgiMenuItem.Name = "ExportarSeleccionSgiMenuItem"
        Me.ExportarSeleccionSgiMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.ExportarSeleccionSgiMenuItem.Text = "Exportar a SGI / ROSS"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(311, 6)
        '
        'SelGenerarPrevisionPaletsMenuItem
        '
        Me.SelGenerarPrevisionPaletsMenuItem.Name = "SelGenerarPrevisionPaletsMenuItem"
        Me.SelGenerarPrevisionPaletsMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SelGenerarPrevisionPaletsMenuItem.Text = "Generar previsión de palets"
        '
        'SelReemplazarUdPesoPiezasMenuItem
        '
        Me.SelReemplazarUdPesoPiezasMenuItem.Name = "SelReemplazarUdPesoPiezasMenuItem"
        Me.SelReemplazarUdPesoPiezasMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SelReemplazarUdPesoPiezasMenuItem.Text = "Reemplazar ud/peso por nº de piezas"
        '
        'SeleccionGenerarDocControlTte
        '
        Me.SeleccionGenerarDocControlTte.Name = "SeleccionGenerarDocControlTte"
        Me.SeleccionGenerarDocControlTte.Size = New System.Drawing.Size(314, 22)
        Me.SeleccionGenerarDocControlTte.Text = "Generar Documento de Control de Transporte"
        '
        'SeleccionDesadvMenuItem
        '
        Me.SeleccionDesadvMenuItem.Name = "SeleccionDesadvMenuItem"
        Me.SeleccionDesadvMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SeleccionDesadvMenuItem.Text = "Edi - Generar aviso de expedición DESADV"
        '
        'EdiBorrarReferenciasDesadvMenuItem
        '
        Me.EdiBorrarReferenciasDesadvMenuItem.Name = "EdiBorrarReferenciasDesadvMenuItem"
        Me.EdiBorrarReferenciasDesadvMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.EdiBorrarReferenciasDesadvMenuItem.Text = "Edi - Borrar referencias DESADV"
        '
        'ToolStripSeparator57
        '
        Me.ToolStripSeparator57.Name = "ToolStripSeparator57"
        Me.ToolStripSeparator57.Size = New System.Drawing.Size(311, 6)
        '
        'SelGenerarAlbMaquilaMenuItem
        '
        Me.SelGenerarAlbMaquilaMenuItem.Name = "SelGenerarAlbMaquilaMenuItem"
        Me.SelGenerarAlbMaquilaMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SelGenerarAlbMaquilaMenuItem.Text = "Generar albaranes de servicios de maquila"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(311, 6)
        '
        'ConformarToolStripMenuItem
        '
        Me.ConformarToolStripMenuItem.Name = "ConformarToolStripMenuItem"
        Me.ConformarToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.ConformarToolStripMenuItem.Text = "Conformar"
        '
        'AnularConformaciónToolStripMenuItem
        '
        Me.AnularConformaciónToolStripMenuItem.Name = "AnularConformaciónToolStripMenuItem"
        Me.AnularConformaciónToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.AnularConformaciónToolStripMenuItem.Text = "Anular conformación"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(311, 6)
        '
        'AgruparPedidosMenuItem
        '
        Me.AgruparPedidosMenuItem.Name = "AgruparPedidosMenuItem"
        Me.AgruparPedidosMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.AgruparPedidosMenuItem.Text = "Agrupar pedidos"
        '
        'AgruparAlbaranesMenuItem
        '
        Me.AgruparAlbaranesMenuItem.Name = "AgruparAlbaranesMenuItem"
        Me.AgruparAlbaranesMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.AgruparAlbaranesMenuItem.Text = "Agrupar albaranes"
        '
        'ToolStripSeparator32
        '
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.ToolStripSeparator32.Size = New System.Drawing.Size(311, 6)
        '
        'SeleccionCerrarMenuItem
        '
        Me.SeleccionCerrarMenuItem.Name = "SeleccionCerrarMenuItem"
        Me.SeleccionCerrarMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SeleccionCerrarMenuItem.Text = "Cerrar"
        '
        'QuitarFechaDeCierreMenuItem
        '
        Me.QuitarFechaDeCierreMenuItem.Name = "QuitarFechaDeCierreMenuItem"
        Me.QuitarFechaDeCierreMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.QuitarFechaDeCierreMenuItem.Text = "Quitar fecha de cierre"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(311, 6)
        '
        'SeleccionClonarMenuItem
        '
        Me.SeleccionClonarMenuItem.Name = "SeleccionClonarMenuItem"
        Me.SeleccionClonarMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.SeleccionClonarMenuItem.Text = "Crear pedidos iguales para otra fecha"
        '
        'ToolStripSeparator38
        '
        Me.ToolStripSeparator38.Name = "ToolStripSeparator38"
        Me.ToolStripSeparator38.Size = New System.Drawing.Size(311, 6)
        '
        'ReasignarDatosClienteMenuItem
        '
        Me.ReasignarDatosClienteMenuItem.Name = "ReasignarDatosClienteMenuItem"
        Me.ReasignarDatosClienteMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.ReasignarDatosClienteMenuItem.Text = "Reasignar datos del cliente"
        '
        'ReasignarConceptoMenuItem
        '
        Me.ReasignarConceptoMenuItem.Name = "ReasignarConceptoMenuItem"
        Me.ReasignarConceptoMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.ReasignarConceptoMenuItem.Text = "Reasignar concepto de las líneas"
        '
        'ReasignarPreciosMenuItem
        '
        Me.ReasignarPreciosMenuItem.Name = "ReasignarPreciosMenuItem"
        Me.ReasignarPreciosMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.ReasignarPreciosMenuItem.Text = "Reasignar precios"
        '
        'ReasignarPuntoVerdeMenuItem
        '
        Me.ReasignarPuntoVerdeMenuItem.Name = "ReasignarPuntoVerdeMenuItem"
        Me.ReasignarPuntoVerdeMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.ReasignarPuntoVerdeMenuItem.Text = "Reasignar punto verde"
        '
        'ToolStripSeparator36
        '
        Me.ToolStripSeparator36.Name = "ToolStripSeparator36"
        Me.ToolStripSeparator36.Size = New System.Drawing.Size(311, 6)
        '
        'RecalcularToolStripMenuItem
        '
        Me.RecalcularToolStripMenuItem.Name = "RecalcularToolStripMenuItem"
        Me.RecalcularToolStripMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.RecalcularToolStripMenuItem.Text = "Recalcular"
        '
        'FiltroActualToolStripMenuItem
        '
        Me.FiltroActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FiltroActualExportarTextoMenuItem, Me.SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem, Me.ToolStripSeparator43, Me.FicheroExportacionDIAMenuItem})
        Me.FiltroActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.FiltroActualToolStripMenuItem.Name = "FiltroActualToolStripMenuItem"
        Me.FiltroActualToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.FiltroActualToolStripMenuItem.Text = "Filtro actual"
        '
        'FiltroActualExportarTextoMenuItem
        '
        Me.FiltroActualExportarTextoMenuItem.Image = My.Resources.Imagenes.Salir_16
        Me.FiltroActualExportarTextoMenuItem.Name = "FiltroActualExportarTextoMenuItem"
        Me.FiltroActualExportarTextoMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.FiltroActualExportarTextoMenuItem.Text = "Exportar a archivo de texto"
        '
        'SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem
        '
        Me.SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem.Name = "SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem"
        Me.SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.SolicitarMercancíaAlAlmacénDeKJToolStripMenuItem.Text = "Solicitar mercancía al almacén de PELVODEX"
        '
        'ToolStripSeparator43
        '
        Me.ToolStripSeparator43.Name = "ToolStripSeparator43"
        Me.ToolStripSeparator43.Size = New System.Drawing.Size(262, 6)
        '
        'FicheroExportacionDIAMenuItem
        '
        Me.FicheroExportacionDIAMenuItem.Name = "FicheroExportacionDIAMenuItem"
        Me.FicheroExportacionDIAMenuItem.Size = New System.Drawing.Size(265, 22)
        Me.FicheroExportacionDIAMenuItem.Text = "Fichero de exportación a DIA"
        '
        'InformesMenuItem
        '
        Me.InformesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesStrInformesToolStripMenuItem, Me.ComparativosMenuItem, Me.ToolStripSeparator4, Me.VentasPorClientesMenuItem, Me.VentasPorTiposDeClientesMenuItem, Me.VentasPorArticulosMenuItem, Me.InformesCualquierCampoMenuItem, Me.ToolStripSeparator1, Me.VentasPorAlbaranesMenuItem, Me.VentasPorAgentesMenuItem, Me.VentasPorRepartidoresMenuItem, Me.ControlDeEnvasesMenuItem, Me.ToolStripSeparator35, Me.ControlDePreciosMenuItem, Me.DifPreciosRefMenuItem, Me.ToolStripSeparator39})
        Me.InformesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesMenuItem.Name = "InformesMenuItem"
        Me.InformesMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesMenuItem.Text = "Informes"
        '
        'InformesStrInformesToolStripMenuItem
        '
        Me.InformesStrInformesToolStripMenuItem.Name = "InformesStrInformesToolStripMenuItem"
        Me.InformesStrInformesToolStripMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.InformesStrInformesToolStripMenuItem.Text = "Definidos con Str-Informes"
        '
        'ComparativosMenuItem
        '
        Me.ComparativosMenuItem.Name = "ComparativosMenuItem"
        Me.ComparativosMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ComparativosMenuItem.Text = "Comparativos entre periodos"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(286, 6)
        '
        'VentasPorClientesMenuItem
        '
        Me.VentasPorClientesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NºPedidosImporteKGToolStripMenuItem, Me.ImporteIvaReTotalToolStripMenuItem, Me.ToolStripSeparator5, Me.CliAgrupadasPorTiposDeClientesimporteivaMenuItem, Me.CliAgrupadasTipoCliImporteKgMenuItem1, Me.CliAgrupadasPorFechaDeEntregaYClienteMenuItem, Me.ToolStripSeparator6, Me.CliPorCentrosToolStripMenuItem, Me.CliPorCodigoDeCadenaToolStripMenuItem, Me.CliPorCodigoDeCanalToolStripMenuItem, Me.ToolStripSeparator7, Me.MenuCuadro, Me.ToolStripSeparator33, Me.InformesClientesReferenciasCadaCentroMenuItem, Me.ToolStripSeparator41, Me.ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem})
        Me.VentasPorClientesMenuItem.Image = My.Resources.Imagenes.Cara_16
        Me.VentasPorClientesMenuItem.Name = "VentasPorClientesMenuItem"
        Me.VentasPorClientesMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.VentasPorClientesMenuItem.Text = "Ventas por CLIENTES"
        '
        'NºPedidosImporteKGToolStripMenuItem
        '
        Me.NºPedidosImporteKGToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CliKgCodigoMenuItem, Me.CliKgNombreMenuItem, Me.CliKgImporteMenuItem, Me.CliKgNPedidosMenuItem, Me.CliKgVentaMediaMenuItem})
        Me.NºPedidosImporteKGToolStripMenuItem.Name = "NºPedidosImporteKGToolStripMenuItem"
        Me.NºPedidosImporteKGToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.NºPedidosImporteKGToolStripMenuItem.Text = "Nº pedidos-Importe-KG"
        '
        'CliKgCodigoMenuItem
        '
        Me.CliKgCodigoMenuItem.Name = "CliKgCodigoMenuItem"
        Me.CliKgCodigoMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.CliKgCodigoMenuItem.Text = "Ordenado por código de cliente"
        '
        'CliKgNombreMenuItem
        '
        Me.CliKgNombreMenuItem.Name = "CliKgNombreMenuItem"
        Me.CliKgNombreMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.CliKgNombreMenuItem.Text = "Ordenado por nombre de cliente"
        '
        'CliKgImporteMenuItem
        '
        Me.CliKgImporteMenuItem.Name = "CliKgImporteMenuItem"
        Me.CliKgImporteMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.CliKgImporteMenuItem.Text = "Ordenado por importe"
        '
        'CliKgNPedidosMenuItem
        '
        Me.CliKgNPedidosMenuItem.Name = "CliKgNPedidosMenuItem"
        Me.CliKgNPedidosMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.CliKgNPedidosMenuItem.Text = "Ordenado por nº de pedidos"
        '
        'CliKgVentaMediaMenuItem
        '
        Me.CliKgVentaMediaMenuItem.Name = "CliKgVentaMediaMenuItem"
        Me.CliKgVentaMediaMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.CliKgVentaMediaMenuItem.Text = "Ordenado por venta media"
        '
        'ImporteIvaReTotalToolStripMenuItem
        '
        Me.ImporteIvaReTotalToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImporteIvaOrdCodigoMenuItem, Me.ImporteIvaOrdenNombreMenuItem, Me.ImporteIvaOrdenadoImporteMenuItem, Me.ImporteIvaOrdenadoPorNPedidosMenuItem, Me.ImporteIvaOrdenadoPorVentaMediaMenuItem})
        Me.ImporteIvaReTotalToolStripMenuItem.Name = "ImporteIvaReTotalToolStripMenuItem"
        Me.ImporteIvaReTotalToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.ImporteIvaReTotalToolStripMenuItem.Text = "Importe-Iva-Re-Total"
        '
        'ImporteIvaOrdCodigoMenuItem
        '
        Me.ImporteIvaOrdCodigoMenuItem.Name = "ImporteIvaOrdCodigoMenuItem"
        Me.ImporteIvaOrdCodigoMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ImporteIvaOrdCodigoMenuItem.Text = "Ordenado por código de cliente"
        '
        'ImporteIvaOrdenNombreMenuItem
        '
        Me.ImporteIvaOrdenNombreMenuItem.Name = "ImporteIvaOrdenNombreMenuItem"
        Me.ImporteIvaOrdenNombreMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ImporteIvaOrdenNombreMenuItem.Text = "Ordenado por nombre de cliente"
        '
        'ImporteIvaOrdenadoImporteMenuItem
        '
        Me.ImporteIvaOrdenadoImporteMenuItem.Name = "ImporteIvaOrdenadoImporteMenuItem"
        Me.ImporteIvaOrdenadoImporteMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ImporteIvaOrdenadoImporteMenuItem.Text = "Ordenado por importe"
        '
        'ImporteIvaOrdenadoPorNPedidosMenuItem
        '
        Me.ImporteIvaOrdenadoPorNPedidosMenuItem.Name = "ImporteIvaOrdenadoPorNPedidosMenuItem"
        Me.ImporteIvaOrdenadoPorNPedidosMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ImporteIvaOrdenadoPorNPedidosMenuItem.Text = "Ordenado por nº de pedidos"
        '
        'ImporteIvaOrdenadoPorVentaMediaMenuItem
        '
        Me.ImporteIvaOrdenadoPorVentaMediaMenuItem.Name = "ImporteIvaOrdenadoPorVentaMediaMenuItem"
        Me.ImporteIvaOrdenadoPorVentaMediaMenuItem.Size = New System.Drawing.Size(247, 22)
        Me.ImporteIvaOrdenadoPorVentaMediaMenuItem.Text = "Ordenado por venta media"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(323, 6)
        '
        'CliAgrupadasPorTiposDeClientesimporteivaMenuItem
        '
        Me.CliAgrupadasPorTiposDeClientesimporteivaMenuItem.Name = "CliAgrupadasPorTiposDeClientesimporteivaMenuItem"
        Me.CliAgrupadasPorTiposDeClientesimporteivaMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.CliAgrupadasPorTiposDeClientesimporteivaMenuItem.Text = "Listado por cada tipo de cliente (importe,iva)"
        '
        'CliAgrupadasTipoCliImporteKgMenuItem1
        '
        Me.CliAgrupadasTipoCliImporteKgMenuItem1.Name = "CliAgrupadasTipoCliImporteKgMenuItem1"
        Me.CliAgrupadasTipoCliImporteKgMenuItem1.Size = New System.Drawing.Size(326, 22)
        Me.CliAgrupadasTipoCliImporteKgMenuItem1.Text = "Listado por cada tipo de cliente (importe,kg)"
        '
        'CliAgrupadasPorFechaDeEntregaYClienteMenuItem
        '
        Me.CliAgrupadasPorFechaDeEntregaYClienteMenuItem.Name = "CliAgrupadasPorFechaDeEntregaYClienteMenuItem"
        Me.CliAgrupadasPorFechaDeEntregaYClienteMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.CliAgrupadasPorFechaDeEntregaYClienteMenuItem.Text = "Agrupadas por fecha de entrega y cliente"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(323, 6)
        '
        'CliPorCentrosToolStripMenuItem
        '
        Me.CliPorCentrosToolStripMenuItem.Name = "CliPorCentrosToolStripMenuItem"
        Me.CliPorCentrosToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.CliPorCentrosToolStripMenuItem.Text = "Por centros"
        '
        'CliPorCodigoDeCadenaToolStripMenuItem
        '
        Me.CliPorCodigoDeCadenaToolStripMenuItem.Name = "CliPorCodigoDeCadenaToolStripMenuItem"
        Me.CliPorCodigoDeCadenaToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.CliPorCodigoDeCadenaToolStripMenuItem.Text = "Por código de cadena del cliente"
        '
        'CliPorCodigoDeCanalToolStripMenuItem
        '
        Me.CliPorCodigoDeCanalToolStripMenuItem.Name = "CliPorCodigoDeCanalToolStripMenuItem"
        Me.CliPorCodigoDeCanalToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.CliPorCodigoDeCanalToolStripMenuItem.Text = "Por código de canal del cliente"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(323, 6)
        '
        'MenuCuadro
        '
        Me.MenuCuadro.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CuadroKgServidosMenuItem, Me.CuadroUdServidasMenuItem, Me.CuadroKgPedidosMenuItem, Me.CuadroUdPedidasMenuItem})
        Me.MenuCuadro.Name = "MenuCuadro"
        Me.MenuCuadro.Size = New System.Drawing.Size(326, 22)
        Me.MenuCuadro.Text = "Cuadro de KG por cada centro del cliente actual"
        '
        'CuadroKgServidosMenuItem
        '
        Me.CuadroKgServidosMenuItem.Name = "CuadroKgServidosMenuItem"
        Me.CuadroKgServidosMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.CuadroKgServidosMenuItem.Text = "Kg servidos"
        '
        'CuadroUdServidasMenuItem
        '
        Me.CuadroUdServidasMenuItem.Name = "CuadroUdServidasMenuItem"
        Me.CuadroUdServidasMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.CuadroUdServidasMenuItem.Text = "Ud servidas"
        '
        'CuadroKgPedidosMenuItem
        '
        Me.CuadroKgPedidosMenuItem.Name = "CuadroKgPedidosMenuItem"
        Me.CuadroKgPedidosMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.CuadroKgPedidosMenuItem.Text = "Kg pedidos"
        '
        'CuadroUdPedidasMenuItem
        '
        Me.CuadroUdPedidasMenuItem.Name = "CuadroUdPedidasMenuItem"
        Me.CuadroUdPedidasMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.CuadroUdPedidasMenuItem.Text = "Ud pedidas"
        '
        'ToolStripSeparator33
        '
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.ToolStripSeparator33.Size = New System.Drawing.Size(323, 6)
        '
        'InformesClientesReferenciasCadaCentroMenuItem
        '
        Me.InformesClientesReferenciasCadaCentroMenuItem.Name = "InformesClientesReferenciasCadaCentroMenuItem"
        Me.InformesClientesReferenciasCadaCentroMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.InformesClientesReferenciasCadaCentroMenuItem.Text = "Número de referencia de cada centro"
        '
        'ToolStripSeparator41
        '
        Me.ToolStripSeparator41.Name = "ToolStripSeparator41"
        Me.ToolStripSeparator41.Size = New System.Drawing.Size(323, 6)
        '
        'ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem
        '
        Me.ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem.Name = "ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem"
        Me.ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem.Size = New System.Drawing.Size(326, 22)
        Me.ClientesQueNoHanCompradoDesdeUnaFechaToolStripMenuItem.Text = "Clientes que no han comprado desde una fecha"
        '
        'VentasPorTiposDeClientesMenuItem
        '
        Me.VentasPorTiposDeClientesMenuItem.Name = "VentasPorTiposDeClientesMenuItem"
        Me.VentasPorTiposDeClientesMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.VentasPorTiposDeClientesMenuItem.Text = "Ventas por TIPOS DE CLIENTES"
        '
        'VentasPorArticulosMenuItem
        '
        Me.VentasPorArticulosMenuItem.Image = My.Resources.Imagenes.BBDD_16
        Me.VentasPorArticulosMenuItem.Name = "VentasPorArticulosMenuItem"
        Me.VentasPorArticulosMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.VentasPorArticulosMenuItem.Text = "Ventas por ARTICULOS"
        '
        'InformesCualquierCampoMenuItem
        '
        Me.InformesCualquierCampoMenuItem.Name = "InformesCualquierCampoMenuItem"
        Me.InformesCualquierCampoMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.InformesCualquierCampoMenuItem.Text = "Ventas por CUALQUIER CAMPO"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(286, 6)
    End Sub

End Class
End Namespace
