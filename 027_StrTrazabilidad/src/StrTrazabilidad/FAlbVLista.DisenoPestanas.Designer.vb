Namespace StrTrazabilidad
Partial Class FAlbVLista
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.VentasPorAlbaranesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformeListaDeAlbaranesMenuItem, Me.InformePorLineasMenuItem, Me.ToolStripSeparator42, Me.LineasSinPrecioMenuItem, Me.LineasPrecioMayorValorMenuItem, Me.ToolStripSeparator46, Me.DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem})
        Me.VentasPorAlbaranesMenuItem.Name = "VentasPorAlbaranesMenuItem"
        Me.VentasPorAlbaranesMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.VentasPorAlbaranesMenuItem.Text = "Ventas por ALBARANES"
        '
        'InformeListaDeAlbaranesMenuItem
        '
        Me.InformeListaDeAlbaranesMenuItem.Name = "InformeListaDeAlbaranesMenuItem"
        Me.InformeListaDeAlbaranesMenuItem.Size = New System.Drawing.Size(336, 22)
        Me.InformeListaDeAlbaranesMenuItem.Text = "Totales por ALBARÁN"
        '
        'InformePorLineasMenuItem
        '
        Me.InformePorLineasMenuItem.Name = "InformePorLineasMenuItem"
        Me.InformePorLineasMenuItem.Size = New System.Drawing.Size(336, 22)
        Me.InformePorLineasMenuItem.Text = "Totales por LÍNEAS"
        '
        'ToolStripSeparator42
        '
        Me.ToolStripSeparator42.Name = "ToolStripSeparator42"
        Me.ToolStripSeparator42.Size = New System.Drawing.Size(333, 6)
        '
        'LineasSinPrecioMenuItem
        '
        Me.LineasSinPrecioMenuItem.Name = "LineasSinPrecioMenuItem"
        Me.LineasSinPrecioMenuItem.Size = New System.Drawing.Size(336, 22)
        Me.LineasSinPrecioMenuItem.Text = "Líneas SIN PRECIO"
        '
        'LineasPrecioMayorValorMenuItem
        '
        Me.LineasPrecioMayorValorMenuItem.Name = "LineasPrecioMayorValorMenuItem"
        Me.LineasPrecioMayorValorMenuItem.Size = New System.Drawing.Size(336, 22)
        Me.LineasPrecioMayorValorMenuItem.Text = "Líneas con PRECIO SUPERIOR A UN VALOR DADO"
        '
        'ToolStripSeparator46
        '
        Me.ToolStripSeparator46.Name = "ToolStripSeparator46"
        Me.ToolStripSeparator46.Size = New System.Drawing.Size(333, 6)
        '
        'DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem
        '
        Me.DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem.Name = "DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem"
        Me.DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem.Size = New System.Drawing.Size(336, 22)
        Me.DiferenciasEntreMercancíaServidaYAlbaraneadaToolStripMenuItem.Text = "Diferencias entre mercancía servida y albaraneada"
        '
        'VentasPorAgentesMenuItem
        '
        Me.VentasPorAgentesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformeAgenteResumenPorCLIENTESDeMenuItem, Me.ToolStripSeparator44, Me.InformeAgenteResumenPorAlbaranesToolStripMenuItem, Me.InformeAgentesResumenPorLineasToolStripMenuItem, Me.ToolStripSeparator45, Me.ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem, Me.InformeAgentesPorFamiliasMenuItem})
        Me.VentasPorAgentesMenuItem.Name = "VentasPorAgentesMenuItem"
        Me.VentasPorAgentesMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.VentasPorAgentesMenuItem.Text = "Ventas por AGENTES"
        '
        'InformeAgenteResumenPorCLIENTESDeMenuItem
        '
        Me.InformeAgenteResumenPorCLIENTESDeMenuItem.Name = "InformeAgenteResumenPorCLIENTESDeMenuItem"
        Me.InformeAgenteResumenPorCLIENTESDeMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.InformeAgenteResumenPorCLIENTESDeMenuItem.Text = "Resumen por CLIENTES de cada agente"
        '
        'ToolStripSeparator44
        '
        Me.ToolStripSeparator44.Name = "ToolStripSeparator44"
        Me.ToolStripSeparator44.Size = New System.Drawing.Size(277, 6)
        '
        'InformeAgenteResumenPorAlbaranesToolStripMenuItem
        '
        Me.InformeAgenteResumenPorAlbaranesToolStripMenuItem.Name = "InformeAgenteResumenPorAlbaranesToolStripMenuItem"
        Me.InformeAgenteResumenPorAlbaranesToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.InformeAgenteResumenPorAlbaranesToolStripMenuItem.Text = "Resumen por albaranes"
        '
        'InformeAgentesResumenPorLineasToolStripMenuItem
        '
        Me.InformeAgentesResumenPorLineasToolStripMenuItem.Name = "InformeAgentesResumenPorLineasToolStripMenuItem"
        Me.InformeAgentesResumenPorLineasToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.InformeAgentesResumenPorLineasToolStripMenuItem.Text = "Resumen por líneas"
        '
        'ToolStripSeparator45
        '
        Me.ToolStripSeparator45.Name = "ToolStripSeparator45"
        Me.ToolStripSeparator45.Size = New System.Drawing.Size(277, 6)
        '
        'ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem
        '
        Me.ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem.Name = "ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem"
        Me.ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ListaAgentesPorArtículosAgrupadosEnFamiliasToolStripMenuItem.Text = "Por artículos agrupados en familias"
        '
        'InformeAgentesPorFamiliasMenuItem
        '
        Me.InformeAgentesPorFamiliasMenuItem.Name = "InformeAgentesPorFamiliasMenuItem"
        Me.InformeAgentesPorFamiliasMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.InformeAgentesPorFamiliasMenuItem.Text = "Por familias"
        '
        'VentasPorRepartidoresMenuItem
        '
        Me.VentasPorRepartidoresMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoRepartidorPorAlbaranesMenuItem, Me.ListadoRepartidorPorLineasToolStripMenuItem})
        Me.VentasPorRepartidoresMenuItem.Name = "VentasPorRepartidoresMenuItem"
        Me.VentasPorRepartidoresMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.VentasPorRepartidoresMenuItem.Text = "Ventas por REPARTIDORES"
        '
        'ListadoRepartidorPorAlbaranesMenuItem
        '
        Me.ListadoRepartidorPorAlbaranesMenuItem.Name = "ListadoRepartidorPorAlbaranesMenuItem"
        Me.ListadoRepartidorPorAlbaranesMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ListadoRepartidorPorAlbaranesMenuItem.Text = "Resumen albaranes por repartidor"
        '
        'ListadoRepartidorPorLineasToolStripMenuItem
        '
        Me.ListadoRepartidorPorLineasToolStripMenuItem.Name = "ListadoRepartidorPorLineasToolStripMenuItem"
        Me.ListadoRepartidorPorLineasToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ListadoRepartidorPorLineasToolStripMenuItem.Text = "Resumen líneas por repartidor"
        '
        'ControlDeEnvasesMenuItem
        '
        Me.ControlDeEnvasesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnvasesPorALBARANMenuItem, Me.EnvasesPorCLIENTESMenuItem, Me.EnvasesResumenDeSALDOSMenuItem, Me.ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem})
        Me.ControlDeEnvasesMenuItem.Name = "ControlDeEnvasesMenuItem"
        Me.ControlDeEnvasesMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ControlDeEnvasesMenuItem.Text = "Control de ENVASES"
        '
        'EnvasesPorALBARANMenuItem
        '
        Me.EnvasesPorALBARANMenuItem.Name = "EnvasesPorALBARANMenuItem"
        Me.EnvasesPorALBARANMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.EnvasesPorALBARANMenuItem.Text = "Por ALBARAN"
        '
        'EnvasesPorCLIENTESMenuItem
        '
        Me.EnvasesPorCLIENTESMenuItem.Name = "EnvasesPorCLIENTESMenuItem"
        Me.EnvasesPorCLIENTESMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.EnvasesPorCLIENTESMenuItem.Text = "Por CLIENTES"
        '
        'EnvasesResumenDeSALDOSMenuItem
        '
        Me.EnvasesResumenDeSALDOSMenuItem.Name = "EnvasesResumenDeSALDOSMenuItem"
        Me.EnvasesResumenDeSALDOSMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.EnvasesResumenDeSALDOSMenuItem.Text = "Resumen de SALDOS por CLIENTES"
        '
        'ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem
        '
        Me.ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem.Name = "ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem"
        Me.ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem.Size = New System.Drawing.Size(280, 22)
        Me.ResumenDeMOVIMIENTOSPorMESESToolStripMenuItem.Text = "Resumen de MOVIMIENTOS por MESES"
        '
        'ToolStripSeparator35
        '
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripSeparator35.Size = New System.Drawing.Size(286, 6)
        '
        'ControlDePreciosMenuItem
        '
        Me.ControlDePreciosMenuItem.Name = "ControlDePreciosMenuItem"
        Me.ControlDePreciosMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.ControlDePreciosMenuItem.Text = "Diferencias de precios con TARIFAS"
        '
        'DifPreciosRefMenuItem
        '
        Me.DifPreciosRefMenuItem.Name = "DifPreciosRefMenuItem"
        Me.DifPreciosRefMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.DifPreciosRefMenuItem.Text = "Diferencias con PRECIOS de REFERENCIA"
        '
        'ToolStripSeparator39
        '
        Me.ToolStripSeparator39.Name = "ToolStripSeparator39"
        Me.ToolStripSeparator39.Size = New System.Drawing.Size(286, 6)
        '
        'InformesPorLineasMenuItem
        '
        Me.InformesPorLineasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesStrInformesLineasMenuItem, Me.ToolStripSeparator54})
        Me.InformesPorLineasMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesPorLineasMenuItem.Name = "InformesPorLineasMenuItem"
        Me.InformesPorLineasMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesPorLineasMenuItem.Text = "Informes"
        Me.InformesPorLineasMenuItem.Visible = False
        '
        'InformesStrInformesLineasMenuItem
        '
        Me.InformesStrInformesLineasMenuItem.Name = "InformesStrInformesLineasMenuItem"
        Me.InformesStrInformesLineasMenuItem.Size = New System.Drawing.Size(216, 22)
        Me.InformesStrInformesLineasMenuItem.Text = "Definidos con Str-Informes"
        '
        'ToolStripSeparator54
        '
        Me.ToolStripSeparator54.Name = "ToolStripSeparator54"
        Me.ToolStripSeparator54.Size = New System.Drawing.Size(213, 6)
        '
        'HerrramientasToolStripMenuItem
        '
        Me.HerrramientasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarMenuItem, Me.ConformarAlbaranesLectorMenuItem, Me.ToolStripSeparator59, Me.EDIVisualizarAvisosDeRecepcionMenuItem, Me.ToolStripSeparator61, Me.CasacionAlbaranesMenuItem, Me.ToolStripSeparator62, Me.ReasignarUnidadesDesdeExcelMenuItem})
        Me.HerrramientasToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.HerrramientasToolStripMenuItem.Name = "HerrramientasToolStripMenuItem"
        Me.HerrramientasToolStripMenuItem.Size = New System.Drawing.Size(94, 20)
        Me.HerrramientasToolStripMenuItem.Text = "Herrramientas"
        '
        'ImportarMenuItem
        '
        Me.ImportarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarPedidosEdiMenuItem, Me.ImportarRecadvMenuItem, Me.ImportarAlbSGIMenuItem, Me.ToolStripSeparator58, Me.ImportarPedidosSAPMenuItem, Me.ToolStripSeparator52, Me.ImportarRegistrosAvanzasysMenuItem})
        Me.ImportarMenuItem.Image = My.Resources.Imagenes.Entrar_16
        Me.ImportarMenuItem.Name = "ImportarMenuItem"
        Me.ImportarMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ImportarMenuItem.Text = "Importar"
        '
        'ImportarPedidosEdiMenuItem
        '
        Me.ImportarPedidosEdiMenuItem.Name = "ImportarPedidosEdiMenuItem"
        Me.ImportarPedidosEdiMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ImportarPedidosEdiMenuItem.Text = "Pedidos EDI"
        '
        'ImportarRecadvMenuItem
        '
        Me.ImportarRecadvMenuItem.Name = "ImportarRecadvMenuItem"
        Me.ImportarRecadvMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ImportarRecadvMenuItem.Text = "Albaranes EDI (REACADV)"
        '
        'ImportarAlbSGIMenuItem
        '
        Me.ImportarAlbSGIMenuItem.Name = "ImportarAlbSGIMenuItem"
        Me.ImportarAlbSGIMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ImportarAlbSGIMenuItem.Text = "Albaranes SGI"
        '
        'ToolStripSeparator58
        '
        Me.ToolStripSeparator58.Name = "ToolStripSeparator58"
        Me.ToolStripSeparator58.Size = New System.Drawing.Size(206, 6)
        '
        'ImportarPedidosSAPMenuItem
        '
        Me.ImportarPedidosSAPMenuItem.Name = "ImportarPedidosSAPMenuItem"
        Me.ImportarPedidosSAPMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ImportarPedidosSAPMenuItem.Text = "Pedidos SAP"
        '
        'ToolStripSeparator52
        '
        Me.ToolStripSeparator52.Name = "ToolStripSeparator52"
        Me.ToolStripSeparator52.Size = New System.Drawing.Size(206, 6)
        '
        'ImportarRegistrosAvanzasysMenuItem
        '
        Me.ImportarRegistrosAvanzasysMenuItem.Name = "ImportarRegistrosAvanzasysMenuItem"
        Me.ImportarRegistrosAvanzasysMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.ImportarRegistrosAvanzasysMenuItem.Text = "Registros Avanzasys"
        '
        'ConformarAlbaranesLectorMenuItem
        '
        Me.ConformarAlbaranesLectorMenuItem.Name = "ConformarAlbaranesLectorMenuItem"
        Me.ConformarAlbaranesLectorMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ConformarAlbaranesLectorMenuItem.Text = "Conformar albaranes mediante lector"
        '
        'ToolStripSeparator59
        '
        Me.ToolStripSeparator59.Name = "ToolStripSeparator59"
        Me.ToolStripSeparator59.Size = New System.Drawing.Size(268, 6)
        '
        'EDIVisualizarAvisosDeRecepcionMenuItem
        '
        Me.EDIVisualizarAvisosDeRecepcionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecAdvCabecerasMenuItem, Me.EdiLineasRecAdvMenuItem, Me.ObservacionesToolStripMenuItem, Me.DetalleToolStripMenuItem})
        Me.EDIVisualizarAvisosDeRecepcionMenuItem.Name = "EDIVisualizarAvisosDeRecepcionMenuItem"
        Me.EDIVisualizarAvisosDeRecepcionMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.EDIVisualizarAvisosDeRecepcionMenuItem.Text = "EDI - Visualizar avisos de recepción"
        '
        'RecAdvCabecerasMenuItem
        '
        Me.RecAdvCabecerasMenuItem.Name = "RecAdvCabecerasMenuItem"
        Me.RecAdvCabecerasMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.RecAdvCabecerasMenuItem.Text = "Cabeceras RecAdv"
        '
        'EdiLineasRecAdvMenuItem
        '
        Me.EdiLineasRecAdvMenuItem.Name = "EdiLineasRecAdvMenuItem"
        Me.EdiLineasRecAdvMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.EdiLineasRecAdvMenuItem.Text = "Líneas RecAdv"
        '
        'ObservacionesToolStripMenuItem
        '
        Me.ObservacionesToolStripMenuItem.Name = "ObservacionesToolStripMenuItem"
        Me.ObservacionesToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.ObservacionesToolStripMenuItem.Text = "Observaciones"
        '
        'DetalleToolStripMenuItem
        '
        Me.DetalleToolStripMenuItem.Name = "DetalleToolStripMenuItem"
        Me.DetalleToolStripMenuItem.Size = New System.Drawing.Size(171, 22)
        Me.DetalleToolStripMenuItem.Text = "Detalle"
        '
        'ToolStripSeparator61
        '
        Me.ToolStripSeparator61.Name = "ToolStripSeparator61"
        Me.ToolStripSeparator61.Size = New System.Drawing.Size(268, 6)
        '
        'CasacionAlbaranesMenuItem
        '
        Me.CasacionAlbaranesMenuItem.Name = "CasacionAlbaranesMenuItem"
        Me.CasacionAlbaranesMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.CasacionAlbaranesMenuItem.Text = "Casación de albaranes"
        '
        'ToolStripSeparator62
        '
        Me.ToolStripSeparator62.Name = "ToolStripSeparator62"
        Me.ToolStripSeparator62.Size = New System.Drawing.Size(268, 6)
        '
        'ReasignarUnidadesDesdeExcelMenuItem
        '
        Me.ReasignarUnidadesDesdeExcelMenuItem.Name = "ReasignarUnidadesDesdeExcelMenuItem"
        Me.ReasignarUnidadesDesdeExcelMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ReasignarUnidadesDesdeExcelMenuItem.Text = "Reasignar unidades desde Excel"
        '
        'CoLista
        '
        Me.CoLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLista.FormattingEnabled = True
        Me.CoLista.Location = New System.Drawing.Point(247, 2)
        Me.CoLista.Name = "CoLista"
        Me.CoLista.Size = New System.Drawing.Size(193, 21)
        Me.CoLista.TabIndex = 110
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(117, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 13)
        Me.Label24.TabIndex = 109
        Me.Label24.Text = "registros"
        '
        'LListado
        '
        Me.LListado.AutoSize = True
        Me.LListado.BackColor = System.Drawing.SystemColors.Control
        Me.LListado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LListado.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LListado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LListado.Location = New System.Drawing.Point(200, 5)
        Me.LListado.Name = "LListado"
        Me.LListado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LListado.Size = New System.Drawing.Size(41, 13)
        Me.LListado.TabIndex = 106
        Me.LListado.Text = "Listado"
        '
        'LNRegistros
        '
        Me.LNRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRegistros.Location = New System.Drawing.Point(29, 2)
        Me.LNRegistros.Name = "LNRegistros"
        Me.LNRegistros.Size = New System.Drawing.Size(88, 20)
        Me.LNRegistros.TabIndex = 102
        Me.LNRegistros.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfo.Location = New System.Drawing.Point(546, 2)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(608, 20)
        Me.LInfo.TabIndex = 101
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CoTipoAccion)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.CoConformados)
        Me.GroupBox6.Controls.Add(Me.CoTipoMarca)
        Me.GroupBox6.Controls.Add(Me.CoTipo)
        Me.GroupBox6.Controls.Add(Me.L_L_8)
        Me.GroupBox6.Controls.Add(Me.LConformado)
        Me.GroupBox6.Controls.Add(Me.CoMarcados)
        Me.GroupBox6.Controls.Add(Me.L_L_19)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 155)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(344, 65)
        Me.GroupBox6.TabIndex = 14
        Me.GroupBox6.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.BModificados)
        Me.GroupBox7.Controls.Add(Me.CoExportados)
        Me.GroupBox7.Controls.Add(Me.LExportados)
        Me.GroupBox7.Controls.Add(Me.CoFinalizados)
        Me.GroupBox7.Controls.Add(Me.L_L_23)
        Me.GroupBox7.Controls.Add(Me.TModificados)
        Me.GroupBox7.Controls.Add(Me.ChModificados)
        Me.GroupBox7.Location = New System.Drawing.Point(4, 77)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(187, 87)
        Me.GroupBox7.TabIndex = 15
        Me.GroupBox7.TabStop = False
        '
        'BModificados
        '
        Me.BModificados.BackColor = System.Drawing.SystemColors.Control
        Me.BModificados.Cursor = System.Windows.Forms.Cursors.Default
        Me.BModificados.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BModificados.Location = New System.Drawing.Point(147, 59)
        Me.BModificados.Name = "BModificados"
        Me.BModificados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BModificados.Size = New System.Drawing.Size(33, 21)
        Me.BModificados.TabIndex = 16
        Me.BModificados.Text = "..."
        Me.BModificados.UseVisualStyleBackColor = False
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(1150, 402)
        Me.GridControl1.TabIndex = 7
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
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Left
        Me.XtraTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageCab
        Me.XtraTabControl1.Size = New System.Drawing.Size(1192, 435)
        Me.XtraTabControl1.TabIndex = 8
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageCab, Me.XtraTabPageLin, Me.XtraTabPageBI})
        '
        'XtraTabPageCab
        '
        Me.XtraTabPageCab.Controls.Add(Me.SplitCCab)
        Me.XtraTabPageCab.Controls.Add(Me.PanelInfCab)
        Me.XtraTabPageCab.Name = "XtraTabPageCab"
        Me.XtraTabPageCab.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageCab.Size = New System.Drawing.Size(1166, 433)
        Me.XtraTabPageCab.Text = "Cabecera"
        '
        'SplitCCab
        '
        Me.SplitCCab.Collapsed = True
        Me.SplitCCab.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitCCab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCCab.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCCab.Location = New System.Drawing.Point(3, 3)
        Me.SplitCCab.Name = "SplitCCab"
        '
        'SplitCCab.Panel1
        '
        Me.SplitCCab.Panel1.Controls.Add(Me.GridControl1)
        Me.SplitCCab.Panel1.Text = "Panel1"
        Me.SplitCCab.Panel2.Text = "Panel2"
        Me.SplitCCab.Size = New System.Drawing.Size(1160, 402)
        Me.SplitCCab.SplitterPosition = 720
        Me.SplitCCab.TabIndex = 8
        Me.SplitCCab.Text = "SplitContainerControl2"
        '
        'PanelInfCab
        '
        Me.PanelInfCab.Controls.Add(Me.LInfo)
        Me.PanelInfCab.Controls.Add(Me.CoLista)
        Me.PanelInfCab.Controls.Add(Me.LNRegistros)
        Me.PanelInfCab.Controls.Add(Me.LListado)
        Me.PanelInfCab.Controls.Add(Me.Label24)
        Me.PanelInfCab.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInfCab.Location = New System.Drawing.Point(3, 405)
        Me.PanelInfCab.Name = "PanelInfCab"
        Me.PanelInfCab.Size = New System.Drawing.Size(1160, 25)
        Me.PanelInfCab.TabIndex = 0
        '
        'XtraTabPageLin
        '
        Me.XtraTabPageLin.Controls.Add(Me.GridControl2)
        Me.XtraTabPageLin.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageLin.Name = "XtraTabPageLin"
        Me.XtraTabPageLin.Size = New System.Drawing.Size(1166, 433)
        Me.XtraTabPageLin.Text = "Líneas"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(1166, 408)
        Me.GridControl2.TabIndex = 8
        Me.GridControl2.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridControl2
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LInfoLin)
        Me.PanelControl1.Controls.Add(Me.CoListaLin)
        Me.PanelControl1.Controls.Add(Me.LNRegistrosLin)
        Me.PanelControl1.Controls.Add(Me.Label21)
        Me.PanelControl1.Controls.Add(Me.Label22)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelControl1.Location = New System.Drawing.Point(0, 408)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1166, 25)
        Me.PanelControl1.TabIndex = 1
        '
        'LInfoLin
        '
        Me.LInfoLin.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfoLin.BackColor = System.Drawing.SystemColors.Control
        Me.LInfoLin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfoLin.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfoLin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfoLin.Location = New System.Drawing.Point(546, 2)
        Me.LInfoLin.Name = "LInfoLin"
        Me.LInfoLin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfoLin.Size = New System.Drawing.Size(614, 20)
        Me.LInfoLin.TabIndex = 101
        Me.LInfoLin.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CoListaLin
        '
        Me.CoListaLin.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoListaLin.FormattingEnabled = True
        Me.CoListaLin.Location = New System.Drawing.Point(247, 2)
        Me.CoListaLin.Name = "CoListaLin"
        Me.CoListaLin.Size = New System.Drawing.Size(193, 21)
        Me.CoListaLin.TabIndex = 110
        '
        'LNRegistrosLin
        '
        Me.LNRegistrosLin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRegistrosLin.Location = New System.Drawing.Point(29, 2)
        Me.LNRegistrosLin.Name = "LNRegistrosLin"
        Me.LNRegistrosLin.Size = New System.Drawing.Size(88, 20)
        Me.LNRegistrosLin.TabIndex = 102
        Me.LNRegistrosLin.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(200, 5)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(41, 13)
        Me.Label21.TabIndex = 106
        Me.Label21.Text = "Listado"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(117, 5)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(49, 13)
        Me.Label22.TabIndex = 109
        Me.Label22.Text = "registros"
        '
        'XtraTabPageBI
        '
        Me.XtraTabPageBI.Name = "XtraTabPageBI"
        Me.XtraTabPageBI.Size = New System.Drawing.Size(1166, 433)
        Me.XtraTabPageBI.Text = "Tabla dinámica"
        '
        'XtraTabControlFiltros
        '
        Me.XtraTabControlFiltros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControlFiltros.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Left
        Me.XtraTabControlFiltros.Location = New System.Drawing.Point(0, 0)
        Me.XtraTabControlFiltros.Name = "XtraTabControlFiltros"
        Me.XtraTabControlFiltros.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControlFiltros.Size = New System.Drawing.Size(1192, 230)
        Me.XtraTabControlFiltros.TabIndex = 3
        Me.XtraTabControlFiltros.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.PictTrazaDocs)
        Me.XtraTabPage1.Controls.Add(Me.GrFiltrosLineas)
        Me.XtraTabPage1.Controls.Add(Me.GrFacturas)
        Me.XtraTabPage1.Controls.Add(Me.GroupBox6)
        Me.XtraTabPage1.Controls.Add(Me.GroupBox3)
        Me.XtraTabPage1.Controls.Add(Me.GrFCierre)
        Me.XtraTabPage1.Controls.Add(Me.GrFEntrega)
        Me.XtraTabPage1.Controls.Add(Me.GroupBox1)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(1166, 228)
        Me.XtraTabPage1.Text = "Filtros principales"
        '
        'PictTrazaDocs
        '
        Me.PictTrazaDocs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictTrazaDocs.Location = New System.Drawing.Point(774, 3)
        Me.PictTrazaDocs.Name = "PictTrazaDocs"
        Me.PictTrazaDocs.Size = New System.Drawing.Size(383, 217)
        Me.PictTrazaDocs.TabIndex = 16
        Me.PictTrazaDocs.TabStop = False
        '
        'GrFiltrosLineas
        '
        Me.GrFiltrosLineas.BackColor = System.Drawing.Color.Transparent
        Me.GrFiltrosLineas.Controls.Add(Me.BCodFamilia)
        Me.GrFiltrosLineas.Controls.Add(Me.BCodArticulo)
        Me.GrFiltrosLineas.Controls.Add(Me.TCodFamilia)
        Me.GrFiltrosLineas.Controls.Add(Me.TCodArticulo)
        Me.GrFiltrosLineas.Controls.Add(Me.Label1)
        Me.GrFiltrosLineas.Controls.Add(Me.Label4)
        Me.GrFiltrosLineas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFiltrosLineas.Location = New System.Drawing.Point(774, 3)
        Me.GrFiltrosLineas.Name = "GrFiltrosLineas"
        Me.GrFiltrosLineas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrFiltrosLineas.Size = New System.Drawing.Size(194, 151)
        Me.GrFiltrosLineas.TabIndex = 15
        Me.GrFiltrosLineas.TabStop = False
        Me.GrFiltrosLineas.Text = "Líneas"
        Me.GrFiltrosLineas.Visible = False
        '
        'BCodFamilia
        '
        Me.BCodFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.BCodFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodFamilia.Location = New System.Drawing.Point(150, 43)
        Me.BCodFamilia.Name = "BCodFamilia"
        Me.BCodFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodFamilia.Size = New System.Drawing.Size(33, 21)
        Me.BCodFamilia.TabIndex = 5
        Me.BCodFamilia.TabStop = False
        Me.BCodFamilia.Text = "..."
        Me.BCodFamilia.UseVisualStyleBackColor = False
        '
        'BCodArticulo
        '
        Me.BCodArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BCodArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCodArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCodArticulo.Location = New System.Drawing.Point(150, 17)
        Me.BCodArticulo.Name = "BCodArticulo"
        Me.BCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCodArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BCodArticulo.TabIndex = 2
        Me.BCodArticulo.TabStop = False
        Me.BCodArticulo.Text = "..."
        Me.BCodArticulo.UseVisualStyleBackColor = False
        '
        'TCodFamilia
        '
        Me.TCodFamilia.AcceptsReturn = True
        Me.TCodFamilia.BackColor = System.Drawing.SystemColors.Window
        Me.TCodFamilia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodFamilia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodFamilia.Location = New System.Drawing.Point(54, 44)
        Me.TCodFamilia.MaxLength = 0
        Me.TCodFamilia.Name = "TCodFamilia"
        Me.TCodFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodFamilia.Size = New System.Drawing.Size(95, 21)
        Me.TCodFamilia.TabIndex = 4
        '
        'TCodArticulo
        '
        Me.TCodArticulo.AcceptsReturn = True
        Me.TCodArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TCodArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodArticulo.Location = New System.Drawing.Point(54, 18)
        Me.TCodArticulo.MaxLength = 0
        Me.TCodArticulo.Name = "TCodArticulo"
        Me.TCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodArticulo.Size = New System.Drawing.Size(95, 21)
        Me.TCodArticulo.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Familia"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(4, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Artículo"
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.GroupBox8)
        Me.XtraTabPage2.Controls.Add(Me.GroupBox2)
        Me.XtraTabPage2.Controls.Add(Me.GroupBox4)
        Me.XtraTabPage2.Controls.Add(Me.GroupBox5)
        Me.XtraTabPage2.Controls.Add(Me.GroupBox7)
        Me.XtraTabPage2.Controls.Add(Me.GrFFacturacion)
        Me.XtraTabPage2.Controls.Add(Me.GrFPedido)
        Me.XtraTabPage2.Controls.Add(Me.FrDivisa)
        Me.XtraTabPage2.Controls.Add(Me.GrFConformacion)
        Me.XtraTabPage2.Controls.Add(Me.GrFExportacion)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(1166, 228)
        Me.XtraTabPage2.Text = "Otros filtros"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.BPreparacionPrevFin)
        Me.GroupBox8.Controls.Add(Me.TPreparacionPrevFin)
        Me.GroupBox8.Controls.Add(Me.TPreparacionPrevIni)
        Me.GroupBox8.Controls.Add(Me.BPreparacionPrevIni)
        Me.GroupBox8.Controls.Add(Me.Label29)
        Me.GroupBox8.Controls.Add(Me.Label30)
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox8.Location = New System.Drawing.Point(779, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox8.Size = New System.Drawing.Size(149, 71)
        Me.GroupBox8.TabIndex = 17
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "F. prevista FABRICACION"
        '
        'BPreparacionPrevFin
        '
        Me.BPreparacionPrevFin.BackColor = System.Drawing.SystemColors.Control
        Me.BPreparacionPrevFin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPreparacionPrevFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPreparacionPrevFin.Location = New System.Drawing.Point(111, 40)
        Me.BPreparacionPrevFin.Name = "BPreparacionPrevFin"
        Me.BPreparacionPrevFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPreparacionPrevFin.Size = New System.Drawing.Size(33, 21)
        Me.BPreparacionPrevFin.TabIndex = 5
        Me.BPreparacionPrevFin.TabStop = False
        Me.BPreparacionPrevFin.Text = "..."
        Me.BPreparacionPrevFin.UseVisualStyleBackColor = False
        '
        'TPreparacionPrevFin
        '
        Me.TPreparacionPrevFin.AcceptsReturn = True
        Me.TPreparacionPrevFin.BackColor = System.Drawing.SystemColors.Window
        Me.TPreparacionPrevFin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPreparacionPrevFin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPreparacionPrevFin.Location = New System.Drawing.Point(41, 40)
        Me.TPreparacionPrevFin.MaxLength = 0
        Me.TPreparacionPrevFin.Name = "TPreparacionPrevFin"
        Me.TPreparacionPrevFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPreparacionPrevFin.Size = New System.Drawing.Size(69, 21)
        Me.TPreparacionPrevFin.TabIndex = 4
        '
        'TPreparacionPrevIni
        '
        Me.TPreparacionPrevIni.AcceptsReturn = True
        Me.TPreparacionPrevIni.BackColor = System.Drawing.SystemColors.Window
        Me.TPreparacionPrevIni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPreparacionPrevIni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPreparacionPrevIni.Location = New System.Drawing.Point(41, 19)
        Me.TPreparacionPrevIni.MaxLength = 0
        Me.TPreparacionPrevIni.Name = "TPreparacionPrevIni"
        Me.TPreparacionPrevIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPreparacionPrevIni.Size = New System.Drawing.Size(69, 21)
        Me.TPreparacionPrevIni.TabIndex = 1
        '
        'BPreparacionPrevIni
        '
        Me.BPreparacionPrevIni.BackColor = System.Drawing.SystemColors.Control
        Me.BPreparacionPrevIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPreparacionPrevIni.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPreparacionPrevIni.Location = New System.Drawing.Point(111, 19)
        Me.BPreparacionPrevIni.Name = "BPreparacionPrevIni"
        Me.BPreparacionPrevIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPreparacionPrevIni.Size = New System.Drawing.Size(33, 21)
        Me.BPreparacionPrevIni.TabIndex = 2
        Me.BPreparacionPrevIni.TabStop = False
        Me.BPreparacionPrevIni.Text = "..."
        Me.BPreparacionPrevIni.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(4, 43)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(35, 13)
        Me.Label29.TabIndex = 3
        Me.Label29.Text = "Hasta"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(4, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(37, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Desde"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.BCierrePrevFin)
        Me.GroupBox2.Controls.Add(Me.TCierrePrevFin)
        Me.GroupBox2.Controls.Add(Me.TCierrePrevIni)
        Me.GroupBox2.Controls.Add(Me.BCierrePrevIni)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(624, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(149, 71)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "F. prevista CIERRE"
        '
        'BCierrePrevFin
        '
        Me.BCierrePrevFin.BackColor = System.Drawing.SystemColors.Control
        Me.BCierrePrevFin.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCierrePrevFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCierrePrevFin.Location = New System.Drawing.Point(111, 40)
        Me.BCierrePrevFin.Name = "BCierrePrevFin"
        Me.BCierrePrevFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCierrePrevFin.Size = New System.Drawing.Size(33, 21)
        Me.BCierrePrevFin.TabIndex = 5
        Me.BCierrePrevFin.TabStop = False
        Me.BCierrePrevFin.Text = "..."
        Me.BCierrePrevFin.UseVisualStyleBackColor = False
        '
        'TCierrePrevFin
        '
        Me.TCierrePrevFin.AcceptsReturn = True
        Me.TCierrePrevFin.BackColor = System.Drawing.SystemColors.Window
        Me.TCierrePrevFin.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCierrePrevFin.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCierrePrevFin.Location = New System.Drawing.Point(41, 40)
        Me.TCierrePrevFin.MaxLength = 0
        Me.TCierrePrevFin.Name = "TCierrePrevFin"
        Me.TCierrePrevFin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCierrePrevFin.Size = New System.Drawing.Size(69, 21)
        Me.TCierrePrevFin.TabIndex = 4
        '
        'TCierrePrevIni
        '
        Me.TCierrePrevIni.AcceptsReturn = True
        Me.TCierrePrevIni.BackColor = System.Drawing.SystemColors.Window
        Me.TCierrePrevIni.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCierrePrevIni.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCierrePrevIni.Location = New System.Drawing.Point(41, 19)
        Me.TCierrePrevIni.MaxLength = 0
        Me.TCierrePrevIni.Name = "TCierrePrevIni"
        Me.TCierrePrevIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCierrePrevIni.Size = New System.Drawing.Size(69, 21)
        Me.TCierrePrevIni.TabIndex = 1
        '
        'BCierrePrevIni
        '
        Me.BCierrePrevIni.BackColor = System.Drawing.SystemColors.Control
        Me.BCierrePrevIni.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCierrePrevIni.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCierrePrevIni.Location = New System.Drawing.Point(111, 19)
        Me.BCierrePrevIni.Name = "BCierrePrevIni"
        Me.BCierrePrevIni.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCierrePrevIni.Size = New System.Drawing.Size(33, 21)
        Me.BCierrePrevIni.TabIndex = 2
        Me.BCierrePrevIni.TabStop = False
        Me.BCierrePrevIni.Text = "..."
        Me.BCierrePrevIni.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(4, 43)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(35, 13)
        Me.Label23.TabIndex = 3
        Me.Label23.Text = "Hasta"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(4, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(37, 13)
        Me.Label26.TabIndex = 0
        Me.Label26.Text = "Desde"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Padding = New System.Windows.Forms.Padding(3)
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.XtraTabControlFiltros)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.XtraTabControl1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1198, 681)
        Me.SplitContainerControl1.SplitterPosition = 230
        Me.SplitContainerControl1.TabIndex = 3
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'FechaDePreparacionPrevistaToolStripMenuItem
        '
        Me.FechaDePreparacionPrevistaToolStripMenuItem.Name = "FechaDePreparacionPrevistaToolStripMenuItem"
        Me.FechaDePreparacionPrevistaToolStripMenuItem.Size = New System.Drawing.Size(317, 22)
        Me.FechaDePreparacionPrevistaToolStripMenuItem.Text = "Fecha de preparacion prevista (FABRICACION)"
        '
        'FechaDeCierrePrevistaToolStripMenuItem
        '
        Me.FechaDeCierrePrevistaToolStripMenuItem.Name = "FechaDeCierrePrevistaToolStripMenuItem"
        Me.FechaDeCierrePrevistaToolStripMenuItem.Size = New System.Drawing.Size(317, 22)
        Me.FechaDeCierrePrevistaToolStripMenuItem.Text = "Fecha de cierre prevista ( EXPEDICION)"
        '
        'ToolStripSeparator63
        '
        Me.ToolStripSeparator63.Name = "ToolStripSeparator63"
        Me.ToolStripSeparator63.Size = New System.Drawing.Size(288, 6)
        '
        'FAlbVLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1198, 730)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FAlbVLista"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pedidos y albaranes de venta"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.FrDivisa.ResumeLayout(False)
        Me.FrDivisa.PerformLayout()
        Me.GrFacturas.ResumeLayout(False)
        Me.GrFacturas.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GrFFacturacion.ResumeLayout(False)
        Me.GrFFacturacion.PerformLayout()
        Me.GrFExportacion.ResumeLayout(False)
        Me.GrFExportacion.PerformLayout()
        Me.GrFConformacion.ResumeLayout(False)
        Me.GrFConformacion.PerformLayout()
        Me.GrFCierre.ResumeLayout(False)
        Me.GrFCierre.PerformLayout()
        Me.GrFPedido.ResumeLayout(False)
        Me.GrFPedido.PerformLayout()
        Me.GrFEntrega.ResumeLayout(False)
        Me.GrFEntrega.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageCab.ResumeLayout(False)
        CType(Me.SplitCCab.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCCab.Panel1.ResumeLayout(False)
        CType(Me.SplitCCab.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCCab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCCab.ResumeLayout(False)
        CType(Me.PanelInfCab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInfCab.ResumeLayout(False)
        Me.PanelInfCab.PerformLayout()
        Me.XtraTabPageLin.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.XtraTabControlFiltros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControlFiltros.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.PictTrazaDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrFiltrosLineas.ResumeLayout(False)
        Me.GrFiltrosLineas.PerformLayout()
        Me.XtraTabPage2.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
