Namespace StrTrazabilidad
Partial Class FAlmacen
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAlmacen))
        Me.MS1 = New System.Windows.Forms.MenuStrip
        Me.ListadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VistaPreviaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditarDeTextoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ChAgrupar = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ConfiguracionImpresoraMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.TSM_UltimaSql = New System.Windows.Forms.ToolStripMenuItem
        Me.ComprobarCantidadesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.CerrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsignarPreciosMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ArtículoSeleccionadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MateriaPrimaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsignarPrecioDeCOMPRAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductoTerminadoMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsignarPrecioDeCOSTEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PreciosFichasArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsignarATodosLosElementosSinValorarMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.EditarLosPreciosDeLaFichaDeArtículosMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OperacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportarRegistrosSGIMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MapaMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.TSC_Tipo = New System.Windows.Forms.ToolStripComboBox
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.TSL_Tabla = New System.Windows.Forms.ToolStripLabel
        Me.TST_Tabla = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.TSL_Info = New System.Windows.Forms.ToolStripLabel
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton
        Me.PanelFiltros = New System.Windows.Forms.Panel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.TFechaCalculo = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.ChDeposito = New System.Windows.Forms.CheckBox
        Me.ChUnion = New System.Windows.Forms.CheckBox
        Me.ChTablasAntiguas = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.CoSituacion = New System.Windows.Forms.ComboBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.FrAgrupar = New System.Windows.Forms.GroupBox
        Me.ChTipoCaja = New System.Windows.Forms.CheckBox
        Me.ChPalet = New System.Windows.Forms.CheckBox
        Me.CoFecha = New System.Windows.Forms.ComboBox
        Me.ChFechaProduccion = New System.Windows.Forms.CheckBox
        Me.ChTercero = New System.Windows.Forms.CheckBox
        Me.ChUbica = New System.Windows.Forms.CheckBox
        Me.ChMarcas = New System.Windows.Forms.CheckBox
        Me.LImporteVenta = New System.Windows.Forms.Label
        Me.LImporteCoste = New System.Windows.Forms.Label
        Me.LPesoNeto = New System.Windows.Forms.Label
        Me.LLImporteVenta = New System.Windows.Forms.Label
        Me.LLImporteCoste = New System.Windows.Forms.Label
        Me.L_L_4 = New System.Windows.Forms.Label
        Me.FrFechas = New System.Windows.Forms.GroupBox
        Me.TFechaCad_0 = New System.Windows.Forms.TextBox
        Me.TFechaCad_1 = New System.Windows.Forms.TextBox
        Me.TFechaMov_1 = New System.Windows.Forms.TextBox
        Me.TFechaProd_1 = New System.Windows.Forms.TextBox
        Me.TFechaRec_1 = New System.Windows.Forms.TextBox
        Me.TFechaMov_0 = New System.Windows.Forms.TextBox
        Me.TFechaProd_0 = New System.Windows.Forms.TextBox
        Me.TFechaRec_0 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TLote2 = New System.Windows.Forms.TextBox
        Me.TLoteDestino = New System.Windows.Forms.TextBox
        Me.TLoteOrigen = New System.Windows.Forms.TextBox
        Me.LLote = New System.Windows.Forms.Label
        Me.TMarca = New System.Windows.Forms.TextBox
        Me.BMarca = New System.Windows.Forms.Button
        Me.BUbica = New System.Windows.Forms.Button
        Me.TUbica = New System.Windows.Forms.TextBox
        Me.BArticulos = New System.Windows.Forms.Button
        Me.TArticulos = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.SplitC = New System.Windows.Forms.SplitContainer
        Me.FrMP = New System.Windows.Forms.GroupBox
        Me.GridMP = New DevExpress.XtraGrid.GridControl
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.TSB_MP_Copiar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_MP_Elementos = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_MP_Detalle = New System.Windows.Forms.ToolStripButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GridPT = New DevExpress.XtraGrid.GridControl
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.TSB_PT_Copiar = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_PT_Elementos = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_PT_Detalle = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.TSB_SCIC = New System.Windows.Forms.ToolStripButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChTipoRegistro = New System.Windows.Forms.CheckBox
        Me.MS1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.PanelFiltros.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.FrAgrupar.SuspendLayout()
        Me.FrFechas.SuspendLayout()
        Me.Frame1.SuspendLayout()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        Me.FrMP.SuspendLayout()
        CType(Me.GridMP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.GridPT, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MS1
        '
        Me.MS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoToolStripMenuItem, Me.AsignarPreciosMenuItem, Me.OperacionesMenuItem, Me.MapaMenuItem})
        Me.MS1.Location = New System.Drawing.Point(0, 0)
        Me.MS1.Name = "MS1"
        Me.MS1.Size = New System.Drawing.Size(958, 24)
        Me.MS1.TabIndex = 0
        Me.MS1.Text = "MenuStrip1"
        '
        'ListadoToolStripMenuItem
        '
        Me.ListadoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.ImprimirMenuItem, Me.ToolStripSeparator13, Me.TSM_UltimaSql, Me.ComprobarCantidadesMenuItem, Me.ToolStripSeparator12, Me.CerrarToolStripMenuItem})
        Me.ListadoToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListadoToolStripMenuItem.Name = "ListadoToolStripMenuItem"
        Me.ListadoToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.ListadoToolStripMenuItem.Text = "&Listado"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImpresoraToolStripMenuItem, Me.VistaPreviaToolStripMenuItem, Me.EditarDeTextoToolStripMenuItem, Me.ToolStripSeparator15, Me.ChAgrupar, Me.ToolStripSeparator16, Me.ConfiguracionImpresoraMenuItem})
        Me.ImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ImpresoraToolStripMenuItem
        '
        Me.ImpresoraToolStripMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImpresoraToolStripMenuItem.Name = "ImpresoraToolStripMenuItem"
        Me.ImpresoraToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ImpresoraToolStripMenuItem.Text = "Impresora"
        '
        'VistaPreviaToolStripMenuItem
        '
        Me.VistaPreviaToolStripMenuItem.Image = My.Resources.Imagenes.PrintPreviewHS
        Me.VistaPreviaToolStripMenuItem.Name = "VistaPreviaToolStripMenuItem"
        Me.VistaPreviaToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.VistaPreviaToolStripMenuItem.Text = "Vista previa"
        '
        'EditarDeTextoToolStripMenuItem
        '
        Me.EditarDeTextoToolStripMenuItem.Image = My.Resources.Imagenes.EditInformationHS
        Me.EditarDeTextoToolStripMenuItem.Name = "EditarDeTextoToolStripMenuItem"
        Me.EditarDeTextoToolStripMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.EditarDeTextoToolStripMenuItem.Text = "Editar de texto"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(222, 6)
        '
        'ChAgrupar
        '
        Me.ChAgrupar.CheckOnClick = True
        Me.ChAgrupar.Name = "ChAgrupar"
        Me.ChAgrupar.Size = New System.Drawing.Size(225, 22)
        Me.ChAgrupar.Text = "Agrupar MP y PT al imprimir"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(222, 6)
        '
        'ConfiguracionImpresoraMenuItem
        '
        Me.ConfiguracionImpresoraMenuItem.Image = My.Resources.Imagenes.PrintSetupHS
        Me.ConfiguracionImpresoraMenuItem.Name = "ConfiguracionImpresoraMenuItem"
        Me.ConfiguracionImpresoraMenuItem.Size = New System.Drawing.Size(225, 22)
        Me.ConfiguracionImpresoraMenuItem.Text = "Configuración de impresora"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(192, 6)
        '
        'TSM_UltimaSql
        '
        Me.TSM_UltimaSql.Name = "TSM_UltimaSql"
        Me.TSM_UltimaSql.Size = New System.Drawing.Size(195, 22)
        Me.TSM_UltimaSql.Text = "Mostrar última SQL"
        '
        'ComprobarCantidadesMenuItem
        '
        Me.ComprobarCantidadesMenuItem.Name = "ComprobarCantidadesMenuItem"
        Me.ComprobarCantidadesMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ComprobarCantidadesMenuItem.Text = "Comprobar cantidades"
        Me.ComprobarCantidadesMenuItem.Visible = False
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(192, 6)
        '
        'CerrarToolStripMenuItem
        '
        Me.CerrarToolStripMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarToolStripMenuItem.Name = "CerrarToolStripMenuItem"
        Me.CerrarToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.CerrarToolStripMenuItem.Text = "Cerrar"
        '
        'AsignarPreciosMenuItem
        '
        Me.AsignarPreciosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ArtículoSeleccionadoToolStripMenuItem, Me.PreciosFichasArticulosMenuItem})
        Me.AsignarPreciosMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.AsignarPreciosMenuItem.Name = "AsignarPreciosMenuItem"
        Me.AsignarPreciosMenuItem.Size = New System.Drawing.Size(100, 20)
        Me.AsignarPreciosMenuItem.Text = "Asignar precios"
        '
        'ArtículoSeleccionadoToolStripMenuItem
        '
        Me.ArtículoSeleccionadoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MateriaPrimaToolStripMenuItem, Me.ProductoTerminadoMenuItem})
        Me.ArtículoSeleccionadoToolStripMenuItem.Name = "ArtículoSeleccionadoToolStripMenuItem"
        Me.ArtículoSeleccionadoToolStripMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.ArtículoSeleccionadoToolStripMenuItem.Text = "Artículo seleccionado"
        '
        'MateriaPrimaToolStripMenuItem
        '
        Me.MateriaPrimaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarPrecioDeCOMPRAToolStripMenuItem, Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem})
        Me.MateriaPrimaToolStripMenuItem.Name = "MateriaPrimaToolStripMenuItem"
        Me.MateriaPrimaToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.MateriaPrimaToolStripMenuItem.Text = "Materia prima"
        '
        'AsignarPrecioDeCOMPRAToolStripMenuItem
        '
        Me.AsignarPrecioDeCOMPRAToolStripMenuItem.Name = "AsignarPrecioDeCOMPRAToolStripMenuItem"
        Me.AsignarPrecioDeCOMPRAToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.AsignarPrecioDeCOMPRAToolStripMenuItem.Text = "Asignar precio de COMPRA"
        '
        'AsignarPrecioMínimoDeVENTAToolStripMenuItem
        '
        Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem.Name = "AsignarPrecioMínimoDeVENTAToolStripMenuItem"
        Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem.Text = "Asignar precio mínimo de VENTA"
        '
        'ProductoTerminadoMenuItem
        '
        Me.ProductoTerminadoMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarPrecioDeCOSTEToolStripMenuItem, Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem1})
        Me.ProductoTerminadoMenuItem.Name = "ProductoTerminadoMenuItem"
        Me.ProductoTerminadoMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ProductoTerminadoMenuItem.Text = "Producto terminado"
        '
        'AsignarPrecioDeCOSTEToolStripMenuItem
        '
        Me.AsignarPrecioDeCOSTEToolStripMenuItem.Name = "AsignarPrecioDeCOSTEToolStripMenuItem"
        Me.AsignarPrecioDeCOSTEToolStripMenuItem.Size = New System.Drawing.Size(250, 22)
        Me.AsignarPrecioDeCOSTEToolStripMenuItem.Text = "Asignar precio de COSTE"
        '
        'AsignarPrecioMínimoDeVENTAToolStripMenuItem1
        '
        Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem1.Name = "AsignarPrecioMínimoDeVENTAToolStripMenuItem1"
        Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem1.Size = New System.Drawing.Size(250, 22)
        Me.AsignarPrecioMínimoDeVENTAToolStripMenuItem1.Text = "Asignar precio mínimo de VENTA"
        '
        'PreciosFichasArticulosMenuItem
        '
        Me.PreciosFichasArticulosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsignarATodosLosElementosSinValorarMenuItem, Me.ToolStripSeparator14, Me.EditarLosPreciosDeLaFichaDeArtículosMenuItem})
        Me.PreciosFichasArticulosMenuItem.Name = "PreciosFichasArticulosMenuItem"
        Me.PreciosFichasArticulosMenuItem.Size = New System.Drawing.Size(243, 22)
        Me.PreciosFichasArticulosMenuItem.Text = "Precios de las fichas de artículos"
        '
        'AsignarATodosLosElementosSinValorarMenuItem
        '
        Me.AsignarATodosLosElementosSinValorarMenuItem.Name = "AsignarATodosLosElementosSinValorarMenuItem"
        Me.AsignarATodosLosElementosSinValorarMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.AsignarATodosLosElementosSinValorarMenuItem.Text = "Asignar a todos los elementos sin valorar"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(286, 6)
        '
        'EditarLosPreciosDeLaFichaDeArtículosMenuItem
        '
        Me.EditarLosPreciosDeLaFichaDeArtículosMenuItem.Name = "EditarLosPreciosDeLaFichaDeArtículosMenuItem"
        Me.EditarLosPreciosDeLaFichaDeArtículosMenuItem.Size = New System.Drawing.Size(289, 22)
        Me.EditarLosPreciosDeLaFichaDeArtículosMenuItem.Text = "Editar los precios de la ficha de artículos"
        '
        'OperacionesMenuItem
        '
        Me.OperacionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportarRegistrosSGIMenuItem})
        Me.OperacionesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.OperacionesMenuItem.Name = "OperacionesMenuItem"
        Me.OperacionesMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.OperacionesMenuItem.Text = "Operaciones"
        '
        'ImportarRegistrosSGIMenuItem
        '
        Me.ImportarRegistrosSGIMenuItem.Name = "ImportarRegistrosSGIMenuItem"
        Me.ImportarRegistrosSGIMenuItem.Size = New System.Drawing.Size(188, 22)
        Me.ImportarRegistrosSGIMenuItem.Text = "Importar registros SGI"
        '
        'MapaMenuItem
        '
        Me.MapaMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.MapaMenuItem.Name = "MapaMenuItem"
        Me.MapaMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.MapaMenuItem.Text = "Mapa"
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_RehacerLista, Me.ToolStripSeparator7, Me.TSC_Tipo, Me.ToolStripSeparator11, Me.TSB_Imprimir, Me.ToolStripSeparator18, Me.TSL_Tabla, Me.TST_Tabla, Me.ToolStripSeparator10, Me.TSL_Info, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 24)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(958, 25)
        Me.TS1.TabIndex = 1
        Me.TS1.Text = "ToolStrip1"
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'TSC_Tipo
        '
        Me.TSC_Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TSC_Tipo.Name = "TSC_Tipo"
        Me.TSC_Tipo.Size = New System.Drawing.Size(121, 25)
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'TSL_Tabla
        '
        Me.TSL_Tabla.Name = "TSL_Tabla"
        Me.TSL_Tabla.Size = New System.Drawing.Size(35, 22)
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
        'TSL_Info
        '
        Me.TSL_Info.Name = "TSL_Info"
        Me.TSL_Info.Size = New System.Drawing.Size(16, 22)
        Me.TSL_Info.Text = "..."
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'PanelFiltros
        '
        Me.PanelFiltros.Controls.Add(Me.GroupBox3)
        Me.PanelFiltros.Controls.Add(Me.ChDeposito)
        Me.PanelFiltros.Controls.Add(Me.ChUnion)
        Me.PanelFiltros.Controls.Add(Me.ChTablasAntiguas)
        Me.PanelFiltros.Controls.Add(Me.GroupBox2)
        Me.PanelFiltros.Controls.Add(Me.FrAgrupar)
        Me.PanelFiltros.Controls.Add(Me.LImporteVenta)
        Me.PanelFiltros.Controls.Add(Me.LImporteCoste)
        Me.PanelFiltros.Controls.Add(Me.LPesoNeto)
        Me.PanelFiltros.Controls.Add(Me.LLImporteVenta)
        Me.PanelFiltros.Controls.Add(Me.LLImporteCoste)
        Me.PanelFiltros.Controls.Add(Me.L_L_4)
        Me.PanelFiltros.Controls.Add(Me.FrFechas)
        Me.PanelFiltros.Controls.Add(Me.Frame1)
        Me.PanelFiltros.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelFiltros.Location = New System.Drawing.Point(0, 49)
        Me.PanelFiltros.Name = "PanelFiltros"
        Me.PanelFiltros.Size = New System.Drawing.Size(958, 140)
        Me.PanelFiltros.TabIndex = 2
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me.TFechaCalculo)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox3.Location = New System.Drawing.Point(218, 101)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(285, 34)
        Me.GroupBox3.TabIndex = 71
        Me.GroupBox3.TabStop = False
        '
        'TFechaCalculo
        '
        Me.TFechaCalculo.AcceptsReturn = True
        Me.TFechaCalculo.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCalculo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaCalculo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaCalculo.Location = New System.Drawing.Point(99, 11)
        Me.TFechaCalculo.MaxLength = 0
        Me.TFechaCalculo.Name = "TFechaCalculo"
        Me.TFechaCalculo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaCalculo.Size = New System.Drawing.Size(73, 20)
        Me.TFechaCalculo.TabIndex = 67
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(6, 13)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(89, 13)
        Me.Label14.TabIndex = 66
        Me.Label14.Text = "Fecha de cálculo"
        '
        'ChDeposito
        '
        Me.ChDeposito.AutoSize = True
        Me.ChDeposito.BackColor = System.Drawing.SystemColors.Control
        Me.ChDeposito.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDeposito.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDeposito.Location = New System.Drawing.Point(687, 51)
        Me.ChDeposito.Name = "ChDeposito"
        Me.ChDeposito.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDeposito.Size = New System.Drawing.Size(68, 17)
        Me.ChDeposito.TabIndex = 70
        Me.ChDeposito.Text = "Depósito"
        Me.ChDeposito.UseVisualStyleBackColor = False
        '
        'ChUnion
        '
        Me.ChUnion.AutoSize = True
        Me.ChUnion.BackColor = System.Drawing.SystemColors.Control
        Me.ChUnion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChUnion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChUnion.Location = New System.Drawing.Point(687, 33)
        Me.ChUnion.Name = "ChUnion"
        Me.ChUnion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChUnion.Size = New System.Drawing.Size(54, 17)
        Me.ChUnion.TabIndex = 69
        Me.ChUnion.Text = "Unión"
        Me.ChUnion.UseVisualStyleBackColor = False
        '
        'ChTablasAntiguas
        '
        Me.ChTablasAntiguas.AutoSize = True
        Me.ChTablasAntiguas.BackColor = System.Drawing.SystemColors.Control
        Me.ChTablasAntiguas.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChTablasAntiguas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTablasAntiguas.Location = New System.Drawing.Point(687, 15)
        Me.ChTablasAntiguas.Name = "ChTablasAntiguas"
        Me.ChTablasAntiguas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChTablasAntiguas.Size = New System.Drawing.Size(101, 17)
        Me.ChTablasAntiguas.TabIndex = 68
        Me.ChTablasAntiguas.Text = "Tablas antiguas"
        Me.ChTablasAntiguas.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.CoSituacion)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox2.Location = New System.Drawing.Point(509, 101)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(172, 34)
        Me.GroupBox2.TabIndex = 67
        Me.GroupBox2.TabStop = False
        '
        'CoSituacion
        '
        Me.CoSituacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoSituacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoSituacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoSituacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoSituacion.Location = New System.Drawing.Point(60, 8)
        Me.CoSituacion.Name = "CoSituacion"
        Me.CoSituacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoSituacion.Size = New System.Drawing.Size(106, 21)
        Me.CoSituacion.TabIndex = 65
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(3, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "Situación"
        '
        'FrAgrupar
        '
        Me.FrAgrupar.BackColor = System.Drawing.SystemColors.Control
        Me.FrAgrupar.Controls.Add(Me.ChTipoRegistro)
        Me.FrAgrupar.Controls.Add(Me.ChTipoCaja)
        Me.FrAgrupar.Controls.Add(Me.ChPalet)
        Me.FrAgrupar.Controls.Add(Me.CoFecha)
        Me.FrAgrupar.Controls.Add(Me.ChFechaProduccion)
        Me.FrAgrupar.Controls.Add(Me.ChTercero)
        Me.FrAgrupar.Controls.Add(Me.ChUbica)
        Me.FrAgrupar.Controls.Add(Me.ChMarcas)
        Me.FrAgrupar.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrAgrupar.Location = New System.Drawing.Point(509, 3)
        Me.FrAgrupar.Name = "FrAgrupar"
        Me.FrAgrupar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrAgrupar.Size = New System.Drawing.Size(172, 98)
        Me.FrAgrupar.TabIndex = 66
        Me.FrAgrupar.TabStop = False
        Me.FrAgrupar.Text = "Agrupar por"
        '
        'ChTipoCaja
        '
        Me.ChTipoCaja.AutoSize = True
        Me.ChTipoCaja.BackColor = System.Drawing.SystemColors.Control
        Me.ChTipoCaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChTipoCaja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTipoCaja.Location = New System.Drawing.Point(84, 14)
        Me.ChTipoCaja.Name = "ChTipoCaja"
        Me.ChTipoCaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChTipoCaja.Size = New System.Drawing.Size(70, 17)
        Me.ChTipoCaja.TabIndex = 67
        Me.ChTipoCaja.Text = "Tipo caja"
        Me.ChTipoCaja.UseVisualStyleBackColor = False
        '
        'ChPalet
        '
        Me.ChPalet.AutoSize = True
        Me.ChPalet.BackColor = System.Drawing.SystemColors.Control
        Me.ChPalet.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPalet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPalet.Location = New System.Drawing.Point(4, 78)
        Me.ChPalet.Name = "ChPalet"
        Me.ChPalet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPalet.Size = New System.Drawing.Size(50, 17)
        Me.ChPalet.TabIndex = 66
        Me.ChPalet.Text = "Palet"
        Me.ChPalet.UseVisualStyleBackColor = False
        '
        'CoFecha
        '
        Me.CoFecha.BackColor = System.Drawing.SystemColors.Window
        Me.CoFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFecha.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFecha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFecha.Location = New System.Drawing.Point(60, 60)
        Me.CoFecha.Name = "CoFecha"
        Me.CoFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFecha.Size = New System.Drawing.Size(106, 21)
        Me.CoFecha.TabIndex = 65
        Me.CoFecha.Visible = False
        '
        'ChFechaProduccion
        '
        Me.ChFechaProduccion.AutoSize = True
        Me.ChFechaProduccion.BackColor = System.Drawing.SystemColors.Control
        Me.ChFechaProduccion.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChFechaProduccion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChFechaProduccion.Location = New System.Drawing.Point(4, 62)
        Me.ChFechaProduccion.Name = "ChFechaProduccion"
        Me.ChFechaProduccion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChFechaProduccion.Size = New System.Drawing.Size(56, 17)
        Me.ChFechaProduccion.TabIndex = 64
        Me.ChFechaProduccion.Text = "Fecha"
        Me.ChFechaProduccion.UseVisualStyleBackColor = False
        '
        'ChTercero
        '
        Me.ChTercero.AutoSize = True
        Me.ChTercero.BackColor = System.Drawing.SystemColors.Control
        Me.ChTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTercero.Location = New System.Drawing.Point(4, 46)
        Me.ChTercero.Name = "ChTercero"
        Me.ChTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChTercero.Size = New System.Drawing.Size(58, 17)
        Me.ChTercero.TabIndex = 63
        Me.ChTercero.Text = "Cliente"
        Me.ChTercero.UseVisualStyleBackColor = False
        '
        'ChUbica
        '
        Me.ChUbica.AutoSize = True
        Me.ChUbica.BackColor = System.Drawing.SystemColors.Control
        Me.ChUbica.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChUbica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChUbica.Location = New System.Drawing.Point(4, 30)
        Me.ChUbica.Name = "ChUbica"
        Me.ChUbica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChUbica.Size = New System.Drawing.Size(74, 17)
        Me.ChUbica.TabIndex = 62
        Me.ChUbica.Text = "Ubicación"
        Me.ChUbica.UseVisualStyleBackColor = False
        '
        'ChMarcas
        '
        Me.ChMarcas.AutoSize = True
        Me.ChMarcas.BackColor = System.Drawing.SystemColors.Control
        Me.ChMarcas.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChMarcas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChMarcas.Location = New System.Drawing.Point(4, 14)
        Me.ChMarcas.Name = "ChMarcas"
        Me.ChMarcas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChMarcas.Size = New System.Drawing.Size(56, 17)
        Me.ChMarcas.TabIndex = 61
        Me.ChMarcas.Text = "Marca"
        Me.ChMarcas.UseVisualStyleBackColor = False
        '
        'LImporteVenta
        '
        Me.LImporteVenta.BackColor = System.Drawing.SystemColors.Control
        Me.LImporteVenta.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImporteVenta.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporteVenta.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImporteVenta.Location = New System.Drawing.Point(838, 113)
        Me.LImporteVenta.Name = "LImporteVenta"
        Me.LImporteVenta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporteVenta.Size = New System.Drawing.Size(108, 17)
        Me.LImporteVenta.TabIndex = 64
        Me.LImporteVenta.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LImporteVenta.Visible = False
        '
        'LImporteCoste
        '
        Me.LImporteCoste.BackColor = System.Drawing.SystemColors.Control
        Me.LImporteCoste.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImporteCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporteCoste.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImporteCoste.Location = New System.Drawing.Point(838, 78)
        Me.LImporteCoste.Name = "LImporteCoste"
        Me.LImporteCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporteCoste.Size = New System.Drawing.Size(108, 17)
        Me.LImporteCoste.TabIndex = 62
        Me.LImporteCoste.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LImporteCoste.Visible = False
        '
        'LPesoNeto
        '
        Me.LPesoNeto.BackColor = System.Drawing.SystemColors.Control
        Me.LPesoNeto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPesoNeto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNeto.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LPesoNeto.Location = New System.Drawing.Point(838, 47)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNeto.Size = New System.Drawing.Size(108, 17)
        Me.LPesoNeto.TabIndex = 61
        Me.LPesoNeto.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.LPesoNeto.Visible = False
        '
        'LLImporteVenta
        '
        Me.LLImporteVenta.AutoSize = True
        Me.LLImporteVenta.BackColor = System.Drawing.SystemColors.Control
        Me.LLImporteVenta.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLImporteVenta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLImporteVenta.Location = New System.Drawing.Point(835, 100)
        Me.LLImporteVenta.Name = "LLImporteVenta"
        Me.LLImporteVenta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLImporteVenta.Size = New System.Drawing.Size(62, 13)
        Me.LLImporteVenta.TabIndex = 65
        Me.LLImporteVenta.Text = "Valor Venta"
        Me.LLImporteVenta.Visible = False
        '
        'LLImporteCoste
        '
        Me.LLImporteCoste.AutoSize = True
        Me.LLImporteCoste.BackColor = System.Drawing.SystemColors.Control
        Me.LLImporteCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLImporteCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLImporteCoste.Location = New System.Drawing.Point(835, 65)
        Me.LLImporteCoste.Name = "LLImporteCoste"
        Me.LLImporteCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLImporteCoste.Size = New System.Drawing.Size(61, 13)
        Me.LLImporteCoste.TabIndex = 63
        Me.LLImporteCoste.Text = "Valor Coste"
        Me.LLImporteCoste.Visible = False
        '
        'L_L_4
        '
        Me.L_L_4.AutoSize = True
        Me.L_L_4.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_4.Location = New System.Drawing.Point(835, 31)
        Me.L_L_4.Name = "L_L_4"
        Me.L_L_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_4.Size = New System.Drawing.Size(57, 13)
        Me.L_L_4.TabIndex = 60
        Me.L_L_4.Text = "Peso Neto"
        Me.L_L_4.Visible = False
        '
        'FrFechas
        '
        Me.FrFechas.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechas.Controls.Add(Me.TFechaCad_0)
        Me.FrFechas.Controls.Add(Me.TFechaCad_1)
        Me.FrFechas.Controls.Add(Me.TFechaMov_1)
        Me.FrFechas.Controls.Add(Me.TFechaProd_1)
        Me.FrFechas.Controls.Add(Me.TFechaRec_1)
        Me.FrFechas.Controls.Add(Me.TFechaMov_0)
        Me.FrFechas.Controls.Add(Me.TFechaProd_0)
        Me.FrFechas.Controls.Add(Me.TFechaRec_0)
        Me.FrFechas.Controls.Add(Me.Label11)
        Me.FrFechas.Controls.Add(Me.Label10)
        Me.FrFechas.Controls.Add(Me.Label9)
        Me.FrFechas.Controls.Add(Me.Label8)
        Me.FrFechas.Controls.Add(Me.Label7)
        Me.FrFechas.Controls.Add(Me.Label6)
        Me.FrFechas.Controls.Add(Me.Label5)
        Me.FrFechas.Controls.Add(Me.Label4)
        Me.FrFechas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechas.Location = New System.Drawing.Point(218, 3)
        Me.FrFechas.Name = "FrFechas"
        Me.FrFechas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechas.Size = New System.Drawing.Size(285, 98)
        Me.FrFechas.TabIndex = 43
        Me.FrFechas.TabStop = False
        Me.FrFechas.Text = "Fechas"
        '
        'TFechaCad_0
        '
        Me.TFechaCad_0.AcceptsReturn = True
        Me.TFechaCad_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCad_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaCad_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaCad_0.Location = New System.Drawing.Point(99, 75)
        Me.TFechaCad_0.MaxLength = 0
        Me.TFechaCad_0.Name = "TFechaCad_0"
        Me.TFechaCad_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaCad_0.Size = New System.Drawing.Size(73, 20)
        Me.TFechaCad_0.TabIndex = 56
        '
        'TFechaCad_1
        '
        Me.TFechaCad_1.AcceptsReturn = True
        Me.TFechaCad_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaCad_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaCad_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaCad_1.Location = New System.Drawing.Point(204, 75)
        Me.TFechaCad_1.MaxLength = 0
        Me.TFechaCad_1.Name = "TFechaCad_1"
        Me.TFechaCad_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaCad_1.Size = New System.Drawing.Size(73, 20)
        Me.TFechaCad_1.TabIndex = 55
        '
        'TFechaMov_1
        '
        Me.TFechaMov_1.AcceptsReturn = True
        Me.TFechaMov_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaMov_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaMov_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaMov_1.Location = New System.Drawing.Point(204, 54)
        Me.TFechaMov_1.MaxLength = 0
        Me.TFechaMov_1.Name = "TFechaMov_1"
        Me.TFechaMov_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaMov_1.Size = New System.Drawing.Size(73, 20)
        Me.TFechaMov_1.TabIndex = 54
        '
        'TFechaProd_1
        '
        Me.TFechaProd_1.AcceptsReturn = True
        Me.TFechaProd_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaProd_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaProd_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaProd_1.Location = New System.Drawing.Point(204, 33)
        Me.TFechaProd_1.MaxLength = 0
        Me.TFechaProd_1.Name = "TFechaProd_1"
        Me.TFechaProd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaProd_1.Size = New System.Drawing.Size(73, 20)
        Me.TFechaProd_1.TabIndex = 53
        '
        'TFechaRec_1
        '
        Me.TFechaRec_1.AcceptsReturn = True
        Me.TFechaRec_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaRec_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaRec_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaRec_1.Location = New System.Drawing.Point(204, 12)
        Me.TFechaRec_1.MaxLength = 0
        Me.TFechaRec_1.Name = "TFechaRec_1"
        Me.TFechaRec_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaRec_1.Size = New System.Drawing.Size(73, 20)
        Me.TFechaRec_1.TabIndex = 49
        '
        'TFechaMov_0
        '
        Me.TFechaMov_0.AcceptsReturn = True
        Me.TFechaMov_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaMov_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaMov_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaMov_0.Location = New System.Drawing.Point(99, 54)
        Me.TFechaMov_0.MaxLength = 0
        Me.TFechaMov_0.Name = "TFechaMov_0"
        Me.TFechaMov_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaMov_0.Size = New System.Drawing.Size(73, 20)
        Me.TFechaMov_0.TabIndex = 48
        '
        'TFechaProd_0
        '
        Me.TFechaProd_0.AcceptsReturn = True
        Me.TFechaProd_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaProd_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaProd_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaProd_0.Location = New System.Drawing.Point(99, 33)
        Me.TFechaProd_0.MaxLength = 0
        Me.TFechaProd_0.Name = "TFechaProd_0"
        Me.TFechaProd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaProd_0.Size = New System.Drawing.Size(73, 20)
        Me.TFechaProd_0.TabIndex = 46
        '
        'TFechaRec_0
        '
        Me.TFechaRec_0.AcceptsReturn = True
        Me.TFechaRec_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaRec_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaRec_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaRec_0.Location = New System.Drawing.Point(99, 12)
        Me.TFechaRec_0.MaxLength = 0
        Me.TFechaRec_0.Name = "TFechaRec_0"
        Me.TFechaRec_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaRec_0.Size = New System.Drawing.Size(73, 20)
        Me.TFechaRec_0.TabIndex = 43
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(4, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 58
        Me.Label11.Text = "Caducidad desde"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(172, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(37, 13)
        Me.Label10.TabIndex = 57
        Me.Label10.Text = "hasta"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(172, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 52
        Me.Label9.Text = "hasta"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(172, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 51
        Me.Label8.Text = "hasta"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(172, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 50
        Me.Label7.Text = "hasta"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "Movimiento desde"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(93, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Producción desde"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(4, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(91, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Recepción desde"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.TLote2)
        Me.Frame1.Controls.Add(Me.TLoteDestino)
        Me.Frame1.Controls.Add(Me.TLoteOrigen)
        Me.Frame1.Controls.Add(Me.LLote)
        Me.Frame1.Controls.Add(Me.TMarca)
        Me.Frame1.Controls.Add(Me.BMarca)
        Me.Frame1.Controls.Add(Me.BUbica)
        Me.Frame1.Controls.Add(Me.TUbica)
        Me.Frame1.Controls.Add(Me.BArticulos)
        Me.Frame1.Controls.Add(Me.TArticulos)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(4, 3)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(208, 118)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Filtro"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(4, 99)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Lote2"
        '
        'TLote2
        '
        Me.TLote2.AcceptsReturn = True
        Me.TLote2.BackColor = System.Drawing.SystemColors.Window
        Me.TLote2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote2.Location = New System.Drawing.Point(76, 96)
        Me.TLote2.MaxLength = 0
        Me.TLote2.Name = "TLote2"
        Me.TLote2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote2.Size = New System.Drawing.Size(126, 20)
        Me.TLote2.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.TLote2, "Lote2")
        '
        'TLoteDestino
        '
        Me.TLoteDestino.AcceptsReturn = True
        Me.TLoteDestino.BackColor = System.Drawing.SystemColors.Window
        Me.TLoteDestino.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLoteDestino.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLoteDestino.Location = New System.Drawing.Point(141, 75)
        Me.TLoteDestino.MaxLength = 0
        Me.TLoteDestino.Name = "TLoteDestino"
        Me.TLoteDestino.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLoteDestino.Size = New System.Drawing.Size(61, 20)
        Me.TLoteDestino.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.TLoteDestino, "Lote destino")
        '
        'TLoteOrigen
        '
        Me.TLoteOrigen.AcceptsReturn = True
        Me.TLoteOrigen.BackColor = System.Drawing.SystemColors.Window
        Me.TLoteOrigen.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLoteOrigen.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLoteOrigen.Location = New System.Drawing.Point(76, 75)
        Me.TLoteOrigen.MaxLength = 0
        Me.TLoteOrigen.Name = "TLoteOrigen"
        Me.TLoteOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLoteOrigen.Size = New System.Drawing.Size(64, 20)
        Me.TLoteOrigen.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.TLoteOrigen, "Lote origen")
        '
        'LLote
        '
        Me.LLote.AutoSize = True
        Me.LLote.BackColor = System.Drawing.SystemColors.Control
        Me.LLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLote.Location = New System.Drawing.Point(4, 79)
        Me.LLote.Name = "LLote"
        Me.LLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLote.Size = New System.Drawing.Size(28, 13)
        Me.LLote.TabIndex = 12
        Me.LLote.Text = "Lote"
        '
        'TMarca
        '
        Me.TMarca.AcceptsReturn = True
        Me.TMarca.BackColor = System.Drawing.SystemColors.Window
        Me.TMarca.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TMarca.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TMarca.Location = New System.Drawing.Point(76, 54)
        Me.TMarca.MaxLength = 0
        Me.TMarca.Name = "TMarca"
        Me.TMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TMarca.Size = New System.Drawing.Size(91, 20)
        Me.TMarca.TabIndex = 7
        '
        'BMarca
        '
        Me.BMarca.BackColor = System.Drawing.SystemColors.Control
        Me.BMarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMarca.Location = New System.Drawing.Point(169, 54)
        Me.BMarca.Name = "BMarca"
        Me.BMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMarca.Size = New System.Drawing.Size(33, 21)
        Me.BMarca.TabIndex = 8
        Me.BMarca.Text = "..."
        Me.BMarca.UseVisualStyleBackColor = False
        '
        'BUbica
        '
        Me.BUbica.BackColor = System.Drawing.SystemColors.Control
        Me.BUbica.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUbica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUbica.Location = New System.Drawing.Point(169, 33)
        Me.BUbica.Name = "BUbica"
        Me.BUbica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUbica.Size = New System.Drawing.Size(33, 21)
        Me.BUbica.TabIndex = 5
        Me.BUbica.Text = "..."
        Me.BUbica.UseVisualStyleBackColor = False
        '
        'TUbica
        '
        Me.TUbica.AcceptsReturn = True
        Me.TUbica.BackColor = System.Drawing.SystemColors.Window
        Me.TUbica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUbica.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUbica.Location = New System.Drawing.Point(76, 33)
        Me.TUbica.MaxLength = 0
        Me.TUbica.Name = "TUbica"
        Me.TUbica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUbica.Size = New System.Drawing.Size(91, 20)
        Me.TUbica.TabIndex = 4
        '
        'BArticulos
        '
        Me.BArticulos.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulos.Location = New System.Drawing.Point(169, 12)
        Me.BArticulos.Name = "BArticulos"
        Me.BArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulos.Size = New System.Drawing.Size(33, 21)
        Me.BArticulos.TabIndex = 3
        Me.BArticulos.Text = "..."
        Me.BArticulos.UseVisualStyleBackColor = False
        '
        'TArticulos
        '
        Me.TArticulos.AcceptsReturn = True
        Me.TArticulos.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulos.Location = New System.Drawing.Point(76, 12)
        Me.TArticulos.MaxLength = 0
        Me.TArticulos.Name = "TArticulos"
        Me.TArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticulos.Size = New System.Drawing.Size(91, 20)
        Me.TArticulos.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(4, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Marca"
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
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Ubicaciones"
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
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Artículos"
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 189)
        Me.SplitC.Name = "SplitC"
        Me.SplitC.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.FrMP)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitC.Size = New System.Drawing.Size(958, 373)
        Me.SplitC.SplitterDistance = 190
        Me.SplitC.TabIndex = 3
        '
        'FrMP
        '
        Me.FrMP.BackColor = System.Drawing.SystemColors.Control
        Me.FrMP.Controls.Add(Me.GridMP)
        Me.FrMP.Controls.Add(Me.ToolStrip2)
        Me.FrMP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrMP.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMP.Location = New System.Drawing.Point(0, 0)
        Me.FrMP.Name = "FrMP"
        Me.FrMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMP.Size = New System.Drawing.Size(958, 190)
        Me.FrMP.TabIndex = 24
        Me.FrMP.TabStop = False
        Me.FrMP.Text = "ALMACEN DE MATERIA PRIMA"
        '
        'GridMP
        '
        Me.GridMP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridMP.Location = New System.Drawing.Point(3, 42)
        Me.GridMP.MainView = Me.GridView1
        Me.GridMP.Name = "GridMP"
        Me.GridMP.Size = New System.Drawing.Size(952, 146)
        Me.GridMP.TabIndex = 42
        Me.GridMP.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridMP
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
        'ToolStrip2
        '
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_MP_Copiar, Me.ToolStripSeparator8, Me.TSB_MP_Elementos, Me.ToolStripSeparator1, Me.TSB_MP_Detalle})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(952, 25)
        Me.ToolStrip2.TabIndex = 32
        '
        'TSB_MP_Copiar
        '
        Me.TSB_MP_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_MP_Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_MP_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MP_Copiar.Name = "TSB_MP_Copiar"
        Me.TSB_MP_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_MP_Copiar.Text = "Copiar lista"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_MP_Elementos
        '
        Me.TSB_MP_Elementos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_MP_Elementos.Image = My.Resources.Imagenes.ActualSizeHS
        Me.TSB_MP_Elementos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MP_Elementos.Name = "TSB_MP_Elementos"
        Me.TSB_MP_Elementos.Size = New System.Drawing.Size(159, 22)
        Me.TSB_MP_Elementos.Text = "Ver detalle artículo actual"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_MP_Detalle
        '
        Me.TSB_MP_Detalle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_MP_Detalle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_MP_Detalle.Image = CType(resources.GetObject("TSB_MP_Detalle.Image"), System.Drawing.Image)
        Me.TSB_MP_Detalle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_MP_Detalle.Name = "TSB_MP_Detalle"
        Me.TSB_MP_Detalle.Size = New System.Drawing.Size(93, 22)
        Me.TSB_MP_Detalle.Text = "Ver detalle todo"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.GridPT)
        Me.GroupBox1.Controls.Add(Me.ToolStrip3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(958, 179)
        Me.GroupBox1.TabIndex = 25
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ALMACEN DE PRODUCTO TERMINADO"
        '
        'GridPT
        '
        Me.GridPT.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GridPT.Location = New System.Drawing.Point(3, 42)
        Me.GridPT.MainView = Me.GridView2
        Me.GridPT.Name = "GridPT"
        Me.GridPT.Size = New System.Drawing.Size(952, 134)
        Me.GridPT.TabIndex = 43
        Me.GridPT.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridPT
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
        'ToolStrip3
        '
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_PT_Copiar, Me.ToolStripSeparator9, Me.TSB_PT_Elementos, Me.ToolStripSeparator2, Me.TSB_PT_Detalle, Me.ToolStripSeparator4, Me.TSB_SCIC})
        Me.ToolStrip3.Location = New System.Drawing.Point(3, 16)
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStrip3.Size = New System.Drawing.Size(952, 25)
        Me.ToolStrip3.TabIndex = 32
        '
        'TSB_PT_Copiar
        '
        Me.TSB_PT_Copiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_PT_Copiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_PT_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PT_Copiar.Name = "TSB_PT_Copiar"
        Me.TSB_PT_Copiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_PT_Copiar.Text = "ToolStripButton1"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_PT_Elementos
        '
        Me.TSB_PT_Elementos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_PT_Elementos.Image = My.Resources.Imagenes.ActualSizeHS
        Me.TSB_PT_Elementos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PT_Elementos.Name = "TSB_PT_Elementos"
        Me.TSB_PT_Elementos.Size = New System.Drawing.Size(159, 22)
        Me.TSB_PT_Elementos.Text = "Ver detalle artículo actual"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_PT_Detalle
        '
        Me.TSB_PT_Detalle.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_PT_Detalle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TSB_PT_Detalle.Image = CType(resources.GetObject("TSB_PT_Detalle.Image"), System.Drawing.Image)
        Me.TSB_PT_Detalle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PT_Detalle.Name = "TSB_PT_Detalle"
        Me.TSB_PT_Detalle.Size = New System.Drawing.Size(93, 22)
        Me.TSB_PT_Detalle.Text = "Ver detalle todo"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_SCIC
        '
        Me.TSB_SCIC.CheckOnClick = True
        Me.TSB_SCIC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_SCIC.Image = CType(resources.GetObject("TSB_SCIC.Image"), System.Drawing.Image)
        Me.TSB_SCIC.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_SCIC.Name = "TSB_SCIC"
        Me.TSB_SCIC.Size = New System.Drawing.Size(36, 22)
        Me.TSB_SCIC.Text = "SCIC"
        '
        'ChTipoRegistro
        '
        Me.ChTipoRegistro.AutoSize = True
        Me.ChTipoRegistro.BackColor = System.Drawing.SystemColors.Control
        Me.ChTipoRegistro.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChTipoRegistro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTipoRegistro.Location = New System.Drawing.Point(84, 30)
        Me.ChTipoRegistro.Name = "ChTipoRegistro"
        Me.ChTipoRegistro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChTipoRegistro.Size = New System.Drawing.Size(84, 17)
        Me.ChTipoRegistro.TabIndex = 68
        Me.ChTipoRegistro.Text = "Tipo registro"
        Me.ChTipoRegistro.UseVisualStyleBackColor = False
        '
        'FAlmacen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(958, 562)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.PanelFiltros)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MS1)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MS1
        Me.Name = "FAlmacen"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Almacén"
        Me.MS1.ResumeLayout(False)
        Me.MS1.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.PanelFiltros.ResumeLayout(False)
        Me.PanelFiltros.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.FrAgrupar.ResumeLayout(False)
        Me.FrAgrupar.PerformLayout()
        Me.FrFechas.ResumeLayout(False)
        Me.FrFechas.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel2.ResumeLayout(False)
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        Me.FrMP.ResumeLayout(False)
        Me.FrMP.PerformLayout()
        CType(Me.GridMP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.GridPT, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
