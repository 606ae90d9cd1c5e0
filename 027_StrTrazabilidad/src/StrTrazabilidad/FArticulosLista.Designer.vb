Namespace StrTrazabilidad
Partial Class FArticulosLista
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FArticulosLista))
        Me.MenuStripArticulos = New System.Windows.Forms.MenuStrip()
        Me.ListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirArticulosToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPantallaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArtículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoArticuloMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarArtículoActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VariantesArtActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClonarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarArticuloMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaArtTodosCamposMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TasasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArtSustitutivosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeArticEquivPeso = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalsificacionRangoPesoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ValorArtTransfMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarCodigosEAN13MenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalculoStockMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArtTipicosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArtTipicosComunesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecalcularLosArtTipicosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaArtTipicosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FamiliasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevaFamiliaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarFamiliaActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarFamiliaActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaDeFamiliasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.CrearUnaFamiliaBasadaEnOtraMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.IncrementarPreciosDeLosArtículosDeLaFamiliaActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncrPrecioDeCompraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncrPrecioDeCosteDeReferenciaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.PrecioMínimoDeVentaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrecioDeVentaDeReferenciaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncrementarStockajeDeLosArtículosDeLaFamiliaActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncrStockMaximoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncrStockMinimoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.SubfamiliasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgrupacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator29 = New System.Windows.Forms.ToolStripSeparator()
        Me.TiposAuxMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TiposArticuloEscandalloMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator()
        Me.TiposMateriaPrimaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.GruposMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarcasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DespiecesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefiniciónDeDespiecesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarFechaCadFrescoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarFechaCadCongMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelCambiarConsumoPrefMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelCambiarValorCampoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelBloquearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelDesbloquearMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.AlmacenMecaluxMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MecaluxAltaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MecaluxBajaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MecaluxActualizarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlmacénKJToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KjExportarArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesStrInformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportarArchivoSAPMatmas05ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.UltimaSQLEjecutadaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LSql = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabFamilias = New System.Windows.Forms.TabPage()
        Me.GridFamilias = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.BFamiliasRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.BFNuevo = New System.Windows.Forms.ToolStripButton()
        Me.BFEditar = New System.Windows.Forms.ToolStripButton()
        Me.BFBorrar = New System.Windows.Forms.ToolStripButton()
        Me.TabTipos = New System.Windows.Forms.TabPage()
        Me.GridTipos = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolStripTipos = New System.Windows.Forms.ToolStrip()
        Me.BTiposRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.BTNuevo = New System.Windows.Forms.ToolStripButton()
        Me.BTEditar = New System.Windows.Forms.ToolStripButton()
        Me.BTBorrar = New System.Windows.Forms.ToolStripButton()
        Me.TabClasificacion = New System.Windows.Forms.TabPage()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.MenuClasificacion = New System.Windows.Forms.MenuStrip()
        Me.ClasifMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasifNuevoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasifEditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClasifBorrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuevoArticuloClasCodMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitCVinculos = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridArticulos = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ChVerFamilias = New System.Windows.Forms.CheckBox()
        Me.PanelInferior = New System.Windows.Forms.Panel()
        Me.CoLista = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LListado = New System.Windows.Forms.Label()
        Me.LNRegistros = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PanelArticulos = New System.Windows.Forms.Panel()
        Me.BTareasPtes = New DevExpress.XtraEditors.SimpleButton()
        Me.TClase = New DevExpress.XtraEditors.ButtonEdit()
        Me.TTipo = New DevExpress.XtraEditors.ButtonEdit()
        Me.TFamilia = New DevExpress.XtraEditors.ButtonEdit()
        Me.LClase = New System.Windows.Forms.Label()
        Me.CoFiltroArticulos = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CoBloqueo = New System.Windows.Forms.ComboBox()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LFamilia = New System.Windows.Forms.Label()
        Me.CoTipo = New System.Windows.Forms.ComboBox()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.BArticulosRehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.BArticulosCopiar = New System.Windows.Forms.ToolStripButton()
        Me.BArticulosImprimir = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.BArticulosNuevo = New System.Windows.Forms.ToolStripButton()
        Me.BArticulosEditar = New System.Windows.Forms.ToolStripButton()
        Me.BArticulosBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbCompras = New System.Windows.Forms.ToolStripButton()
        Me.TsbVentas = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator()
        Me.TsbVerFamilias = New System.Windows.Forms.ToolStripButton()
        Me.VariantesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStripArticulos.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabFamilias.SuspendLayout()
        CType(Me.GridFamilias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TabTipos.SuspendLayout()
        CType(Me.GridTipos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripTipos.SuspendLayout()
        Me.TabClasificacion.SuspendLayout()
        Me.MenuClasificacion.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitCVinculos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCVinculos.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVinculos.Panel1.SuspendLayout()
        CType(Me.SplitCVinculos.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVinculos.SuspendLayout()
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInferior.SuspendLayout()
        Me.PanelArticulos.SuspendLayout()
        CType(Me.TClase.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFamilia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStripArticulos
        '
        Me.MenuStripArticulos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaToolStripMenuItem, Me.ArtículosToolStripMenuItem, Me.FamiliasToolStripMenuItem, Me.AgrupacionesMenuItem, Me.DespiecesToolStripMenuItem, Me.SeleccionMenuItem, Me.InformesMenuItem, Me.ToolStripMenuItem2, Me.ToolStripMenuItem1, Me.CerrarMenuItem})
        Me.MenuStripArticulos.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripArticulos.Name = "MenuStripArticulos"
        Me.MenuStripArticulos.Size = New System.Drawing.Size(1006, 24)
        Me.MenuStripArticulos.TabIndex = 5
        Me.MenuStripArticulos.Text = "MenuStrip2"
        '
        'ListaToolStripMenuItem
        '
        Me.ListaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.CopiarListaToolStripMenuItem, Me.ImprimirMenuItem, Me.ToolStripSeparator2, Me.CerrarPantallaToolStripMenuItem})
        Me.ListaToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListaToolStripMenuItem.Name = "ListaToolStripMenuItem"
        Me.ListaToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ListaToolStripMenuItem.Text = "Lista"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'CopiarListaToolStripMenuItem
        '
        Me.CopiarListaToolStripMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaToolStripMenuItem.Name = "CopiarListaToolStripMenuItem"
        Me.CopiarListaToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CopiarListaToolStripMenuItem.Text = "Copiar lista"
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirArticulosToolStripMenuItem1})
        Me.ImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ImprimirArticulosToolStripMenuItem1
        '
        Me.ImprimirArticulosToolStripMenuItem1.Name = "ImprimirArticulosToolStripMenuItem1"
        Me.ImprimirArticulosToolStripMenuItem1.Size = New System.Drawing.Size(168, 22)
        Me.ImprimirArticulosToolStripMenuItem1.Text = "Imprimir artículos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(148, 6)
        '
        'CerrarPantallaToolStripMenuItem
        '
        Me.CerrarPantallaToolStripMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarPantallaToolStripMenuItem.Name = "CerrarPantallaToolStripMenuItem"
        Me.CerrarPantallaToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CerrarPantallaToolStripMenuItem.Text = "Cerrar pantalla"
        '
        'ArtículosToolStripMenuItem
        '
        Me.ArtículosToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevoArticuloMenuItem, Me.EditarArtículoActualToolStripMenuItem, Me.ClonarMenuItem, Me.ToolStripSeparator10, Me.BorrarArticuloMenuItem, Me.ToolStripSeparator12, Me.ListaArtTodosCamposMenu, Me.VariantesArtActualMenuItem, Me.ToolStripSeparator11, Me.TasasMenuItem, Me.ToolStripSeparator13, Me.ArtSustitutivosMenuItem, Me.ToolStripSeparator30, Me.MeArticEquivPeso, Me.CalsificacionRangoPesoMenuItem, Me.ValorArtTransfMenuItem, Me.GenerarCodigosEAN13MenuItem, Me.CalculoStockMenu, Me.ToolStripSeparator14, Me.ArtTipicosMenuItem})
        Me.ArtículosToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ArtículosToolStripMenuItem.Name = "ArtículosToolStripMenuItem"
        Me.ArtículosToolStripMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.ArtículosToolStripMenuItem.Text = "Artículos"
        '
        'NuevoArticuloMenuItem
        '
        Me.NuevoArticuloMenuItem.Image = My.Resources.Imagenes.NewDocumentHS
        Me.NuevoArticuloMenuItem.Name = "NuevoArticuloMenuItem"
        Me.NuevoArticuloMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.NuevoArticuloMenuItem.Text = "Nuevo artículo"
        '
        'EditarArtículoActualToolStripMenuItem
        '
        Me.EditarArtículoActualToolStripMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarArtículoActualToolStripMenuItem.Name = "EditarArtículoActualToolStripMenuItem"
        Me.EditarArtículoActualToolStripMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.EditarArtículoActualToolStripMenuItem.Text = "Editar artículo actual"
        '
        'VariantesArtActualMenuItem
        '
        Me.VariantesArtActualMenuItem.Name = "VariantesArtActualMenuItem"
        Me.VariantesArtActualMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.VariantesArtActualMenuItem.Text = "Variantes de etiquetado del artículo actual"
        '
        'ClonarMenuItem
        '
        Me.ClonarMenuItem.Name = "ClonarMenuItem"
        Me.ClonarMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.ClonarMenuItem.Text = "Clonar actual"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(389, 6)
        '
        'BorrarArticuloMenuItem
        '
        Me.BorrarArticuloMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarArticuloMenuItem.Name = "BorrarArticuloMenuItem"
        Me.BorrarArticuloMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.BorrarArticuloMenuItem.Text = "Borrar artículo actual"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(389, 6)
        '
        'ListaArtTodosCamposMenu
        '
        Me.ListaArtTodosCamposMenu.Name = "ListaArtTodosCamposMenu"
        Me.ListaArtTodosCamposMenu.Size = New System.Drawing.Size(392, 22)
        Me.ListaArtTodosCamposMenu.Text = "Maestro de artículos"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(389, 6)
        '
        'TasasMenuItem
        '
        Me.TasasMenuItem.Name = "TasasMenuItem"
        Me.TasasMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.TasasMenuItem.Text = "Definición de tasas (el código comienza por TAS)"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(389, 6)
        '
        'ArtSustitutivosMenuItem
        '
        Me.ArtSustitutivosMenuItem.Name = "ArtSustitutivosMenuItem"
        Me.ArtSustitutivosMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.ArtSustitutivosMenuItem.Text = "Artículos sustitutivos"
        '
        'ToolStripSeparator30
        '
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripSeparator30.Size = New System.Drawing.Size(389, 6)
        '
        'MeArticEquivPeso
        '
        Me.MeArticEquivPeso.Name = "MeArticEquivPeso"
        Me.MeArticEquivPeso.Size = New System.Drawing.Size(392, 22)
        Me.MeArticEquivPeso.Text = "Artículos equivalente por peso (tienen prioridad los rangos)"
        '
        'CalsificacionRangoPesoMenuItem
        '
        Me.CalsificacionRangoPesoMenuItem.Name = "CalsificacionRangoPesoMenuItem"
        Me.CalsificacionRangoPesoMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.CalsificacionRangoPesoMenuItem.Text = "Definición clasificaciones por rangos de peso"
        '
        'ValorArtTransfMenuItem
        '
        Me.ValorArtTransfMenuItem.Name = "ValorArtTransfMenuItem"
        Me.ValorArtTransfMenuItem.Size = New System.Drawing.Size(389, 6)
        '
        'GenerarCodigosEAN13MenuItem
        '
        Me.GenerarCodigosEAN13MenuItem.Name = "GenerarCodigosEAN13MenuItem"
        Me.GenerarCodigosEAN13MenuItem.Size = New System.Drawing.Size(392, 22)
        Me.GenerarCodigosEAN13MenuItem.Text = "Generar códigos EAN13"
        '
        'CalculoStockMenu
        '
        Me.CalculoStockMenu.Name = "CalculoStockMenu"
        Me.CalculoStockMenu.Size = New System.Drawing.Size(392, 22)
        Me.CalculoStockMenu.Text = "Cálculo de stock máximo y mínimo en función de las ventas"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(389, 6)
        '
        'ArtTipicosMenuItem
        '
        Me.ArtTipicosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArtTipicosComunesMenuItem, Me.ToolStripSeparator15, Me.RecalcularLosArtTipicosMenuItem, Me.ListaArtTipicosMenuItem})
        Me.ArtTipicosMenuItem.Name = "ArtTipicosMenuItem"
        Me.ArtTipicosMenuItem.Size = New System.Drawing.Size(392, 22)
        Me.ArtTipicosMenuItem.Text = "Artículos típicos de clientes"
        '
        'ArtTipicosComunesMenuItem
        '
        Me.ArtTipicosComunesMenuItem.Name = "ArtTipicosComunesMenuItem"
        Me.ArtTipicosComunesMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.ArtTipicosComunesMenuItem.Text = "Art. típicos comunes a todos los clientes"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(311, 6)
        '
        'RecalcularLosArtTipicosMenuItem
        '
        Me.RecalcularLosArtTipicosMenuItem.Name = "RecalcularLosArtTipicosMenuItem"
        Me.RecalcularLosArtTipicosMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.RecalcularLosArtTipicosMenuItem.Text = "Recalcular los artículos típicos de cada cliente"
        '
        'ListaArtTipicosMenuItem
        '
        Me.ListaArtTipicosMenuItem.Name = "ListaArtTipicosMenuItem"
        Me.ListaArtTipicosMenuItem.Size = New System.Drawing.Size(314, 22)
        Me.ListaArtTipicosMenuItem.Text = "Ver lista de artículos típicos"
        '
        'FamiliasToolStripMenuItem
        '
        Me.FamiliasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaFamiliaToolStripMenuItem, Me.EditarFamiliaActualToolStripMenuItem, Me.ToolStripSeparator3, Me.BorrarFamiliaActualToolStripMenuItem, Me.ToolStripSeparator4, Me.ListaDeFamiliasToolStripMenuItem, Me.ToolStripSeparator5, Me.CrearUnaFamiliaBasadaEnOtraMenu, Me.ToolStripSeparator6, Me.IncrementarPreciosDeLosArtículosDeLaFamiliaActualToolStripMenuItem, Me.IncrementarStockajeDeLosArtículosDeLaFamiliaActualToolStripMenuItem, Me.ToolStripSeparator7, Me.SubfamiliasToolStripMenuItem})
        Me.FamiliasToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.FamiliasToolStripMenuItem.Name = "FamiliasToolStripMenuItem"
        Me.FamiliasToolStripMenuItem.Size = New System.Drawing.Size(62, 20)
        Me.FamiliasToolStripMenuItem.Text = "Familias"
        '
        'NuevaFamiliaToolStripMenuItem
        '
        Me.NuevaFamiliaToolStripMenuItem.Image = My.Resources.Imagenes.NewDocumentHS
        Me.NuevaFamiliaToolStripMenuItem.Name = "NuevaFamiliaToolStripMenuItem"
        Me.NuevaFamiliaToolStripMenuItem.Size = New System.Drawing.Size(368, 22)
        Me.NuevaFamiliaToolStripMenuItem.Text = "Nueva familia"
        '
        'EditarFamiliaActualToolStripMenuItem
        '
        Me.EditarFamiliaActualToolStripMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarFamiliaActualToolStripMenuItem.Name = "EditarFamiliaActualToolStripMenuItem"
        Me.EditarFamiliaActualToolStripMenuItem.Size = New System.Drawing.Size(368, 22)
        Me.EditarFamiliaActualToolStripMenuItem.Text = "Editar familia actual"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(365, 6)
        '
        'BorrarFamiliaActualToolStripMenuItem
        '
        Me.BorrarFamiliaActualToolStripMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarFamiliaActualToolStripMenuItem.Name = "BorrarFamiliaActualToolStripMenuItem"
        Me.BorrarFamiliaActualToolStripMenuItem.Size = New System.Drawing.Size(368, 22)
        Me.BorrarFamiliaActualToolStripMenuItem.Text = "Borrar familia actual"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(365, 6)
        '
        'ListaDeFamiliasToolStripMenuItem
        '
        Me.ListaDeFamiliasToolStripMenuItem.Name = "ListaDeFamiliasToolStripMenuItem"
        Me.ListaDeFamiliasToolStripMenuItem.Size = New System.Drawing.Size(368, 22)
        Me.ListaDeFamiliasToolStripMenuItem.Text = "Lista de familias"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(365, 6)
        '
        'CrearUnaFamiliaBasadaEnOtraMenu
        '
        Me.CrearUnaFamiliaBasadaEnOtraMenu.Name = "CrearUnaFamiliaBasadaEnOtraMenu"
        Me.CrearUnaFamiliaBasadaEnOtraMenu.Size = New System.Drawing.Size(368, 22)
        Me.CrearUnaFamiliaBasadaEnOtraMenu.Text = "Crear una familia basada en otra"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(365, 6)
        '
        'IncrementarPreciosDeLosArtículosDeLaFamiliaActualToolStripMenuItem
        '
        Me.IncrementarPreciosDeLosArtículosDeLaFamiliaActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncrPrecioDeCompraMenuItem, Me.IncrPrecioDeCosteDeReferenciaMenuItem, Me.ToolStripSeparator8, Me.PrecioMínimoDeVentaToolStripMenuItem, Me.PrecioDeVentaDeReferenciaToolStripMenuItem})
        Me.IncrementarPreciosDeLosArtículosDeLaFamiliaActualToolStripMenuItem.Name = "IncrementarPreciosDeLosArtículosDeLaFamiliaActualToolStripMenuItem"
        Me.IncrementarPreciosDeLosArtículosDeLaFamiliaActualToolStripMenuItem.Size = New System.Drawing.Size(368, 22)
        Me.IncrementarPreciosDeLosArtículosDeLaFamiliaActualToolStripMenuItem.Text = "Incrementar precios de los artículos de la familia actual"
        '
        'IncrPrecioDeCompraMenuItem
        '
        Me.IncrPrecioDeCompraMenuItem.Name = "IncrPrecioDeCompraMenuItem"
        Me.IncrPrecioDeCompraMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.IncrPrecioDeCompraMenuItem.Text = "Precio de compra"
        '
        'IncrPrecioDeCosteDeReferenciaMenuItem
        '
        Me.IncrPrecioDeCosteDeReferenciaMenuItem.Name = "IncrPrecioDeCosteDeReferenciaMenuItem"
        Me.IncrPrecioDeCosteDeReferenciaMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.IncrPrecioDeCosteDeReferenciaMenuItem.Text = "Precio de coste de referencia"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(223, 6)
        '
        'PrecioMínimoDeVentaToolStripMenuItem
        '
        Me.PrecioMínimoDeVentaToolStripMenuItem.Name = "PrecioMínimoDeVentaToolStripMenuItem"
        Me.PrecioMínimoDeVentaToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.PrecioMínimoDeVentaToolStripMenuItem.Text = "Precio mínimo de venta"
        '
        'PrecioDeVentaDeReferenciaToolStripMenuItem
        '
        Me.PrecioDeVentaDeReferenciaToolStripMenuItem.Name = "PrecioDeVentaDeReferenciaToolStripMenuItem"
        Me.PrecioDeVentaDeReferenciaToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.PrecioDeVentaDeReferenciaToolStripMenuItem.Text = "Precio de venta de referencia"
        '
        'IncrementarStockajeDeLosArtículosDeLaFamiliaActualToolStripMenuItem
        '
        Me.IncrementarStockajeDeLosArtículosDeLaFamiliaActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncrStockMaximoMenuItem, Me.IncrStockMinimoMenuItem})
        Me.IncrementarStockajeDeLosArtículosDeLaFamiliaActualToolStripMenuItem.Name = "IncrementarStockajeDeLosArtículosDeLaFamiliaActualToolStripMenuItem"
        Me.IncrementarStockajeDeLosArtículosDeLaFamiliaActualToolStripMenuItem.Size = New System.Drawing.Size(368, 22)
        Me.IncrementarStockajeDeLosArtículosDeLaFamiliaActualToolStripMenuItem.Text = "Incrementar stockaje de los artículos de la familia actual"
        '
        'IncrStockMaximoMenuItem
        '
        Me.IncrStockMaximoMenuItem.Name = "IncrStockMaximoMenuItem"
        Me.IncrStockMaximoMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.IncrStockMaximoMenuItem.Text = "Máximo"
        '
        'IncrStockMinimoMenuItem
        '
        Me.IncrStockMinimoMenuItem.Name = "IncrStockMinimoMenuItem"
        Me.IncrStockMinimoMenuItem.Size = New System.Drawing.Size(118, 22)
        Me.IncrStockMinimoMenuItem.Text = "Mínimo"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(365, 6)
        '
        'SubfamiliasToolStripMenuItem
        '
        Me.SubfamiliasToolStripMenuItem.Name = "SubfamiliasToolStripMenuItem"
        Me.SubfamiliasToolStripMenuItem.Size = New System.Drawing.Size(368, 22)
        Me.SubfamiliasToolStripMenuItem.Text = "Sub-familias"
        '
        'AgrupacionesMenuItem
        '
        Me.AgrupacionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClasesMenuItem, Me.TiposMenuItem, Me.ToolStripSeparator29, Me.TiposAuxMenuItem, Me.TiposArticuloEscandalloMenuItem, Me.ToolStripSeparator26, Me.TiposMateriaPrimaMenuItem, Me.ToolStripSeparator24, Me.GruposMenuItem, Me.ToolStripSeparator25, Me.MarcasMenuItem})
        Me.AgrupacionesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.AgrupacionesMenuItem.Name = "AgrupacionesMenuItem"
        Me.AgrupacionesMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.AgrupacionesMenuItem.Text = "Agrupaciones"
        '
        'ClasesMenuItem
        '
        Me.ClasesMenuItem.Name = "ClasesMenuItem"
        Me.ClasesMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.ClasesMenuItem.Text = "Clases de artículos"
        '
        'TiposMenuItem
        '
        Me.TiposMenuItem.Name = "TiposMenuItem"
        Me.TiposMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TiposMenuItem.Text = "Tipos de artículos"
        '
        'ToolStripSeparator29
        '
        Me.ToolStripSeparator29.Name = "ToolStripSeparator29"
        Me.ToolStripSeparator29.Size = New System.Drawing.Size(233, 6)
        '
        'TiposAuxMenuItem
        '
        Me.TiposAuxMenuItem.Name = "TiposAuxMenuItem"
        Me.TiposAuxMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TiposAuxMenuItem.Text = "Tipos de auxiliares"
        '
        'TiposArticuloEscandalloMenuItem
        '
        Me.TiposArticuloEscandalloMenuItem.Name = "TiposArticuloEscandalloMenuItem"
        Me.TiposArticuloEscandalloMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TiposArticuloEscandalloMenuItem.Text = "Tipos de artículo en escandallo"
        '
        'ToolStripSeparator26
        '
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripSeparator26.Size = New System.Drawing.Size(233, 6)
        '
        'TiposMateriaPrimaMenuItem
        '
        Me.TiposMateriaPrimaMenuItem.Name = "TiposMateriaPrimaMenuItem"
        Me.TiposMateriaPrimaMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.TiposMateriaPrimaMenuItem.Text = "Tipos de materia prima"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(233, 6)
        '
        'GruposMenuItem
        '
        Me.GruposMenuItem.Name = "GruposMenuItem"
        Me.GruposMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.GruposMenuItem.Text = "Grupos"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(233, 6)
        '
        'MarcasMenuItem
        '
        Me.MarcasMenuItem.Name = "MarcasMenuItem"
        Me.MarcasMenuItem.Size = New System.Drawing.Size(236, 22)
        Me.MarcasMenuItem.Text = "Marcas"
        '
        'DespiecesToolStripMenuItem
        '
        Me.DespiecesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DefiniciónDeDespiecesToolStripMenuItem, Me.ToolStripSeparator27, Me.DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem})
        Me.DespiecesToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.DespiecesToolStripMenuItem.Name = "DespiecesToolStripMenuItem"
        Me.DespiecesToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.DespiecesToolStripMenuItem.Text = "Despieces"
        '
        'DefiniciónDeDespiecesToolStripMenuItem
        '
        Me.DefiniciónDeDespiecesToolStripMenuItem.Name = "DefiniciónDeDespiecesToolStripMenuItem"
        Me.DefiniciónDeDespiecesToolStripMenuItem.Size = New System.Drawing.Size(347, 22)
        Me.DefiniciónDeDespiecesToolStripMenuItem.Text = "Definición de despieces"
        '
        'ToolStripSeparator27
        '
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripSeparator27.Size = New System.Drawing.Size(344, 6)
        '
        'DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem
        '
        Me.DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem.Name = "DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem"
        Me.DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem.Size = New System.Drawing.Size(347, 22)
        Me.DefiniciónDeArtículosComplementariosDeCuarteoToolStripMenuItem.Text = "Definición de artículos complementarios de cuarteo"
        '
        'SeleccionMenuItem
        '
        Me.SeleccionMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelCambiarFechaCadFrescoMenuItem, Me.SelCambiarFechaCadCongMenuItem, Me.SelCambiarConsumoPrefMenuItem, Me.ToolStripSeparator16, Me.SelCambiarValorCampoMenuItem, Me.ToolStripSeparator17, Me.SelBloquearMenuItem, Me.SelDesbloquearMenuItem, Me.ToolStripSeparator19, Me.AlmacenMecaluxMenuItem, Me.AlmacénKJToolStripMenuItem})
        Me.SeleccionMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SeleccionMenuItem.Name = "SeleccionMenuItem"
        Me.SeleccionMenuItem.Size = New System.Drawing.Size(69, 20)
        Me.SeleccionMenuItem.Text = "Selección"
        '
        'SelCambiarFechaCadFrescoMenuItem
        '
        Me.SelCambiarFechaCadFrescoMenuItem.Name = "SelCambiarFechaCadFrescoMenuItem"
        Me.SelCambiarFechaCadFrescoMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.SelCambiarFechaCadFrescoMenuItem.Text = "Cambiar fecha de caducidad de fresco"
        '
        'SelCambiarFechaCadCongMenuItem
        '
        Me.SelCambiarFechaCadCongMenuItem.Name = "SelCambiarFechaCadCongMenuItem"
        Me.SelCambiarFechaCadCongMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.SelCambiarFechaCadCongMenuItem.Text = "Cambiar fecha de caducidad de congelado"
        '
        'SelCambiarConsumoPrefMenuItem
        '
        Me.SelCambiarConsumoPrefMenuItem.Name = "SelCambiarConsumoPrefMenuItem"
        Me.SelCambiarConsumoPrefMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.SelCambiarConsumoPrefMenuItem.Text = "Cambiar días de consumo preferente"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(297, 6)
        '
        'SelCambiarValorCampoMenuItem
        '
        Me.SelCambiarValorCampoMenuItem.Name = "SelCambiarValorCampoMenuItem"
        Me.SelCambiarValorCampoMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.SelCambiarValorCampoMenuItem.Text = "Cambiar valor de campo"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(297, 6)
        '
        'SelBloquearMenuItem
        '
        Me.SelBloquearMenuItem.Name = "SelBloquearMenuItem"
        Me.SelBloquearMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.SelBloquearMenuItem.Text = "Bloquear"
        '
        'SelDesbloquearMenuItem
        '
        Me.SelDesbloquearMenuItem.Name = "SelDesbloquearMenuItem"
        Me.SelDesbloquearMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.SelDesbloquearMenuItem.Text = "Desbloquear"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(297, 6)
        '
        'AlmacenMecaluxMenuItem
        '
        Me.AlmacenMecaluxMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MecaluxAltaMenuItem, Me.MecaluxBajaMenuItem, Me.MecaluxActualizarMenuItem})
        Me.AlmacenMecaluxMenuItem.Name = "AlmacenMecaluxMenuItem"
        Me.AlmacenMecaluxMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.AlmacenMecaluxMenuItem.Text = "Almacén Mecalux"
        '
        'MecaluxAltaMenuItem
        '
        Me.MecaluxAltaMenuItem.Name = "MecaluxAltaMenuItem"
        Me.MecaluxAltaMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.MecaluxAltaMenuItem.Text = "Alta"
        '
        'MecaluxBajaMenuItem
        '
        Me.MecaluxBajaMenuItem.Name = "MecaluxBajaMenuItem"
        Me.MecaluxBajaMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.MecaluxBajaMenuItem.Text = "Baja"
        '
        'MecaluxActualizarMenuItem
        '
        Me.MecaluxActualizarMenuItem.Name = "MecaluxActualizarMenuItem"
        Me.MecaluxActualizarMenuItem.Size = New System.Drawing.Size(126, 22)
        Me.MecaluxActualizarMenuItem.Text = "Actualizar"
        '
        'AlmacénKJToolStripMenuItem
        '
        Me.AlmacénKJToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KjExportarArticulosMenuItem})
        Me.AlmacénKJToolStripMenuItem.Name = "AlmacénKJToolStripMenuItem"
        Me.AlmacénKJToolStripMenuItem.Size = New System.Drawing.Size(300, 22)
        Me.AlmacénKJToolStripMenuItem.Text = "Almacén KJ"
        '
        'KjExportarArticulosMenuItem
        '
        Me.KjExportarArticulosMenuItem.Name = "KjExportarArticulosMenuItem"
        Me.KjExportarArticulosMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.KjExportarArticulosMenuItem.Text = "Exportar artículos"
        '
        'InformesMenuItem
        '
        Me.InformesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesStrInformesMenuItem, Me.ToolStripSeparator23})
        Me.InformesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesMenuItem.Name = "InformesMenuItem"
        Me.InformesMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesMenuItem.Text = "Informes"
        '
        'InformesStrInformesMenuItem
        '
        Me.InformesStrInformesMenuItem.Name = "InformesStrInformesMenuItem"
        Me.InformesStrInformesMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.InformesStrInformesMenuItem.Text = "Informes (StrInformes)"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(190, 6)
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarArchivoSAPMatmas05ToolStripMenuItem, Me.VariantesMenuItem})
        Me.ToolStripMenuItem2.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(50, 20)
        Me.ToolStripMenuItem2.Text = "Varios"
        '
        'ImportarArchivoSAPMatmas05ToolStripMenuItem
        '
        Me.ImportarArchivoSAPMatmas05ToolStripMenuItem.Name = "ImportarArchivoSAPMatmas05ToolStripMenuItem"
        Me.ImportarArchivoSAPMatmas05ToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ImportarArchivoSAPMatmas05ToolStripMenuItem.Text = "Importar archivo SAP (Matmas05)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem, Me.ToolStripSeparator9, Me.UltimaSQLEjecutadaToolStripMenuItem})
        Me.ToolStripMenuItem1.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem
        '
        Me.AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem.Name = "AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem"
        Me.AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.AyudaAcercaDelMantenimientoDeArtículosToolStripMenuItem.Text = "Ayuda acerca del mantenimiento de artículos"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(310, 6)
        '
        'UltimaSQLEjecutadaToolStripMenuItem
        '
        Me.UltimaSQLEjecutadaToolStripMenuItem.Name = "UltimaSQLEjecutadaToolStripMenuItem"
        Me.UltimaSQLEjecutadaToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.UltimaSQLEjecutadaToolStripMenuItem.Text = "Instrucción SQL que muestra el listado actual"
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.CerrarMenuItem.Text = "Cerrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo, Me.LSql})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 708)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1006, 22)
        Me.StatusStrip1.TabIndex = 6
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LInfo
        '
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(13, 17)
        Me.LInfo.Text = ".."
        '
        'LSql
        '
        Me.LSql.Name = "LSql"
        Me.LSql.Size = New System.Drawing.Size(28, 17)
        Me.LSql.Text = "SQL"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl2)
        Me.SplitContainer1.Size = New System.Drawing.Size(1006, 684)
        Me.SplitContainer1.SplitterDistance = 358
        Me.SplitContainer1.TabIndex = 8
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabFamilias)
        Me.TabControl1.Controls.Add(Me.TabTipos)
        Me.TabControl1.Controls.Add(Me.TabClasificacion)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.ItemSize = New System.Drawing.Size(120, 25)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(1, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(358, 684)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 2
        '
        'TabFamilias
        '
        Me.TabFamilias.Controls.Add(Me.GridFamilias)
        Me.TabFamilias.Controls.Add(Me.ToolStrip1)
        Me.TabFamilias.Location = New System.Drawing.Point(4, 29)
        Me.TabFamilias.Name = "TabFamilias"
        Me.TabFamilias.Size = New System.Drawing.Size(350, 651)
        Me.TabFamilias.TabIndex = 0
        Me.TabFamilias.Text = "Familias"
        Me.TabFamilias.UseVisualStyleBackColor = True
        '
        'GridFamilias
        '
        Me.GridFamilias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFamilias.Location = New System.Drawing.Point(0, 25)
        Me.GridFamilias.MainView = Me.GridView2
        Me.GridFamilias.Name = "GridFamilias"
        Me.GridFamilias.Size = New System.Drawing.Size(350, 626)
        Me.GridFamilias.TabIndex = 7
        Me.GridFamilias.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridFamilias
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        Me.GridView2.OptionsSelection.MultiSelect = True
        Me.GridView2.OptionsView.ColumnAutoWidth = False
        Me.GridView2.OptionsView.ShowAutoFilterRow = True
        Me.GridView2.OptionsView.ShowFooter = True
        Me.GridView2.VertScrollTipFieldName = "COD_FACTURA"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BFamiliasRehacerLista, Me.ToolStripSeparator20, Me.BFNuevo, Me.BFEditar, Me.BFBorrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(350, 25)
        Me.ToolStrip1.TabIndex = 5
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'BFamiliasRehacerLista
        '
        Me.BFamiliasRehacerLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BFamiliasRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.BFamiliasRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BFamiliasRehacerLista.Name = "BFamiliasRehacerLista"
        Me.BFamiliasRehacerLista.Size = New System.Drawing.Size(23, 22)
        Me.BFamiliasRehacerLista.Text = "Rehacer lista"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(6, 25)
        '
        'BFNuevo
        '
        Me.BFNuevo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BFNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.BFNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BFNuevo.Name = "BFNuevo"
        Me.BFNuevo.Size = New System.Drawing.Size(23, 22)
        Me.BFNuevo.Text = "Nueva familia"
        '
        'BFEditar
        '
        Me.BFEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BFEditar.Image = My.Resources.Imagenes.openHS
        Me.BFEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BFEditar.Name = "BFEditar"
        Me.BFEditar.Size = New System.Drawing.Size(23, 22)
        Me.BFEditar.Text = "Editar familia"
        '
        'BFBorrar
        '
        Me.BFBorrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BFBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.BFBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BFBorrar.Name = "BFBorrar"
        Me.BFBorrar.Size = New System.Drawing.Size(23, 22)
        Me.BFBorrar.Text = "Borrar familia"
        '
        'TabTipos
        '
        Me.TabTipos.Controls.Add(Me.GridTipos)
        Me.TabTipos.Controls.Add(Me.ToolStripTipos)
        Me.TabTipos.Location = New System.Drawing.Point(4, 29)
        Me.TabTipos.Name = "TabTipos"
        Me.TabTipos.Size = New System.Drawing.Size(350, 651)
        Me.TabTipos.TabIndex = 1
        Me.TabTipos.Text = "Tipos"
        Me.TabTipos.UseVisualStyleBackColor = True
        '
        'GridTipos
        '
        Me.GridTipos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTipos.Location = New System.Drawing.Point(0, 25)
        Me.GridTipos.MainView = Me.GridView3
        Me.GridTipos.Name = "GridTipos"
        Me.GridTipos.Size = New System.Drawing.Size(350, 626)
        Me.GridTipos.TabIndex = 9
        Me.GridTipos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridTipos
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        Me.GridView3.OptionsSelection.MultiSelect = True
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowAutoFilterRow = True
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.VertScrollTipFieldName = "COD_FACTURA"
        '
        'ToolStripTipos
        '
        Me.ToolStripTipos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BTiposRehacerLista, Me.ToolStripSeparator21, Me.BTNuevo, Me.BTEditar, Me.BTBorrar})
        Me.ToolStripTipos.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTipos.Name = "ToolStripTipos"
        Me.ToolStripTipos.Size = New System.Drawing.Size(350, 25)
        Me.ToolStripTipos.TabIndex = 8
        '
        'BTiposRehacerLista
        '
        Me.BTiposRehacerLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BTiposRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.BTiposRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BTiposRehacerLista.Name = "BTiposRehacerLista"
        Me.BTiposRehacerLista.Size = New System.Drawing.Size(23, 22)
        Me.BTiposRehacerLista.Text = "Rehacer lista"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripSeparator21.Size = New System.Drawing.Size(6, 25)
        '
        'BTNuevo
        '
        Me.BTNuevo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BTNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.BTNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BTNuevo.Name = "BTNuevo"
        Me.BTNuevo.Size = New System.Drawing.Size(23, 22)
        Me.BTNuevo.Text = "Nuevo tipo"
        '
        'BTEditar
        '
        Me.BTEditar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BTEditar.Image = My.Resources.Imagenes.openHS
        Me.BTEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BTEditar.Name = "BTEditar"
        Me.BTEditar.Size = New System.Drawing.Size(23, 22)
        Me.BTEditar.Text = "Editar tipo actual"
        '
        'BTBorrar
        '
        Me.BTBorrar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BTBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.BTBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BTBorrar.Name = "BTBorrar"
        Me.BTBorrar.Size = New System.Drawing.Size(23, 22)
        Me.BTBorrar.Text = "Borrar tipo actual"
        '
        'TabClasificacion
        '
        Me.TabClasificacion.Controls.Add(Me.TV)
        Me.TabClasificacion.Controls.Add(Me.MenuClasificacion)
        Me.TabClasificacion.Location = New System.Drawing.Point(4, 29)
        Me.TabClasificacion.Name = "TabClasificacion"
        Me.TabClasificacion.Size = New System.Drawing.Size(350, 651)
        Me.TabClasificacion.TabIndex = 2
        Me.TabClasificacion.Text = "Clasificación"
        Me.TabClasificacion.UseVisualStyleBackColor = True
        '
        'TV
        '
        Me.TV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV.Font = New System.Drawing.Font("Courier New", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TV.Location = New System.Drawing.Point(0, 24)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(350, 627)
        Me.TV.TabIndex = 22
        '
        'MenuClasificacion
        '
        Me.MenuClasificacion.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClasifMenuItem})
        Me.MenuClasificacion.Location = New System.Drawing.Point(0, 0)
        Me.MenuClasificacion.Name = "MenuClasificacion"
        Me.MenuClasificacion.Size = New System.Drawing.Size(350, 24)
        Me.MenuClasificacion.TabIndex = 23
        Me.MenuClasificacion.Text = "MenuStrip1"
        '
        'ClasifMenuItem
        '
        Me.ClasifMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClasifNuevoMenuItem, Me.ClasifEditarMenuItem, Me.ClasifBorrarMenuItem, Me.ToolStripSeparator1, Me.NuevoArticuloClasCodMenuItem})
        Me.ClasifMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ClasifMenuItem.Name = "ClasifMenuItem"
        Me.ClasifMenuItem.Size = New System.Drawing.Size(152, 20)
        Me.ClasifMenuItem.Text = "Clasificación por códigos"
        '
        'ClasifNuevoMenuItem
        '
        Me.ClasifNuevoMenuItem.Name = "ClasifNuevoMenuItem"
        Me.ClasifNuevoMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClasifNuevoMenuItem.Text = "Nuevo"
        '
        'ClasifEditarMenuItem
        '
        Me.ClasifEditarMenuItem.Name = "ClasifEditarMenuItem"
        Me.ClasifEditarMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClasifEditarMenuItem.Text = "Editar"
        '
        'ClasifBorrarMenuItem
        '
        Me.ClasifBorrarMenuItem.Name = "ClasifBorrarMenuItem"
        Me.ClasifBorrarMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ClasifBorrarMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'NuevoArticuloClasCodMenuItem
        '
        Me.NuevoArticuloClasCodMenuItem.Name = "NuevoArticuloClasCodMenuItem"
        Me.NuevoArticuloClasCodMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.NuevoArticuloClasCodMenuItem.Text = "Nuevo artículo"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage1)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(644, 684)
        Me.TabControl2.TabIndex = 6
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.SplitCVinculos)
        Me.TabPage1.Controls.Add(Me.ChVerFamilias)
        Me.TabPage1.Controls.Add(Me.PanelInferior)
        Me.TabPage1.Controls.Add(Me.PanelArticulos)
        Me.TabPage1.Controls.Add(Me.ToolStrip2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(636, 655)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "ARTICULOS"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'SplitCVinculos
        '
        Me.SplitCVinculos.Collapsed = True
        Me.SplitCVinculos.CollapsePanel = DevExpress.XtraEditors.SplitCollapsePanel.Panel2
        Me.SplitCVinculos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCVinculos.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCVinculos.Location = New System.Drawing.Point(3, 84)
        Me.SplitCVinculos.Name = "SplitCVinculos"
        '
        'SplitCVinculos.Panel1
        '
        Me.SplitCVinculos.Panel1.Controls.Add(Me.GridArticulos)
        Me.SplitCVinculos.Panel1.Text = "Panel1"
        Me.SplitCVinculos.Panel2.Text = "Panel2"
        Me.SplitCVinculos.Size = New System.Drawing.Size(630, 540)
        Me.SplitCVinculos.SplitterPosition = 336
        Me.SplitCVinculos.TabIndex = 29
        Me.SplitCVinculos.Text = "SplitContainerControl1"
        '
        'GridArticulos
        '
        Me.GridArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArticulos.Location = New System.Drawing.Point(0, 0)
        Me.GridArticulos.MainView = Me.GridView1
        Me.GridArticulos.Name = "GridArticulos"
        Me.GridArticulos.Size = New System.Drawing.Size(620, 540)
        Me.GridArticulos.TabIndex = 6
        Me.GridArticulos.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridArticulos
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
        'ChVerFamilias
        '
        Me.ChVerFamilias.AutoSize = True
        Me.ChVerFamilias.Checked = True
        Me.ChVerFamilias.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChVerFamilias.Location = New System.Drawing.Point(562, 3)
        Me.ChVerFamilias.Name = "ChVerFamilias"
        Me.ChVerFamilias.Size = New System.Drawing.Size(111, 21)
        Me.ChVerFamilias.TabIndex = 9
        Me.ChVerFamilias.Text = "VerFamilias"
        Me.ChVerFamilias.UseVisualStyleBackColor = True
        Me.ChVerFamilias.Visible = False
        '
        'PanelInferior
        '
        Me.PanelInferior.BackColor = System.Drawing.SystemColors.Control
        Me.PanelInferior.Controls.Add(Me.CoLista)
        Me.PanelInferior.Controls.Add(Me.Label7)
        Me.PanelInferior.Controls.Add(Me.LListado)
        Me.PanelInferior.Controls.Add(Me.LNRegistros)
        Me.PanelInferior.Controls.Add(Me.Label5)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(3, 624)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(630, 28)
        Me.PanelInferior.TabIndex = 28
        '
        'CoLista
        '
        Me.CoLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoLista.FormattingEnabled = True
        Me.CoLista.Location = New System.Drawing.Point(228, 4)
        Me.CoLista.Name = "CoLista"
        Me.CoLista.Size = New System.Drawing.Size(193, 24)
        Me.CoLista.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(92, 8)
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
        Me.LNRegistros.Size = New System.Drawing.Size(88, 23)
        Me.LNRegistros.TabIndex = 0
        Me.LNRegistros.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(427, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(198, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelArticulos
        '
        Me.PanelArticulos.Controls.Add(Me.BTareasPtes)
        Me.PanelArticulos.Controls.Add(Me.TClase)
        Me.PanelArticulos.Controls.Add(Me.TTipo)
        Me.PanelArticulos.Controls.Add(Me.TFamilia)
        Me.PanelArticulos.Controls.Add(Me.LClase)
        Me.PanelArticulos.Controls.Add(Me.CoFiltroArticulos)
        Me.PanelArticulos.Controls.Add(Me.Label8)
        Me.PanelArticulos.Controls.Add(Me.LTipo)
        Me.PanelArticulos.Controls.Add(Me.Label3)
        Me.PanelArticulos.Controls.Add(Me.CoBloqueo)
        Me.PanelArticulos.Controls.Add(Me.TArticulo)
        Me.PanelArticulos.Controls.Add(Me.Label2)
        Me.PanelArticulos.Controls.Add(Me.Label6)
        Me.PanelArticulos.Controls.Add(Me.LFamilia)
        Me.PanelArticulos.Controls.Add(Me.CoTipo)
        Me.PanelArticulos.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelArticulos.Location = New System.Drawing.Point(3, 28)
        Me.PanelArticulos.Name = "PanelArticulos"
        Me.PanelArticulos.Size = New System.Drawing.Size(630, 56)
        Me.PanelArticulos.TabIndex = 20
        '
        'BTareasPtes
        '
        Me.BTareasPtes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTareasPtes.Appearance.BackColor = System.Drawing.Color.Yellow
        Me.BTareasPtes.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle))
        Me.BTareasPtes.Appearance.ForeColor = System.Drawing.Color.Red
        Me.BTareasPtes.Appearance.Options.UseBackColor = True
        Me.BTareasPtes.Appearance.Options.UseFont = True
        Me.BTareasPtes.Appearance.Options.UseForeColor = True
        Me.BTareasPtes.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.BTareasPtes.Location = New System.Drawing.Point(161, 3)
        Me.BTareasPtes.Name = "BTareasPtes"
        Me.BTareasPtes.Size = New System.Drawing.Size(154, 23)
        Me.BTareasPtes.TabIndex = 260
        Me.BTareasPtes.Text = "Tareas pendientes"
        '
        'TClase
        '
        Me.TClase.Location = New System.Drawing.Point(326, 30)
        Me.TClase.Name = "TClase"
        Me.TClase.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TClase.Size = New System.Drawing.Size(89, 20)
        Me.TClase.TabIndex = 259
        Me.TClase.Tag = "ArtEqFresco"
        '
        'TTipo
        '
        Me.TTipo.Location = New System.Drawing.Point(187, 30)
        Me.TTipo.Name = "TTipo"
        Me.TTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TTipo.Size = New System.Drawing.Size(89, 20)
        Me.TTipo.TabIndex = 258
        Me.TTipo.Tag = "ArtEqFresco"
        '
        'TFamilia
        '
        Me.TFamilia.Location = New System.Drawing.Point(63, 30)
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFamilia.Size = New System.Drawing.Size(89, 20)
        Me.TFamilia.TabIndex = 257
        Me.TFamilia.Tag = "ArtEqFresco"
        '
        'LClase
        '
        Me.LClase.AutoSize = True
        Me.LClase.BackColor = System.Drawing.Color.Transparent
        Me.LClase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LClase.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LClase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LClase.Location = New System.Drawing.Point(287, 33)
        Me.LClase.Name = "LClase"
        Me.LClase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LClase.Size = New System.Drawing.Size(33, 13)
        Me.LClase.TabIndex = 40
        Me.LClase.Text = "Clase"
        '
        'CoFiltroArticulos
        '
        Me.CoFiltroArticulos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoFiltroArticulos.BackColor = System.Drawing.SystemColors.Window
        Me.CoFiltroArticulos.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFiltroArticulos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFiltroArticulos.DropDownWidth = 300
        Me.CoFiltroArticulos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoFiltroArticulos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFiltroArticulos.Location = New System.Drawing.Point(517, 30)
        Me.CoFiltroArticulos.Name = "CoFiltroArticulos"
        Me.CoFiltroArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFiltroArticulos.Size = New System.Drawing.Size(108, 21)
        Me.CoFiltroArticulos.TabIndex = 37
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(443, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Filtro artículos"
        '
        'LTipo
        '
        Me.LTipo.AutoSize = True
        Me.LTipo.BackColor = System.Drawing.Color.Transparent
        Me.LTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipo.Location = New System.Drawing.Point(158, 33)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipo.Size = New System.Drawing.Size(28, 13)
        Me.LTipo.TabIndex = 35
        Me.LTipo.Text = "Tipo"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(320, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(42, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Utilidad"
        '
        'CoBloqueo
        '
        Me.CoBloqueo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoBloqueo.BackColor = System.Drawing.SystemColors.Window
        Me.CoBloqueo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoBloqueo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBloqueo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoBloqueo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoBloqueo.Location = New System.Drawing.Point(517, 5)
        Me.CoBloqueo.Name = "CoBloqueo"
        Me.CoBloqueo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoBloqueo.Size = New System.Drawing.Size(108, 21)
        Me.CoBloqueo.TabIndex = 28
        '
        'TArticulo
        '
        Me.TArticulo.AcceptsReturn = True
        Me.TArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulo.Location = New System.Drawing.Point(63, 5)
        Me.TArticulo.MaxLength = 0
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticulo.Size = New System.Drawing.Size(251, 20)
        Me.TArticulo.TabIndex = 26
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(469, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Bloqueo"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 8)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Artículos"
        '
        'LFamilia
        '
        Me.LFamilia.AutoSize = True
        Me.LFamilia.BackColor = System.Drawing.Color.Transparent
        Me.LFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFamilia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFamilia.Location = New System.Drawing.Point(8, 34)
        Me.LFamilia.Name = "LFamilia"
        Me.LFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFamilia.Size = New System.Drawing.Size(44, 13)
        Me.LFamilia.TabIndex = 25
        Me.LFamilia.Text = "Familias"
        '
        'CoTipo
        '
        Me.CoTipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoTipo.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipo.Location = New System.Drawing.Point(368, 5)
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipo.Size = New System.Drawing.Size(95, 21)
        Me.CoTipo.TabIndex = 30
        '
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BArticulosRehacerLista, Me.BArticulosCopiar, Me.BArticulosImprimir, Me.ToolStripSeparator18, Me.BArticulosNuevo, Me.BArticulosEditar, Me.BArticulosBorrar, Me.ToolStripSeparator22, Me.TsbCompras, Me.TsbVentas, Me.ToolStripSeparator28, Me.TsbVerFamilias})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(630, 25)
        Me.ToolStrip2.TabIndex = 26
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'BArticulosRehacerLista
        '
        Me.BArticulosRehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.BArticulosRehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BArticulosRehacerLista.Name = "BArticulosRehacerLista"
        Me.BArticulosRehacerLista.Size = New System.Drawing.Size(93, 22)
        Me.BArticulosRehacerLista.Text = "Rehacer lista"
        '
        'BArticulosCopiar
        '
        Me.BArticulosCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BArticulosCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.BArticulosCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BArticulosCopiar.Name = "BArticulosCopiar"
        Me.BArticulosCopiar.Size = New System.Drawing.Size(23, 22)
        Me.BArticulosCopiar.Text = "Copiar lista de artículos"
        '
        'BArticulosImprimir
        '
        Me.BArticulosImprimir.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BArticulosImprimir.Image = My.Resources.Imagenes.PrintHS
        Me.BArticulosImprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BArticulosImprimir.Name = "BArticulosImprimir"
        Me.BArticulosImprimir.Size = New System.Drawing.Size(23, 22)
        Me.BArticulosImprimir.Text = "Imprimir"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'BArticulosNuevo
        '
        Me.BArticulosNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.BArticulosNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BArticulosNuevo.Name = "BArticulosNuevo"
        Me.BArticulosNuevo.Size = New System.Drawing.Size(62, 22)
        Me.BArticulosNuevo.Text = "Nuevo"
        '
        'BArticulosEditar
        '
        Me.BArticulosEditar.Image = My.Resources.Imagenes.openHS
        Me.BArticulosEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BArticulosEditar.Name = "BArticulosEditar"
        Me.BArticulosEditar.Size = New System.Drawing.Size(57, 22)
        Me.BArticulosEditar.Text = "Editar"
        '
        'BArticulosBorrar
        '
        Me.BArticulosBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.BArticulosBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BArticulosBorrar.Name = "BArticulosBorrar"
        Me.BArticulosBorrar.Size = New System.Drawing.Size(59, 22)
        Me.BArticulosBorrar.Text = "Borrar"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(6, 25)
        '
        'TsbCompras
        '
        Me.TsbCompras.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TsbCompras.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TsbCompras.Image = CType(resources.GetObject("TsbCompras.Image"), System.Drawing.Image)
        Me.TsbCompras.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbCompras.Name = "TsbCompras"
        Me.TsbCompras.Size = New System.Drawing.Size(59, 22)
        Me.TsbCompras.Text = "Compras"
        '
        'TsbVentas
        '
        Me.TsbVentas.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TsbVentas.ForeColor = System.Drawing.Color.Green
        Me.TsbVentas.Image = CType(resources.GetObject("TsbVentas.Image"), System.Drawing.Image)
        Me.TsbVentas.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbVentas.Name = "TsbVentas"
        Me.TsbVentas.Size = New System.Drawing.Size(45, 22)
        Me.TsbVentas.Text = "Ventas"
        '
        'ToolStripSeparator28
        '
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator28.Size = New System.Drawing.Size(6, 25)
        '
        'TsbVerFamilias
        '
        Me.TsbVerFamilias.Checked = True
        Me.TsbVerFamilias.CheckOnClick = True
        Me.TsbVerFamilias.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TsbVerFamilias.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TsbVerFamilias.Image = CType(resources.GetObject("TsbVerFamilias.Image"), System.Drawing.Image)
        Me.TsbVerFamilias.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TsbVerFamilias.Name = "TsbVerFamilias"
        Me.TsbVerFamilias.Size = New System.Drawing.Size(94, 22)
        Me.TsbVerFamilias.Text = "Ocultar familias"
        '
        'VariantesMenuItem
        '
        Me.VariantesMenuItem.Name = "VariantesMenuItem"
        Me.VariantesMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.VariantesMenuItem.Text = "Variantes de etiquetado"
        '
        'FArticulosLista
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1006, 730)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStripArticulos)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "FArticulosLista"
        Me.Text = "Mantenimiento de artículos"
        Me.MenuStripArticulos.ResumeLayout(False)
        Me.MenuStripArticulos.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabFamilias.ResumeLayout(False)
        Me.TabFamilias.PerformLayout()
        CType(Me.GridFamilias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabTipos.ResumeLayout(False)
        Me.TabTipos.PerformLayout()
        CType(Me.GridTipos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripTipos.ResumeLayout(False)
        Me.ToolStripTipos.PerformLayout()
        Me.TabClasificacion.ResumeLayout(False)
        Me.TabClasificacion.PerformLayout()
        Me.MenuClasificacion.ResumeLayout(False)
        Me.MenuClasificacion.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        CType(Me.SplitCVinculos.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVinculos.Panel1.ResumeLayout(False)
        CType(Me.SplitCVinculos.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCVinculos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVinculos.ResumeLayout(False)
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInferior.ResumeLayout(False)
        Me.PanelInferior.PerformLayout()
        Me.PanelArticulos.ResumeLayout(False)
        Me.PanelArticulos.PerformLayout()
        CType(Me.TClase.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFamilia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
