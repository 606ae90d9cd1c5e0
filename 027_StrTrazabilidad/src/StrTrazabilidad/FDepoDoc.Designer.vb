Namespace StrTrazabilidad
Partial Class FDepoDoc
    Inherits System.Windows.Forms.Form

#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPantallaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerPesadasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConceptosAFacturarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirDocumentoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MostrarFichaDeClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditarRegistrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarRegistrosCabeceraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarRegistrosLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarRegistrosDetalleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecalcularLíneasSegunDetalleMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarClienteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarPropietarioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelCambiarOtroCampoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesStrMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesPorLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesStrLinMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FiltroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarFiltroActualAArchivoDeTextoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_ImprimirDoc = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VistaPrevia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.CoFiltroTerceros = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.CoFinalizados = New System.Windows.Forms.ComboBox()
        Me.TEstado = New System.Windows.Forms.TextBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.TTipoTercero = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.BFecha_3 = New System.Windows.Forms.Button()
        Me.BFecha_2 = New System.Windows.Forms.Button()
        Me.TFecha_3 = New System.Windows.Forms.TextBox()
        Me.TFecha_2 = New System.Windows.Forms.TextBox()
        Me.LFecha_2 = New System.Windows.Forms.Label()
        Me.LFecha_3 = New System.Windows.Forms.Label()
        Me.FrFechasProd = New System.Windows.Forms.GroupBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.BTipoMov = New System.Windows.Forms.Button()
        Me.TTipoMov = New System.Windows.Forms.TextBox()
        Me.TTipoDepo = New System.Windows.Forms.TextBox()
        Me.BTipoDepo = New System.Windows.Forms.Button()
        Me.ODoc_2 = New System.Windows.Forms.RadioButton()
        Me.ODoc_1 = New System.Windows.Forms.RadioButton()
        Me.ODoc_0 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.TEjercicio = New System.Windows.Forms.TextBox()
        Me.TDelegacion = New System.Windows.Forms.TextBox()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LDelega = New System.Windows.Forms.Label()
        Me.LEmpresa = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageCab = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelInfCab = New DevExpress.XtraEditors.PanelControl()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.XtraTabPageLin = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControl2 = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LInfoLin = New System.Windows.Forms.Label()
        Me.CoListaLin = New System.Windows.Forms.ComboBox()
        Me.LNRegistrosLin = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.XtraTabPageBI = New DevExpress.XtraTab.XtraTabPage()
        Me.MenuStrip1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.FrFechasProd.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPageCab.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelInfCab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInfCab.SuspendLayout()
        Me.XtraTabPageLin.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaToolStripMenuItem, Me.ActualMenuItem, Me.SeleccionMenuItem, Me.InformesMenuItem, Me.InformesPorLineasMenuItem, Me.FiltroActualToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(3, 3)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1002, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ListaToolStripMenuItem
        '
        Me.ListaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.CopiarListaToolStripMenuItem, Me.ToolStripSeparator7, Me.ImpresoraMenuItem, Me.ToolStripSeparator1, Me.CerrarPantallaToolStripMenuItem})
        Me.ListaToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListaToolStripMenuItem.Name = "ListaToolStripMenuItem"
        Me.ListaToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ListaToolStripMenuItem.Text = "Lista"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'CopiarListaToolStripMenuItem
        '
        Me.CopiarListaToolStripMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaToolStripMenuItem.Name = "CopiarListaToolStripMenuItem"
        Me.CopiarListaToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.CopiarListaToolStripMenuItem.Text = "Copiar lista"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(184, 6)
        '
        'ImpresoraMenuItem
        '
        Me.ImpresoraMenuItem.Name = "ImpresoraMenuItem"
        Me.ImpresoraMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ImpresoraMenuItem.Text = "Configurar impresora"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(184, 6)
        '
        'CerrarPantallaToolStripMenuItem
        '
        Me.CerrarPantallaToolStripMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarPantallaToolStripMenuItem.Name = "CerrarPantallaToolStripMenuItem"
        Me.CerrarPantallaToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.CerrarPantallaToolStripMenuItem.Text = "Cerrar pantalla"
        '
        'ActualMenuItem
        '
        Me.ActualMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarMenuItem, Me.VerPesadasToolStripMenuItem, Me.ConceptosAFacturarMenuItem, Me.ToolStripSeparator2, Me.ImprimirDocumentoMenuItem, Me.ToolStripSeparator3, Me.BorrarMenuItem, Me.MostrarFichaDeClienteMenuItem, Me.ToolStripSeparator8, Me.EditarRegistrosMenuItem})
        Me.ActualMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ActualMenuItem.Name = "ActualMenuItem"
        Me.ActualMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.ActualMenuItem.Text = "Actual"
        '
        'EditarMenuItem
        '
        Me.EditarMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarMenuItem.Name = "EditarMenuItem"
        Me.EditarMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.EditarMenuItem.Text = "Editar"
        '
        'VerPesadasToolStripMenuItem
        '
        Me.VerPesadasToolStripMenuItem.Image = My.Resources.Imagenes.Arbol_16
        Me.VerPesadasToolStripMenuItem.Name = "VerPesadasToolStripMenuItem"
        Me.VerPesadasToolStripMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.VerPesadasToolStripMenuItem.Text = "Ver pesadas"
        '
        'ConceptosAFacturarMenuItem
        '
        Me.ConceptosAFacturarMenuItem.Name = "ConceptosAFacturarMenuItem"
        Me.ConceptosAFacturarMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ConceptosAFacturarMenuItem.Text = "Conceptos a facturar"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(195, 6)
        '
        'ImprimirDocumentoMenuItem
        '
        Me.ImprimirDocumentoMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirDocumentoMenuItem.Name = "ImprimirDocumentoMenuItem"
        Me.ImprimirDocumentoMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.ImprimirDocumentoMenuItem.Text = "Imprimir documento"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(195, 6)
        '
        'BorrarMenuItem
        '
        Me.BorrarMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarMenuItem.Name = "BorrarMenuItem"
        Me.BorrarMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.BorrarMenuItem.Text = "Borrar"
        '
        'MostrarFichaDeClienteMenuItem
        '
        Me.MostrarFichaDeClienteMenuItem.Name = "MostrarFichaDeClienteMenuItem"
        Me.MostrarFichaDeClienteMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.MostrarFichaDeClienteMenuItem.Text = "Mostrar ficha de cliente"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(195, 6)
        '
        'EditarRegistrosMenuItem
        '
        Me.EditarRegistrosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarRegistrosCabeceraMenuItem, Me.EditarRegistrosLineasMenuItem, Me.EditarRegistrosDetalleMenuItem, Me.ToolStripSeparator9, Me.RecalcularLíneasSegunDetalleMenuItem})
        Me.EditarRegistrosMenuItem.Name = "EditarRegistrosMenuItem"
        Me.EditarRegistrosMenuItem.Size = New System.Drawing.Size(198, 22)
        Me.EditarRegistrosMenuItem.Text = "Editar registros"
        '
        'EditarRegistrosCabeceraMenuItem
        '
        Me.EditarRegistrosCabeceraMenuItem.Name = "EditarRegistrosCabeceraMenuItem"
        Me.EditarRegistrosCabeceraMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.EditarRegistrosCabeceraMenuItem.Text = "Cabecera"
        '
        'EditarRegistrosLineasMenuItem
        '
        Me.EditarRegistrosLineasMenuItem.Name = "EditarRegistrosLineasMenuItem"
        Me.EditarRegistrosLineasMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.EditarRegistrosLineasMenuItem.Text = "Líneas"
        '
        'EditarRegistrosDetalleMenuItem
        '
        Me.EditarRegistrosDetalleMenuItem.Name = "EditarRegistrosDetalleMenuItem"
        Me.EditarRegistrosDetalleMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.EditarRegistrosDetalleMenuItem.Text = "Detalle"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(243, 6)
        '
        'RecalcularLíneasSegunDetalleMenuItem
        '
        Me.RecalcularLíneasSegunDetalleMenuItem.Name = "RecalcularLíneasSegunDetalleMenuItem"
        Me.RecalcularLíneasSegunDetalleMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.RecalcularLíneasSegunDetalleMenuItem.Text = "Recalcular líneas según el detalle"
        '
        'SeleccionMenuItem
        '
        Me.SeleccionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelCambiarMenuItem})
        Me.SeleccionMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SeleccionMenuItem.Name = "SeleccionMenuItem"
        Me.SeleccionMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SeleccionMenuItem.Text = "Selección"
        '
        'SelCambiarMenuItem
        '
        Me.SelCambiarMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelCambiarClienteMenuItem, Me.SelCambiarPropietarioMenuItem, Me.ToolStripSeparator10, Me.SelCambiarOtroCampoMenuItem})
        Me.SelCambiarMenuItem.Name = "SelCambiarMenuItem"
        Me.SelCambiarMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SelCambiarMenuItem.Text = "Cambiar"
        '
        'SelCambiarClienteMenuItem
        '
        Me.SelCambiarClienteMenuItem.Name = "SelCambiarClienteMenuItem"
        Me.SelCambiarClienteMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SelCambiarClienteMenuItem.Text = "Cambiar cliente"
        '
        'SelCambiarPropietarioMenuItem
        '
        Me.SelCambiarPropietarioMenuItem.Name = "SelCambiarPropietarioMenuItem"
        Me.SelCambiarPropietarioMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SelCambiarPropietarioMenuItem.Text = "Cambiar propietario"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(177, 6)
        '
        'SelCambiarOtroCampoMenuItem
        '
        Me.SelCambiarOtroCampoMenuItem.Name = "SelCambiarOtroCampoMenuItem"
        Me.SelCambiarOtroCampoMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SelCambiarOtroCampoMenuItem.Text = "Otro campo"
        '
        'InformesMenuItem
        '
        Me.InformesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesStrMenuItem})
        Me.InformesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesMenuItem.Name = "InformesMenuItem"
        Me.InformesMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesMenuItem.Text = "Informes"
        '
        'InformesStrMenuItem
        '
        Me.InformesStrMenuItem.Name = "InformesStrMenuItem"
        Me.InformesStrMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.InformesStrMenuItem.Text = "Informes Str"
        '
        'InformesPorLineasMenuItem
        '
        Me.InformesPorLineasMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesStrLinMenuItem})
        Me.InformesPorLineasMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesPorLineasMenuItem.Name = "InformesPorLineasMenuItem"
        Me.InformesPorLineasMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesPorLineasMenuItem.Text = "Informes"
        Me.InformesPorLineasMenuItem.Visible = False
        '
        'InformesStrLinMenuItem
        '
        Me.InformesStrLinMenuItem.Name = "InformesStrLinMenuItem"
        Me.InformesStrLinMenuItem.Size = New System.Drawing.Size(138, 22)
        Me.InformesStrLinMenuItem.Text = "Informes Str"
        '
        'FiltroActualToolStripMenuItem
        '
        Me.FiltroActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportarFiltroActualAArchivoDeTextoMenuItem})
        Me.FiltroActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.FiltroActualToolStripMenuItem.Name = "FiltroActualToolStripMenuItem"
        Me.FiltroActualToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.FiltroActualToolStripMenuItem.Text = "Filtro actual"
        '
        'ExportarFiltroActualAArchivoDeTextoMenuItem
        '
        Me.ExportarFiltroActualAArchivoDeTextoMenuItem.Name = "ExportarFiltroActualAArchivoDeTextoMenuItem"
        Me.ExportarFiltroActualAArchivoDeTextoMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ExportarFiltroActualAArchivoDeTextoMenuItem.Text = "Exportar a archivo de texto"
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator4, Me.TSB_RehacerLista, Me.TSB_Copiar, Me.TSB_Imprimir, Me.ToolStripSeparator5, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar, Me.TSB_ImprimirDoc, Me.TSB_VistaPrevia, Me.ToolStripSeparator6, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(3, 27)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(1002, 25)
        Me.TS1.TabIndex = 4
        Me.TS1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.ForeColor = System.Drawing.Color.Maroon
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(148, 22)
        Me.ToolStripLabel1.Text = "Documentos depósito"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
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
        Me.TSB_Copiar.Text = "Copiar listado"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Imprimir.Text = "Imprimir listado"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_Nuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_Nuevo.Text = "&Nuevo"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(57, 22)
        Me.TSB_Editar.Text = "&Editar"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_Borrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Borrar.Text = "Borrar"
        '
        'TSB_ImprimirDoc
        '
        Me.TSB_ImprimirDoc.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_ImprimirDoc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ImprimirDoc.Name = "TSB_ImprimirDoc"
        Me.TSB_ImprimirDoc.Size = New System.Drawing.Size(138, 22)
        Me.TSB_ImprimirDoc.Text = "Imprimir documento"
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
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(104, 22)
        Me.TSB_Cerrar.Text = "Cerrar pantalla"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.Frame3)
        Me.PanelTop.Controls.Add(Me.Frame4)
        Me.PanelTop.Controls.Add(Me.FrFechasProd)
        Me.PanelTop.Controls.Add(Me.Frame2)
        Me.PanelTop.Controls.Add(Me.Frame1)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(3, 52)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1002, 133)
        Me.PanelTop.TabIndex = 5
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.CoFiltroTerceros)
        Me.Frame3.Controls.Add(Me.Label25)
        Me.Frame3.Controls.Add(Me.CoFinalizados)
        Me.Frame3.Controls.Add(Me.TEstado)
        Me.Frame3.Controls.Add(Me.BTercero)
        Me.Frame3.Controls.Add(Me.TTercero)
        Me.Frame3.Controls.Add(Me.BTipoTercero)
        Me.Frame3.Controls.Add(Me.TTipoTercero)
        Me.Frame3.Controls.Add(Me.Label11)
        Me.Frame3.Controls.Add(Me.Label9)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Controls.Add(Me.Label7)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame3.Location = New System.Drawing.Point(527, 3)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(196, 125)
        Me.Frame3.TabIndex = 43
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Filtros"
        '
        'CoFiltroTerceros
        '
        Me.CoFiltroTerceros.BackColor = System.Drawing.SystemColors.Window
        Me.CoFiltroTerceros.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFiltroTerceros.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFiltroTerceros.DropDownWidth = 300
        Me.CoFiltroTerceros.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoFiltroTerceros.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFiltroTerceros.Location = New System.Drawing.Point(74, 98)
        Me.CoFiltroTerceros.Name = "CoFiltroTerceros"
        Me.CoFiltroTerceros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFiltroTerceros.Size = New System.Drawing.Size(113, 21)
        Me.CoFiltroTerceros.TabIndex = 147
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(2, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(68, 13)
        Me.Label25.TabIndex = 146
        Me.Label25.Text = "Filtros cliente"
        '
        'CoFinalizados
        '
        Me.CoFinalizados.BackColor = System.Drawing.SystemColors.Window
        Me.CoFinalizados.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFinalizados.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFinalizados.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFinalizados.Location = New System.Drawing.Point(74, 76)
        Me.CoFinalizados.Name = "CoFinalizados"
        Me.CoFinalizados.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFinalizados.Size = New System.Drawing.Size(113, 21)
        Me.CoFinalizados.TabIndex = 47
        '
        'TEstado
        '
        Me.TEstado.AcceptsReturn = True
        Me.TEstado.BackColor = System.Drawing.SystemColors.Window
        Me.TEstado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEstado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEstado.Location = New System.Drawing.Point(74, 54)
        Me.TEstado.MaxLength = 0
        Me.TEstado.Name = "TEstado"
        Me.TEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEstado.Size = New System.Drawing.Size(113, 20)
        Me.TEstado.TabIndex = 31
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(154, 33)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 30
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(74, 33)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(79, 20)
        Me.TTercero.TabIndex = 29
        '
        'BTipoTercero
        '
        Me.BTipoTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoTercero.Location = New System.Drawing.Point(154, 12)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTipoTercero.TabIndex = 27
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.UseVisualStyleBackColor = False
        '
        'TTipoTercero
        '
        Me.TTipoTercero.AcceptsReturn = True
        Me.TTipoTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoTercero.Location = New System.Drawing.Point(74, 12)
        Me.TTipoTercero.MaxLength = 0
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoTercero.Size = New System.Drawing.Size(79, 20)
        Me.TTipoTercero.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(1, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(59, 13)
        Me.Label11.TabIndex = 48
        Me.Label11.Text = "Finalizados"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(2, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(40, 13)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "Estado"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(2, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(44, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Tercero"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(2, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(64, 13)
        Me.Label7.TabIndex = 25
        Me.Label7.Text = "Tipo tercero"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.BFecha_3)
        Me.Frame4.Controls.Add(Me.BFecha_2)
        Me.Frame4.Controls.Add(Me.TFecha_3)
        Me.Frame4.Controls.Add(Me.TFecha_2)
        Me.Frame4.Controls.Add(Me.LFecha_2)
        Me.Frame4.Controls.Add(Me.LFecha_3)
        Me.Frame4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame4.Location = New System.Drawing.Point(336, 67)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(185, 61)
        Me.Frame4.TabIndex = 42
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Fecha finalización"
        '
        'BFecha_3
        '
        Me.BFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_3.Location = New System.Drawing.Point(135, 37)
        Me.BFecha_3.Name = "BFecha_3"
        Me.BFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_3.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_3.TabIndex = 44
        Me.BFecha_3.Text = "..."
        Me.BFecha_3.UseVisualStyleBackColor = False
        '
        'BFecha_2
        '
        Me.BFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_2.Location = New System.Drawing.Point(135, 16)
        Me.BFecha_2.Name = "BFecha_2"
        Me.BFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_2.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_2.TabIndex = 43
        Me.BFecha_2.Text = "..."
        Me.BFecha_2.UseVisualStyleBackColor = False
        '
        'TFecha_3
        '
        Me.TFecha_3.AcceptsReturn = True
        Me.TFecha_3.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_3.Location = New System.Drawing.Point(45, 37)
        Me.TFecha_3.MaxLength = 0
        Me.TFecha_3.Name = "TFecha_3"
        Me.TFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_3.Size = New System.Drawing.Size(89, 20)
        Me.TFecha_3.TabIndex = 42
        '
        'TFecha_2
        '
        Me.TFecha_2.AcceptsReturn = True
        Me.TFecha_2.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_2.Location = New System.Drawing.Point(45, 16)
        Me.TFecha_2.MaxLength = 0
        Me.TFecha_2.Name = "TFecha_2"
        Me.TFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_2.Size = New System.Drawing.Size(89, 20)
        Me.TFecha_2.TabIndex = 41
        '
        'LFecha_2
        '
        Me.LFecha_2.AutoSize = True
        Me.LFecha_2.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_2.Location = New System.Drawing.Point(4, 41)
        Me.LFecha_2.Name = "LFecha_2"
        Me.LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_2.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_2.TabIndex = 46
        Me.LFecha_2.Text = "Hasta"
        '
        'LFecha_3
        '
        Me.LFecha_3.AutoSize = True
        Me.LFecha_3.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_3.Location = New System.Drawing.Point(4, 20)
        Me.LFecha_3.Name = "LFecha_3"
        Me.LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_3.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_3.TabIndex = 45
        Me.LFecha_3.Text = "Desde"
        '
        'FrFechasProd
        '
        Me.FrFechasProd.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechasProd.Controls.Add(Me.BFecha_1)
        Me.FrFechasProd.Controls.Add(Me.BFecha_0)
        Me.FrFechasProd.Controls.Add(Me.TFecha_1)
        Me.FrFechasProd.Controls.Add(Me.TFecha_0)
        Me.FrFechasProd.Controls.Add(Me.LFecha_1)
        Me.FrFechasProd.Controls.Add(Me.LFecha_0)
        Me.FrFechasProd.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechasProd.Location = New System.Drawing.Point(336, 3)
        Me.FrFechasProd.Name = "FrFechasProd"
        Me.FrFechasProd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechasProd.Size = New System.Drawing.Size(185, 61)
        Me.FrFechasProd.TabIndex = 41
        Me.FrFechasProd.TabStop = False
        Me.FrFechasProd.Text = "Filtro por FECHAS de documento"
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(135, 37)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_1.TabIndex = 23
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(135, 16)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(33, 21)
        Me.BFecha_0.TabIndex = 20
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(45, 37)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(89, 20)
        Me.TFecha_1.TabIndex = 22
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(45, 16)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(89, 20)
        Me.TFecha_0.TabIndex = 19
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
        Me.LFecha_1.Size = New System.Drawing.Size(35, 13)
        Me.LFecha_1.TabIndex = 21
        Me.LFecha_1.Text = "Hasta"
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
        Me.LFecha_0.Size = New System.Drawing.Size(38, 13)
        Me.LFecha_0.TabIndex = 18
        Me.LFecha_0.Text = "Desde"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.BTipoMov)
        Me.Frame2.Controls.Add(Me.TTipoMov)
        Me.Frame2.Controls.Add(Me.TTipoDepo)
        Me.Frame2.Controls.Add(Me.BTipoDepo)
        Me.Frame2.Controls.Add(Me.ODoc_2)
        Me.Frame2.Controls.Add(Me.ODoc_1)
        Me.Frame2.Controls.Add(Me.ODoc_0)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.Label10)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(214, 3)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(116, 125)
        Me.Frame2.TabIndex = 14
        Me.Frame2.TabStop = False
        '
        'BTipoMov
        '
        Me.BTipoMov.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoMov.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoMov.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoMov.Location = New System.Drawing.Point(80, 89)
        Me.BTipoMov.Name = "BTipoMov"
        Me.BTipoMov.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoMov.Size = New System.Drawing.Size(33, 21)
        Me.BTipoMov.TabIndex = 35
        Me.BTipoMov.Text = "..."
        Me.BTipoMov.UseVisualStyleBackColor = False
        '
        'TTipoMov
        '
        Me.TTipoMov.AcceptsReturn = True
        Me.TTipoMov.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoMov.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoMov.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoMov.Location = New System.Drawing.Point(43, 89)
        Me.TTipoMov.MaxLength = 0
        Me.TTipoMov.Name = "TTipoMov"
        Me.TTipoMov.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoMov.Size = New System.Drawing.Size(37, 20)
        Me.TTipoMov.TabIndex = 34
        '
        'TTipoDepo
        '
        Me.TTipoDepo.AcceptsReturn = True
        Me.TTipoDepo.BackColor = System.Drawing.SystemColors.Window
        Me.TTipoDepo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipoDepo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipoDepo.Location = New System.Drawing.Point(43, 68)
        Me.TTipoDepo.MaxLength = 0
        Me.TTipoDepo.Name = "TTipoDepo"
        Me.TTipoDepo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipoDepo.Size = New System.Drawing.Size(37, 20)
        Me.TTipoDepo.TabIndex = 38
        '
        'BTipoDepo
        '
        Me.BTipoDepo.BackColor = System.Drawing.SystemColors.Control
        Me.BTipoDepo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipoDepo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipoDepo.Location = New System.Drawing.Point(80, 68)
        Me.BTipoDepo.Name = "BTipoDepo"
        Me.BTipoDepo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipoDepo.Size = New System.Drawing.Size(33, 21)
        Me.BTipoDepo.TabIndex = 37
        Me.BTipoDepo.Text = "..."
        Me.BTipoDepo.UseVisualStyleBackColor = False
        '
        'ODoc_2
        '
        Me.ODoc_2.AutoSize = True
        Me.ODoc_2.BackColor = System.Drawing.SystemColors.Control
        Me.ODoc_2.Checked = True
        Me.ODoc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODoc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODoc_2.Location = New System.Drawing.Point(4, 40)
        Me.ODoc_2.Name = "ODoc_2"
        Me.ODoc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODoc_2.Size = New System.Drawing.Size(50, 17)
        Me.ODoc_2.TabIndex = 16
        Me.ODoc_2.TabStop = True
        Me.ODoc_2.Text = "E / S"
        Me.ODoc_2.UseVisualStyleBackColor = False
        '
        'ODoc_1
        '
        Me.ODoc_1.AutoSize = True
        Me.ODoc_1.BackColor = System.Drawing.SystemColors.Control
        Me.ODoc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODoc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODoc_1.Location = New System.Drawing.Point(4, 24)
        Me.ODoc_1.Name = "ODoc_1"
        Me.ODoc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODoc_1.Size = New System.Drawing.Size(59, 17)
        Me.ODoc_1.TabIndex = 15
        Me.ODoc_1.TabStop = True
        Me.ODoc_1.Text = "Salidas"
        Me.ODoc_1.UseVisualStyleBackColor = False
        '
        'ODoc_0
        '
        Me.ODoc_0.AutoSize = True
        Me.ODoc_0.BackColor = System.Drawing.SystemColors.Control
        Me.ODoc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.ODoc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ODoc_0.Location = New System.Drawing.Point(4, 8)
        Me.ODoc_0.Name = "ODoc_0"
        Me.ODoc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ODoc_0.Size = New System.Drawing.Size(67, 17)
        Me.ODoc_0.TabIndex = 14
        Me.ODoc_0.TabStop = True
        Me.ODoc_0.Text = "Entradas"
        Me.ODoc_0.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Tipo"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(4, 93)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 36
        Me.Label10.Text = "Movim."
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TNumero)
        Me.Frame1.Controls.Add(Me.TSerie)
        Me.Frame1.Controls.Add(Me.TEjercicio)
        Me.Frame1.Controls.Add(Me.TDelegacion)
        Me.Frame1.Controls.Add(Me.TEmpresa)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.LDelega)
        Me.Frame1.Controls.Add(Me.LEmpresa)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(3, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(205, 125)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Datos básicos"
        '
        'TNumero
        '
        Me.TNumero.AcceptsReturn = True
        Me.TNumero.BackColor = System.Drawing.SystemColors.Window
        Me.TNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumero.Location = New System.Drawing.Point(56, 96)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(85, 20)
        Me.TNumero.TabIndex = 12
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(56, 75)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(53, 20)
        Me.TSerie.TabIndex = 10
        '
        'TEjercicio
        '
        Me.TEjercicio.AcceptsReturn = True
        Me.TEjercicio.BackColor = System.Drawing.SystemColors.Window
        Me.TEjercicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjercicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjercicio.Location = New System.Drawing.Point(56, 54)
        Me.TEjercicio.MaxLength = 4
        Me.TEjercicio.Name = "TEjercicio"
        Me.TEjercicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjercicio.Size = New System.Drawing.Size(53, 20)
        Me.TEjercicio.TabIndex = 8
        '
        'TDelegacion
        '
        Me.TDelegacion.AcceptsReturn = True
        Me.TDelegacion.BackColor = System.Drawing.SystemColors.Window
        Me.TDelegacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelegacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelegacion.Location = New System.Drawing.Point(56, 33)
        Me.TDelegacion.MaxLength = 3
        Me.TDelegacion.Name = "TDelegacion"
        Me.TDelegacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelegacion.Size = New System.Drawing.Size(53, 20)
        Me.TDelegacion.TabIndex = 4
        '
        'TEmpresa
        '
        Me.TEmpresa.AcceptsReturn = True
        Me.TEmpresa.BackColor = System.Drawing.SystemColors.Window
        Me.TEmpresa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEmpresa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEmpresa.Location = New System.Drawing.Point(56, 12)
        Me.TEmpresa.MaxLength = 4
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEmpresa.Size = New System.Drawing.Size(53, 20)
        Me.TEmpresa.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(44, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Número"
        '
        'LDelega
        '
        Me.LDelega.BackColor = System.Drawing.SystemColors.Control
        Me.LDelega.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDelega.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDelega.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDelega.Location = New System.Drawing.Point(115, 32)
        Me.LDelega.Name = "LDelega"
        Me.LDelega.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDelega.Size = New System.Drawing.Size(86, 17)
        Me.LDelega.TabIndex = 6
        '
        'LEmpresa
        '
        Me.LEmpresa.BackColor = System.Drawing.SystemColors.Control
        Me.LEmpresa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEmpresa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEmpresa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEmpresa.Location = New System.Drawing.Point(115, 12)
        Me.LEmpresa.Name = "LEmpresa"
        Me.LEmpresa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEmpresa.Size = New System.Drawing.Size(86, 17)
        Me.LEmpresa.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(4, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(47, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Ejercicio"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(4, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Serie"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Deleg."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Empresa"
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabControl1.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Top
        Me.XtraTabControl1.Location = New System.Drawing.Point(3, 185)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPageCab
        Me.XtraTabControl1.Size = New System.Drawing.Size(1002, 345)
        Me.XtraTabControl1.TabIndex = 9
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageCab, Me.XtraTabPageLin, Me.XtraTabPageBI})
        '
        'XtraTabPageCab
        '
        Me.XtraTabPageCab.Controls.Add(Me.GridControl1)
        Me.XtraTabPageCab.Controls.Add(Me.PanelInfCab)
        Me.XtraTabPageCab.Name = "XtraTabPageCab"
        Me.XtraTabPageCab.Size = New System.Drawing.Size(973, 339)
        Me.XtraTabPageCab.Text = "Cabecera"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(973, 314)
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
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelInfCab
        '
        Me.PanelInfCab.Controls.Add(Me.LInfo)
        Me.PanelInfCab.Controls.Add(Me.CoLista)
        Me.PanelInfCab.Controls.Add(Me.LNRegistros)
        Me.PanelInfCab.Controls.Add(Me.LListado)
        Me.PanelInfCab.Controls.Add(Me.Label24)
        Me.PanelInfCab.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInfCab.Location = New System.Drawing.Point(0, 314)
        Me.PanelInfCab.Name = "PanelInfCab"
        Me.PanelInfCab.Size = New System.Drawing.Size(973, 25)
        Me.PanelInfCab.TabIndex = 0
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
        Me.LInfo.Size = New System.Drawing.Size(421, 20)
        Me.LInfo.TabIndex = 101
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'LNRegistros
        '
        Me.LNRegistros.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRegistros.Location = New System.Drawing.Point(29, 2)
        Me.LNRegistros.Name = "LNRegistros"
        Me.LNRegistros.Size = New System.Drawing.Size(88, 20)
        Me.LNRegistros.TabIndex = 102
        Me.LNRegistros.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(117, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(49, 13)
        Me.Label24.TabIndex = 109
        Me.Label24.Text = "registros"
        '
        'XtraTabPageLin
        '
        Me.XtraTabPageLin.Controls.Add(Me.GridControl2)
        Me.XtraTabPageLin.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageLin.Name = "XtraTabPageLin"
        Me.XtraTabPageLin.Size = New System.Drawing.Size(973, 339)
        Me.XtraTabPageLin.Text = "Líneas"
        '
        'GridControl2
        '
        Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl2.Location = New System.Drawing.Point(0, 0)
        Me.GridControl2.MainView = Me.GridView2
        Me.GridControl2.Name = "GridControl2"
        Me.GridControl2.Size = New System.Drawing.Size(732, 314)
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
        Me.PanelControl1.Location = New System.Drawing.Point(0, 314)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(732, 25)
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
        Me.LInfoLin.Size = New System.Drawing.Size(180, 20)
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
        Me.XtraTabPageBI.Size = New System.Drawing.Size(973, 339)
        Me.XtraTabPageBI.Text = "Tabla dinámica"
        '
        'FDepoDoc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 533)
        Me.Controls.Add(Me.XtraTabControl1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FDepoDoc"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Documentos de depósitos"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.FrFechasProd.ResumeLayout(False)
        Me.FrFechasProd.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPageCab.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelInfCab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInfCab.ResumeLayout(False)
        Me.PanelInfCab.PerformLayout()
        Me.XtraTabPageLin.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
End Namespace
