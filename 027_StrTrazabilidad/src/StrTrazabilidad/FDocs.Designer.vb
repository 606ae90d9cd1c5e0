Namespace StrTrazabilidad
Partial Class FDocs
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CopiarListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesACStrInformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformePorArticulosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasPorArticulosuDMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasPorArticulosYProveedoresMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComprasDeUnArticuloMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.DefinirListadosPantallaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparadorEditarRegistros = New System.Windows.Forms.ToolStripSeparator()
        Me.EditarRegistrosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdCabeceraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdLineasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EdResumenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPedidoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitarFechaDeCierreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.ClonarActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarcarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenerarListaDeElementosDesdeExcelMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerFichaDeCalidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_CalidadVerDatos = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_RegistrarFichasCalidad = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReorganizarMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListaDeElementosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConformarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator()
        Me.SeleccionImprimirMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExportarSeleccionMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeSelAsociarExpediente = New System.Windows.Forms.ToolStripMenuItem()
        Me.AsignarDepçositoOrigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelMarcarFacturadoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelDesmarcarFacturadoMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecalcularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpcionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevaFacutraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSL_Doc = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_RehacerLista = New System.Windows.Forms.ToolStripButton()
        Me.CoTipoLista = New System.Windows.Forms.ToolStripComboBox()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Servir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripSplitButton()
        Me.ImprimirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VistaPreviaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImpresoraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_ListaDetalle = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.SplitC = New System.Windows.Forms.SplitContainer()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabFiltrosC = New System.Windows.Forms.TabPage()
        Me.GrTotales = New System.Windows.Forms.GroupBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LKgTotal = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LImporte = New System.Windows.Forms.Label()
        Me.l_l_4 = New System.Windows.Forms.Label()
        Me.LIrpf = New System.Windows.Forms.Label()
        Me.LIva = New System.Windows.Forms.Label()
        Me.LBase = New System.Windows.Forms.Label()
        Me.l_l_1 = New System.Windows.Forms.Label()
        Me.l_l_0 = New System.Windows.Forms.Label()
        Me.l_l_6 = New System.Windows.Forms.Label()
        Me.GrTercero = New System.Windows.Forms.GroupBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TCentroCoste = New System.Windows.Forms.TextBox()
        Me.BCentroCoste = New System.Windows.Forms.Button()
        Me.LCentroCoste = New System.Windows.Forms.Label()
        Me.BTercerosInternos = New System.Windows.Forms.Button()
        Me.TTercerosInternos = New System.Windows.Forms.TextBox()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.BTipo = New System.Windows.Forms.Button()
        Me.TTipo = New System.Windows.Forms.TextBox()
        Me.l_l_8 = New System.Windows.Forms.Label()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.LLTercero = New System.Windows.Forms.Label()
        Me.l_l_2 = New System.Windows.Forms.Label()
        Me.l_l_5 = New System.Windows.Forms.Label()
        Me.FrMarca = New System.Windows.Forms.GroupBox()
        Me.OMarca_2 = New System.Windows.Forms.RadioButton()
        Me.OMarca_1 = New System.Windows.Forms.RadioButton()
        Me.OMarca_0 = New System.Windows.Forms.RadioButton()
        Me.GrSituacion = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CoAnulacion = New System.Windows.Forms.ComboBox()
        Me.CoExportado = New System.Windows.Forms.ComboBox()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.GrFacturacion = New System.Windows.Forms.GroupBox()
        Me.LFactura = New System.Windows.Forms.Label()
        Me.TFactura = New System.Windows.Forms.TextBox()
        Me.CoFacturacion = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LEstado = New System.Windows.Forms.Label()
        Me.GrFechaEntrega = New System.Windows.Forms.GroupBox()
        Me.StrGrFecha = New StrControles.StrGrid()
        Me.GrPrincipal = New System.Windows.Forms.GroupBox()
        Me.TReferencia = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TExpediente = New System.Windows.Forms.TextBox()
        Me.LExpedientes = New System.Windows.Forms.Label()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.TEjercicio = New System.Windows.Forms.TextBox()
        Me.TDelegacion = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabFiltrosL = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TabV = New System.Windows.Forms.TabControl()
        Me.StrGr = New StrControles.StrGrid()
        Me.MenuStrip1.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.SplitC.Panel1.SuspendLayout()
        Me.SplitC.Panel2.SuspendLayout()
        Me.SplitC.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabFiltrosC.SuspendLayout()
        Me.GrTotales.SuspendLayout()
        Me.GrTercero.SuspendLayout()
        Me.FrMarca.SuspendLayout()
        Me.GrSituacion.SuspendLayout()
        Me.GrFacturacion.SuspendLayout()
        Me.GrFechaEntrega.SuspendLayout()
        Me.GrPrincipal.SuspendLayout()
        Me.TabFiltrosL.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.InformesMenuItem, Me.ActualToolStripMenuItem, Me.SelecciónToolStripMenuItem, Me.OpcionesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1030, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaMenuItem, Me.ToolStripSeparator6, Me.CopiarListaMenuItem, Me.CopiarSeleccionMenuItem, Me.ToolStripSeparator1, Me.CerrarMenuItem})
        Me.ToolStripMenuItem1.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(41, 20)
        Me.ToolStripMenuItem1.Text = "Lista"
        '
        'RehacerListaMenuItem
        '
        Me.RehacerListaMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaMenuItem.Name = "RehacerListaMenuItem"
        Me.RehacerListaMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.RehacerListaMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.RehacerListaMenuItem.Text = "Rehacer lista"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(163, 6)
        '
        'CopiarListaMenuItem
        '
        Me.CopiarListaMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaMenuItem.Name = "CopiarListaMenuItem"
        Me.CopiarListaMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CopiarListaMenuItem.Text = "Copiar lista"
        '
        'CopiarSeleccionMenuItem
        '
        Me.CopiarSeleccionMenuItem.Name = "CopiarSeleccionMenuItem"
        Me.CopiarSeleccionMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CopiarSeleccionMenuItem.Text = "Copiar selección"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(163, 6)
        '
        'CerrarMenuItem
        '
        Me.CerrarMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarMenuItem.Name = "CerrarMenuItem"
        Me.CerrarMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.CerrarMenuItem.Text = "Cerrar pantalla"
        '
        'InformesMenuItem
        '
        Me.InformesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesACStrInformesToolStripMenuItem, Me.ToolStripSeparator7, Me.InformePorArticulosMenuItem, Me.ComprasPorArticulosuDMenuItem, Me.ComprasPorArticulosYProveedoresMenuItem, Me.ComprasDeUnArticuloMenuItem, Me.ToolStripSeparator8, Me.DefinirListadosPantallaMenuItem, Me.ToolStripSeparator9})
        Me.InformesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesMenuItem.Name = "InformesMenuItem"
        Me.InformesMenuItem.Size = New System.Drawing.Size(66, 20)
        Me.InformesMenuItem.Text = "-Informes"
        '
        'InformesACStrInformesToolStripMenuItem
        '
        Me.InformesACStrInformesToolStripMenuItem.Name = "InformesACStrInformesToolStripMenuItem"
        Me.InformesACStrInformesToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.InformesACStrInformesToolStripMenuItem.Text = "Informes      (StrInformes)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(246, 6)
        '
        'InformePorArticulosMenuItem
        '
        Me.InformePorArticulosMenuItem.Name = "InformePorArticulosMenuItem"
        Me.InformePorArticulosMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.InformePorArticulosMenuItem.Text = "Lista por artículos"
        '
        'ComprasPorArticulosuDMenuItem
        '
        Me.ComprasPorArticulosuDMenuItem.Name = "ComprasPorArticulosuDMenuItem"
        Me.ComprasPorArticulosuDMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ComprasPorArticulosuDMenuItem.Text = "Lista por artículos por ud de venta"
        '
        'ComprasPorArticulosYProveedoresMenuItem
        '
        Me.ComprasPorArticulosYProveedoresMenuItem.Name = "ComprasPorArticulosYProveedoresMenuItem"
        Me.ComprasPorArticulosYProveedoresMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ComprasPorArticulosYProveedoresMenuItem.Text = "Lista por artículos y tercero"
        '
        'ComprasDeUnArticuloMenuItem
        '
        Me.ComprasDeUnArticuloMenuItem.Name = "ComprasDeUnArticuloMenuItem"
        Me.ComprasDeUnArticuloMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ComprasDeUnArticuloMenuItem.Text = "Lista por un artículo dado"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(246, 6)
        '
        'DefinirListadosPantallaMenuItem
        '
        Me.DefinirListadosPantallaMenuItem.Name = "DefinirListadosPantallaMenuItem"
        Me.DefinirListadosPantallaMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.DefinirListadosPantallaMenuItem.Text = "Definición de listados en pantalla"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(246, 6)
        '
        'ActualToolStripMenuItem
        '
        Me.ActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarMenuItem, Me.SeparadorEditarRegistros, Me.EditarRegistrosMenuItem, Me.ToolStripSeparator10, Me.ImprimirMenuItem, Me.ToolStripSeparator11, Me.CerrarPedidoMenuItem, Me.QuitarFechaDeCierreToolStripMenuItem, Me.ToolStripSeparator12, Me.ClonarActualMenuItem, Me.ToolStripSeparator13, Me.MarcarMenuItem, Me.GenerarListaDeElementosDesdeExcelMenuItem, Me.ToolStripSeparator14, Me.AnularActualMenuItem, Me.BorrarActualMenuItem, Me.ToolStripSeparator15, Me.VerFichaDeCalidadToolStripMenuItem, Me.TSM_CalidadVerDatos, Me.TSM_RegistrarFichasCalidad, Me.ToolStripSeparator24, Me.ReorganizarMenuItem, Me.ToolStripSeparator16, Me.ListaDeElementosToolStripMenuItem})
        Me.ActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ActualToolStripMenuItem.Name = "ActualToolStripMenuItem"
        Me.ActualToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.ActualToolStripMenuItem.Text = "Actual"
        '
        'EditarMenuItem
        '
        Me.EditarMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarMenuItem.Name = "EditarMenuItem"
        Me.EditarMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.EditarMenuItem.Text = "Editar"
        '
        'SeparadorEditarRegistros
        '
        Me.SeparadorEditarRegistros.Name = "SeparadorEditarRegistros"
        Me.SeparadorEditarRegistros.Size = New System.Drawing.Size(270, 6)
        '
        'EditarRegistrosMenuItem
        '
        Me.EditarRegistrosMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EdCabeceraMenuItem, Me.EdLineasMenuItem, Me.EdResumenMenuItem})
        Me.EditarRegistrosMenuItem.Name = "EditarRegistrosMenuItem"
        Me.EditarRegistrosMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.EditarRegistrosMenuItem.Text = "Editar registros"
        '
        'EdCabeceraMenuItem
        '
        Me.EdCabeceraMenuItem.Name = "EdCabeceraMenuItem"
        Me.EdCabeceraMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EdCabeceraMenuItem.Text = "Cabecera"
        '
        'EdLineasMenuItem
        '
        Me.EdLineasMenuItem.Name = "EdLineasMenuItem"
        Me.EdLineasMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EdLineasMenuItem.Text = "-Líneas"
        '
        'EdResumenMenuItem
        '
        Me.EdResumenMenuItem.Name = "EdResumenMenuItem"
        Me.EdResumenMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.EdResumenMenuItem.Text = "-Resumen"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(270, 6)
        '
        'ImprimirMenuItem
        '
        Me.ImprimirMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.ImprimirMenuItem.Text = "Imprimir"
        '
        'ToolStripSeparator11
        '
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(270, 6)
        '
        'CerrarPedidoMenuItem
        '
        Me.CerrarPedidoMenuItem.Name = "CerrarPedidoMenuItem"
        Me.CerrarPedidoMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.CerrarPedidoMenuItem.Text = "Cerrar pedido"
        '
        'QuitarFechaDeCierreToolStripMenuItem
        '
        Me.QuitarFechaDeCierreToolStripMenuItem.Name = "QuitarFechaDeCierreToolStripMenuItem"
        Me.QuitarFechaDeCierreToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.QuitarFechaDeCierreToolStripMenuItem.Text = "Quitar fecha de cierre"
        '
        'ToolStripSeparator12
        '
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(270, 6)
        '
        'ClonarActualMenuItem
        '
        Me.ClonarActualMenuItem.Name = "ClonarActualMenuItem"
        Me.ClonarActualMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.ClonarActualMenuItem.Text = "Clonar documento"
        '
        'ToolStripSeparator13
        '
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(270, 6)
        '
        'MarcarMenuItem
        '
        Me.MarcarMenuItem.Name = "MarcarMenuItem"
        Me.MarcarMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.MarcarMenuItem.Text = "Marcar"
        Me.MarcarMenuItem.Visible = False
        '
        'GenerarListaDeElementosDesdeExcelMenuItem
        '
        Me.GenerarListaDeElementosDesdeExcelMenuItem.Name = "GenerarListaDeElementosDesdeExcelMenuItem"
        Me.GenerarListaDeElementosDesdeExcelMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.GenerarListaDeElementosDesdeExcelMenuItem.Text = "Generar lista de elementos desde Excel"
        '
        'ToolStripSeparator14
        '
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripSeparator14.Size = New System.Drawing.Size(270, 6)
        '
        'AnularActualMenuItem
        '
        Me.AnularActualMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.AnularActualMenuItem.Name = "AnularActualMenuItem"
        Me.AnularActualMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.AnularActualMenuItem.Text = "Anular"
        '
        'BorrarActualMenuItem
        '
        Me.BorrarActualMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarActualMenuItem.Name = "BorrarActualMenuItem"
        Me.BorrarActualMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.BorrarActualMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(270, 6)
        '
        'VerFichaDeCalidadToolStripMenuItem
        '
        Me.VerFichaDeCalidadToolStripMenuItem.Name = "VerFichaDeCalidadToolStripMenuItem"
        Me.VerFichaDeCalidadToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.VerFichaDeCalidadToolStripMenuItem.Text = "Ver ficha básica de calidad"
        '
        'TSM_CalidadVerDatos
        '
        Me.TSM_CalidadVerDatos.Name = "TSM_CalidadVerDatos"
        Me.TSM_CalidadVerDatos.Size = New System.Drawing.Size(273, 22)
        Me.TSM_CalidadVerDatos.Text = "Ver fichas de calidad"
        '
        'TSM_RegistrarFichasCalidad
        '
        Me.TSM_RegistrarFichasCalidad.Name = "TSM_RegistrarFichasCalidad"
        Me.TSM_RegistrarFichasCalidad.Size = New System.Drawing.Size(273, 22)
        Me.TSM_RegistrarFichasCalidad.Text = "Registrar fichas de calidad"
        '
        'ToolStripSeparator24
        '
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator24.Size = New System.Drawing.Size(270, 6)
        '
        'ReorganizarMenuItem
        '
        Me.ReorganizarMenuItem.Name = "ReorganizarMenuItem"
        Me.ReorganizarMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.ReorganizarMenuItem.Text = "Reorganizar"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(270, 6)
        '
        'ListaDeElementosToolStripMenuItem
        '
        Me.ListaDeElementosToolStripMenuItem.Name = "ListaDeElementosToolStripMenuItem"
        Me.ListaDeElementosToolStripMenuItem.Size = New System.Drawing.Size(273, 22)
        Me.ListaDeElementosToolStripMenuItem.Text = "Lista de elementos"
        '
        'SelecciónToolStripMenuItem
        '
        Me.SelecciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConformarToolStripMenuItem, Me.ToolStripSeparator17, Me.AnularSeleccionMenuItem, Me.BorrarSeleccionMenuItem, Me.ToolStripSeparator22, Me.SeleccionImprimirMenu, Me.ToolStripSeparator18, Me.ExportarSeleccionMenuItem, Me.ToolStripSeparator19, Me.MeSelAsociarExpediente, Me.AsignarDepçositoOrigenToolStripMenuItem, Me.ToolStripSeparator23, Me.SelMarcarFacturadoMenu, Me.SelDesmarcarFacturadoMenu, Me.ToolStripSeparator20, Me.RecalcularToolStripMenuItem})
        Me.SelecciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SelecciónToolStripMenuItem.Name = "SelecciónToolStripMenuItem"
        Me.SelecciónToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me.SelecciónToolStripMenuItem.Text = "-Selección"
        '
        'ConformarToolStripMenuItem
        '
        Me.ConformarToolStripMenuItem.Name = "ConformarToolStripMenuItem"
        Me.ConformarToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ConformarToolStripMenuItem.Text = "Conformar"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator17.Size = New System.Drawing.Size(209, 6)
        '
        'AnularSeleccionMenuItem
        '
        Me.AnularSeleccionMenuItem.Image = My.Resources.Imagenes.Anular_16
        Me.AnularSeleccionMenuItem.Name = "AnularSeleccionMenuItem"
        Me.AnularSeleccionMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.AnularSeleccionMenuItem.Text = "Anular"
        '
        'BorrarSeleccionMenuItem
        '
        Me.BorrarSeleccionMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarSeleccionMenuItem.Name = "BorrarSeleccionMenuItem"
        Me.BorrarSeleccionMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.BorrarSeleccionMenuItem.Text = "Borrar"
        '
        'ToolStripSeparator22
        '
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripSeparator22.Size = New System.Drawing.Size(209, 6)
        '
        'SeleccionImprimirMenu
        '
        Me.SeleccionImprimirMenu.Name = "SeleccionImprimirMenu"
        Me.SeleccionImprimirMenu.Size = New System.Drawing.Size(212, 22)
        Me.SeleccionImprimirMenu.Text = "Imprimir"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(209, 6)
        '
        'ExportarSeleccionMenuItem
        '
        Me.ExportarSeleccionMenuItem.Name = "ExportarSeleccionMenuItem"
        Me.ExportarSeleccionMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.ExportarSeleccionMenuItem.Text = "Exportar"
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripSeparator19.Size = New System.Drawing.Size(209, 6)
        '
        'MeSelAsociarExpediente
        '
        Me.MeSelAsociarExpediente.Name = "MeSelAsociarExpediente"
        Me.MeSelAsociarExpediente.Size = New System.Drawing.Size(212, 22)
        Me.MeSelAsociarExpediente.Text = "Asociar a expediente"
        '
        'AsignarDepçositoOrigenToolStripMenuItem
        '
        Me.AsignarDepçositoOrigenToolStripMenuItem.Name = "AsignarDepçositoOrigenToolStripMenuItem"
        Me.AsignarDepçositoOrigenToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.AsignarDepçositoOrigenToolStripMenuItem.Text = "Asignar depósito origen"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(209, 6)
        '
        'SelMarcarFacturadoMenu
        '
        Me.SelMarcarFacturadoMenu.Name = "SelMarcarFacturadoMenu"
        Me.SelMarcarFacturadoMenu.Size = New System.Drawing.Size(212, 22)
        Me.SelMarcarFacturadoMenu.Text = "Marcar como facturado"
        '
        'SelDesmarcarFacturadoMenu
        '
        Me.SelDesmarcarFacturadoMenu.Name = "SelDesmarcarFacturadoMenu"
        Me.SelDesmarcarFacturadoMenu.Size = New System.Drawing.Size(212, 22)
        Me.SelDesmarcarFacturadoMenu.Text = "Quitar marca de facturado"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripSeparator20.Size = New System.Drawing.Size(209, 6)
        '
        'RecalcularToolStripMenuItem
        '
        Me.RecalcularToolStripMenuItem.Name = "RecalcularToolStripMenuItem"
        Me.RecalcularToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.RecalcularToolStripMenuItem.Text = "Recalcular"
        '
        'OpcionesToolStripMenuItem
        '
        Me.OpcionesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NuevaFacutraToolStripMenuItem, Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem, Me.ToolStripSeparator25})
        Me.OpcionesToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.OpcionesToolStripMenuItem.Name = "OpcionesToolStripMenuItem"
        Me.OpcionesToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.OpcionesToolStripMenuItem.Text = "-Varios"
        '
        'NuevaFacutraToolStripMenuItem
        '
        Me.NuevaFacutraToolStripMenuItem.Image = My.Resources.Imagenes.Factura_16
        Me.NuevaFacutraToolStripMenuItem.Name = "NuevaFacutraToolStripMenuItem"
        Me.NuevaFacutraToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.NuevaFacutraToolStripMenuItem.Text = "Nueva factura"
        '
        'ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem
        '
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Image = My.Resources.Imagenes.Salir_16
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Name = "ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem"
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Size = New System.Drawing.Size(352, 22)
        Me.ExportarAArchivoDeTextoelementosDelFiltroActualToolStripMenuItem.Text = "Exportar a archivo de texto (elementos del filtro actual)"
        '
        'ToolStripSeparator25
        '
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripSeparator25.Size = New System.Drawing.Size(349, 6)
        '
        'TS1
        '
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_Doc, Me.ToolStripSeparator2, Me.TSB_RehacerLista, Me.CoTipoLista, Me.TSB_Copiar, Me.ToolStripSeparator5, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Servir, Me.TSB_Imprimir, Me.TSB_ListaDetalle, Me.ToolStripSeparator3, Me.TSB_Cerrar})
        Me.TS1.Location = New System.Drawing.Point(0, 24)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(1030, 25)
        Me.TS1.TabIndex = 2
        Me.TS1.Text = "ToolStrip1"
        '
        'TSL_Doc
        '
        Me.TSL_Doc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.TSL_Doc.ForeColor = System.Drawing.Color.Maroon
        Me.TSL_Doc.Name = "TSL_Doc"
        Me.TSL_Doc.Size = New System.Drawing.Size(88, 22)
        Me.TSL_Doc.Text = "Documentos"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_RehacerLista
        '
        Me.TSB_RehacerLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_RehacerLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_RehacerLista.Name = "TSB_RehacerLista"
        Me.TSB_RehacerLista.Size = New System.Drawing.Size(112, 22)
        Me.TSB_RehacerLista.Text = "(F5) Rehacer lista"
        '
        'CoTipoLista
        '
        Me.CoTipoLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoLista.Name = "CoTipoLista"
        Me.CoTipoLista.Size = New System.Drawing.Size(75, 25)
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
        Me.TSB_Nuevo.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Nuevo.Text = "Nuevo"
        '
        'TSB_Editar
        '
        Me.TSB_Editar.Image = My.Resources.Imagenes.openHS
        Me.TSB_Editar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Editar.Name = "TSB_Editar"
        Me.TSB_Editar.Size = New System.Drawing.Size(55, 22)
        Me.TSB_Editar.Text = "Editar"
        '
        'TSB_Servir
        '
        Me.TSB_Servir.Image = My.Resources.Imagenes.EditInformationHS
        Me.TSB_Servir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Servir.Name = "TSB_Servir"
        Me.TSB_Servir.Size = New System.Drawing.Size(55, 22)
        Me.TSB_Servir.Text = "Servir"
        '
        'TSB_Imprimir
        '
        Me.TSB_Imprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImprimirToolStripMenuItem, Me.VistaPreviaMenuItem, Me.ToolStripSeparator4, Me.ImpresoraToolStripMenuItem})
        Me.TSB_Imprimir.Image = My.Resources.Imagenes.PrintHS
        Me.TSB_Imprimir.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Imprimir.Name = "TSB_Imprimir"
        Me.TSB_Imprimir.Size = New System.Drawing.Size(77, 22)
        Me.TSB_Imprimir.Text = "Imprimir"
        '
        'ImprimirToolStripMenuItem
        '
        Me.ImprimirToolStripMenuItem.Image = My.Resources.Imagenes.PrintHS
        Me.ImprimirToolStripMenuItem.Name = "ImprimirToolStripMenuItem"
        Me.ImprimirToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ImprimirToolStripMenuItem.Text = "Imprimir"
        '
        'VistaPreviaMenuItem
        '
        Me.VistaPreviaMenuItem.Image = My.Resources.Imagenes.PrintPreviewHS
        Me.VistaPreviaMenuItem.Name = "VistaPreviaMenuItem"
        Me.VistaPreviaMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.VistaPreviaMenuItem.Text = "Vista previa"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(138, 6)
        '
        'ImpresoraToolStripMenuItem
        '
        Me.ImpresoraToolStripMenuItem.Image = My.Resources.Imagenes.PrintSetupHS
        Me.ImpresoraToolStripMenuItem.Name = "ImpresoraToolStripMenuItem"
        Me.ImpresoraToolStripMenuItem.Size = New System.Drawing.Size(141, 22)
        Me.ImpresoraToolStripMenuItem.Text = "Impresora"
        '
        'TSB_ListaDetalle
        '
        Me.TSB_ListaDetalle.Image = My.Resources.Imagenes.Arbol_16
        Me.TSB_ListaDetalle.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_ListaDetalle.Name = "TSB_ListaDetalle"
        Me.TSB_ListaDetalle.Size = New System.Drawing.Size(116, 22)
        Me.TSB_ListaDetalle.Text = "Lista de elementos"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 744)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1030, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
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
        Me.SplitC.Panel1.Controls.Add(Me.TabC)
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.TabV)
        Me.SplitC.Panel2.Controls.Add(Me.StrGr)
        Me.SplitC.Size = New System.Drawing.Size(1030, 695)
        Me.SplitC.SplitterDistance = 221
        Me.SplitC.TabIndex = 4
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabFiltrosC)
        Me.TabC.Controls.Add(Me.TabFiltrosL)
        Me.TabC.Location = New System.Drawing.Point(3, 3)
        Me.TabC.Multiline = True
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(1024, 216)
        Me.TabC.TabIndex = 3
        '
        'TabFiltrosC
        '
        Me.TabFiltrosC.Controls.Add(Me.GrTotales)
        Me.TabFiltrosC.Controls.Add(Me.GrTercero)
        Me.TabFiltrosC.Controls.Add(Me.FrMarca)
        Me.TabFiltrosC.Controls.Add(Me.GrSituacion)
        Me.TabFiltrosC.Controls.Add(Me.GrFechaEntrega)
        Me.TabFiltrosC.Controls.Add(Me.GrPrincipal)
        Me.TabFiltrosC.Location = New System.Drawing.Point(4, 22)
        Me.TabFiltrosC.Name = "TabFiltrosC"
        Me.TabFiltrosC.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFiltrosC.Size = New System.Drawing.Size(1016, 190)
        Me.TabFiltrosC.TabIndex = 0
        Me.TabFiltrosC.Text = "Filtros de cabecera"
        Me.TabFiltrosC.UseVisualStyleBackColor = True
        '
        'GrTotales
        '
        Me.GrTotales.Controls.Add(Me.Label33)
        Me.GrTotales.Controls.Add(Me.Label34)
        Me.GrTotales.Controls.Add(Me.Label9)
        Me.GrTotales.Controls.Add(Me.Label11)
        Me.GrTotales.Controls.Add(Me.LKgTotal)
        Me.GrTotales.Controls.Add(Me.Label10)
        Me.GrTotales.Controls.Add(Me.LImporte)
        Me.GrTotales.Controls.Add(Me.l_l_4)
        Me.GrTotales.Controls.Add(Me.LIrpf)
        Me.GrTotales.Controls.Add(Me.LIva)
        Me.GrTotales.Controls.Add(Me.LBase)
        Me.GrTotales.Controls.Add(Me.l_l_1)
        Me.GrTotales.Controls.Add(Me.l_l_0)
        Me.GrTotales.Controls.Add(Me.l_l_6)
        Me.GrTotales.Location = New System.Drawing.Point(871, 6)
        Me.GrTotales.Name = "GrTotales"
        Me.GrTotales.Size = New System.Drawing.Size(138, 182)
        Me.GrTotales.TabIndex = 46
        Me.GrTotales.TabStop = False
        Me.GrTotales.Text = "Totales €"
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(41, 140)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(94, 19)
        Me.Label33.TabIndex = 61
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(4, 143)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(21, 13)
        Me.Label34.TabIndex = 62
        Me.Label34.Text = "Ud"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(41, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(94, 19)
        Me.Label9.TabIndex = 60
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 60)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(22, 13)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "RE"
        '
        'LKgTotal
        '
        Me.LKgTotal.BackColor = System.Drawing.SystemColors.Control
        Me.LKgTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LKgTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LKgTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LKgTotal.Location = New System.Drawing.Point(41, 159)
        Me.LKgTotal.Name = "LKgTotal"
        Me.LKgTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LKgTotal.Size = New System.Drawing.Size(94, 19)
        Me.LKgTotal.TabIndex = 55
        Me.LKgTotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(4, 162)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(20, 13)
        Me.Label10.TabIndex = 56
        Me.Label10.Text = "Kg"
        '
        'LImporte
        '
        Me.LImporte.BackColor = System.Drawing.SystemColors.Control
        Me.LImporte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImporte.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LImporte.Location = New System.Drawing.Point(41, 95)
        Me.LImporte.Name = "LImporte"
        Me.LImporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporte.Size = New System.Drawing.Size(94, 19)
        Me.LImporte.TabIndex = 53
        Me.LImporte.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_l_4
        '
        Me.l_l_4.AutoSize = True
        Me.l_l_4.BackColor = System.Drawing.Color.Transparent
        Me.l_l_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_4.Location = New System.Drawing.Point(6, 80)
        Me.l_l_4.Name = "l_l_4"
        Me.l_l_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_4.Size = New System.Drawing.Size(22, 13)
        Me.l_l_4.TabIndex = 58
        Me.l_l_4.Text = "Irpf"
        '
        'LIrpf
        '
        Me.LIrpf.BackColor = System.Drawing.SystemColors.Control
        Me.LIrpf.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIrpf.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIrpf.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LIrpf.Location = New System.Drawing.Point(41, 76)
        Me.LIrpf.Name = "LIrpf"
        Me.LIrpf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIrpf.Size = New System.Drawing.Size(94, 19)
        Me.LIrpf.TabIndex = 57
        Me.LIrpf.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LIva
        '
        Me.LIva.BackColor = System.Drawing.SystemColors.Control
        Me.LIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIva.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LIva.Location = New System.Drawing.Point(41, 38)
        Me.LIva.Name = "LIva"
        Me.LIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIva.Size = New System.Drawing.Size(94, 19)
        Me.LIva.TabIndex = 52
        Me.LIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LBase
        '
        Me.LBase.BackColor = System.Drawing.SystemColors.Control
        Me.LBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBase.Location = New System.Drawing.Point(41, 19)
        Me.LBase.Name = "LBase"
        Me.LBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBase.Size = New System.Drawing.Size(94, 19)
        Me.LBase.TabIndex = 56
        Me.LBase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_l_1
        '
        Me.l_l_1.AutoSize = True
        Me.l_l_1.BackColor = System.Drawing.Color.Transparent
        Me.l_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_1.Location = New System.Drawing.Point(4, 22)
        Me.l_l_1.Name = "l_l_1"
        Me.l_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_1.Size = New System.Drawing.Size(31, 13)
        Me.l_l_1.TabIndex = 55
        Me.l_l_1.Text = "Base"
        '
        'l_l_0
        '
        Me.l_l_0.AutoSize = True
        Me.l_l_0.BackColor = System.Drawing.Color.Transparent
        Me.l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_0.Location = New System.Drawing.Point(4, 98)
        Me.l_l_0.Name = "l_l_0"
        Me.l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_0.Size = New System.Drawing.Size(31, 13)
        Me.l_l_0.TabIndex = 54
        Me.l_l_0.Text = "Total"
        '
        'l_l_6
        '
        Me.l_l_6.AutoSize = True
        Me.l_l_6.BackColor = System.Drawing.Color.Transparent
        Me.l_l_6.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_6.Location = New System.Drawing.Point(6, 41)
        Me.l_l_6.Name = "l_l_6"
        Me.l_l_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_6.Size = New System.Drawing.Size(24, 13)
        Me.l_l_6.TabIndex = 51
        Me.l_l_6.Text = "IVA"
        '
        'GrTercero
        '
        Me.GrTercero.Controls.Add(Me.Label31)
        Me.GrTercero.Controls.Add(Me.Label30)
        Me.GrTercero.Controls.Add(Me.Label29)
        Me.GrTercero.Controls.Add(Me.Label28)
        Me.GrTercero.Controls.Add(Me.TCentroCoste)
        Me.GrTercero.Controls.Add(Me.BCentroCoste)
        Me.GrTercero.Controls.Add(Me.LCentroCoste)
        Me.GrTercero.Controls.Add(Me.BTercerosInternos)
        Me.GrTercero.Controls.Add(Me.TTercerosInternos)
        Me.GrTercero.Controls.Add(Me.TCentro)
        Me.GrTercero.Controls.Add(Me.BCentro)
        Me.GrTercero.Controls.Add(Me.TTercero)
        Me.GrTercero.Controls.Add(Me.BTercero)
        Me.GrTercero.Controls.Add(Me.BTipo)
        Me.GrTercero.Controls.Add(Me.TTipo)
        Me.GrTercero.Controls.Add(Me.l_l_8)
        Me.GrTercero.Controls.Add(Me.LTipo)
        Me.GrTercero.Controls.Add(Me.LLTercero)
        Me.GrTercero.Controls.Add(Me.l_l_2)
        Me.GrTercero.Controls.Add(Me.l_l_5)
        Me.GrTercero.Location = New System.Drawing.Point(585, 6)
        Me.GrTercero.Name = "GrTercero"
        Me.GrTercero.Size = New System.Drawing.Size(280, 133)
        Me.GrTercero.TabIndex = 1
        Me.GrTercero.TabStop = False
        Me.GrTercero.Text = "Tercero"
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label31.Location = New System.Drawing.Point(167, 103)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(108, 21)
        Me.Label31.TabIndex = 23
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label30.Location = New System.Drawing.Point(167, 82)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(108, 21)
        Me.Label30.TabIndex = 22
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label29.Location = New System.Drawing.Point(167, 61)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(108, 21)
        Me.Label29.TabIndex = 21
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label28.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label28.Location = New System.Drawing.Point(167, 40)
        Me.Label28.Name = "Label28"
        Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label28.Size = New System.Drawing.Size(108, 21)
        Me.Label28.TabIndex = 20
        '
        'TCentroCoste
        '
        Me.TCentroCoste.AcceptsReturn = True
        Me.TCentroCoste.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroCoste.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroCoste.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroCoste.Location = New System.Drawing.Point(69, 103)
        Me.TCentroCoste.MaxLength = 0
        Me.TCentroCoste.Name = "TCentroCoste"
        Me.TCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroCoste.Size = New System.Drawing.Size(65, 20)
        Me.TCentroCoste.TabIndex = 17
        '
        'BCentroCoste
        '
        Me.BCentroCoste.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroCoste.Location = New System.Drawing.Point(134, 102)
        Me.BCentroCoste.Name = "BCentroCoste"
        Me.BCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroCoste.Size = New System.Drawing.Size(33, 21)
        Me.BCentroCoste.TabIndex = 19
        Me.BCentroCoste.Text = "..."
        Me.BCentroCoste.UseVisualStyleBackColor = False
        '
        'LCentroCoste
        '
        Me.LCentroCoste.AutoSize = True
        Me.LCentroCoste.BackColor = System.Drawing.Color.Transparent
        Me.LCentroCoste.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCentroCoste.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCentroCoste.Location = New System.Drawing.Point(2, 107)
        Me.LCentroCoste.Name = "LCentroCoste"
        Me.LCentroCoste.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCentroCoste.Size = New System.Drawing.Size(67, 13)
        Me.LCentroCoste.TabIndex = 16
        Me.LCentroCoste.Text = "Centro coste"
        '
        'BTercerosInternos
        '
        Me.BTercerosInternos.BackColor = System.Drawing.SystemColors.Control
        Me.BTercerosInternos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercerosInternos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercerosInternos.Location = New System.Drawing.Point(134, 81)
        Me.BTercerosInternos.Name = "BTercerosInternos"
        Me.BTercerosInternos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercerosInternos.Size = New System.Drawing.Size(33, 21)
        Me.BTercerosInternos.TabIndex = 15
        Me.BTercerosInternos.Text = "..."
        Me.BTercerosInternos.UseVisualStyleBackColor = False
        '
        'TTercerosInternos
        '
        Me.TTercerosInternos.AcceptsReturn = True
        Me.TTercerosInternos.BackColor = System.Drawing.SystemColors.Window
        Me.TTercerosInternos.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercerosInternos.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercerosInternos.Location = New System.Drawing.Point(69, 82)
        Me.TTercerosInternos.MaxLength = 0
        Me.TTercerosInternos.Name = "TTercerosInternos"
        Me.TTercerosInternos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercerosInternos.Size = New System.Drawing.Size(65, 20)
        Me.TTercerosInternos.TabIndex = 14
        '
        'TCentro
        '
        Me.TCentro.AcceptsReturn = True
        Me.TCentro.BackColor = System.Drawing.SystemColors.Window
        Me.TCentro.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentro.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentro.Location = New System.Drawing.Point(69, 61)
        Me.TCentro.MaxLength = 0
        Me.TCentro.Name = "TCentro"
        Me.TCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentro.Size = New System.Drawing.Size(65, 20)
        Me.TCentro.TabIndex = 8
        Me.TCentro.Visible = False
        '
        'BCentro
        '
        Me.BCentro.BackColor = System.Drawing.SystemColors.Control
        Me.BCentro.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentro.Location = New System.Drawing.Point(134, 60)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentro.Size = New System.Drawing.Size(33, 21)
        Me.BCentro.TabIndex = 9
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = False
        Me.BCentro.Visible = False
        '
        'TTercero
        '
        Me.TTercero.AcceptsReturn = True
        Me.TTercero.BackColor = System.Drawing.SystemColors.Window
        Me.TTercero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTercero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTercero.Location = New System.Drawing.Point(69, 40)
        Me.TTercero.MaxLength = 0
        Me.TTercero.Name = "TTercero"
        Me.TTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTercero.Size = New System.Drawing.Size(65, 20)
        Me.TTercero.TabIndex = 5
        '
        'BTercero
        '
        Me.BTercero.BackColor = System.Drawing.SystemColors.Control
        Me.BTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTercero.Location = New System.Drawing.Point(134, 40)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTercero.Size = New System.Drawing.Size(33, 21)
        Me.BTercero.TabIndex = 6
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = False
        '
        'BTipo
        '
        Me.BTipo.BackColor = System.Drawing.SystemColors.Control
        Me.BTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTipo.Location = New System.Drawing.Point(134, 19)
        Me.BTipo.Name = "BTipo"
        Me.BTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTipo.Size = New System.Drawing.Size(33, 21)
        Me.BTipo.TabIndex = 2
        Me.BTipo.Text = "..."
        Me.BTipo.UseVisualStyleBackColor = False
        '
        'TTipo
        '
        Me.TTipo.AcceptsReturn = True
        Me.TTipo.BackColor = System.Drawing.SystemColors.Window
        Me.TTipo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTipo.Location = New System.Drawing.Point(69, 19)
        Me.TTipo.MaxLength = 0
        Me.TTipo.Name = "TTipo"
        Me.TTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTipo.Size = New System.Drawing.Size(65, 20)
        Me.TTipo.TabIndex = 1
        '
        'l_l_8
        '
        Me.l_l_8.AutoSize = True
        Me.l_l_8.BackColor = System.Drawing.Color.Transparent
        Me.l_l_8.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_8.Location = New System.Drawing.Point(2, 86)
        Me.l_l_8.Name = "l_l_8"
        Me.l_l_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_8.Size = New System.Drawing.Size(54, 13)
        Me.l_l_8.TabIndex = 13
        Me.l_l_8.Text = "T.internos"
        '
        'LTipo
        '
        Me.LTipo.BackColor = System.Drawing.Color.Transparent
        Me.LTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LTipo.Location = New System.Drawing.Point(167, 19)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipo.Size = New System.Drawing.Size(108, 21)
        Me.LTipo.TabIndex = 3
        '
        'LLTercero
        '
        Me.LLTercero.AutoSize = True
        Me.LLTercero.BackColor = System.Drawing.Color.Transparent
        Me.LLTercero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLTercero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLTercero.Location = New System.Drawing.Point(2, 44)
        Me.LLTercero.Name = "LLTercero"
        Me.LLTercero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLTercero.Size = New System.Drawing.Size(44, 13)
        Me.LLTercero.TabIndex = 4
        Me.LLTercero.Text = "Tercero"
        '
        'l_l_2
        '
        Me.l_l_2.AutoSize = True
        Me.l_l_2.BackColor = System.Drawing.Color.Transparent
        Me.l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_2.Location = New System.Drawing.Point(2, 64)
        Me.l_l_2.Name = "l_l_2"
        Me.l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_2.Size = New System.Drawing.Size(38, 13)
        Me.l_l_2.TabIndex = 7
        Me.l_l_2.Text = "Centro"
        Me.l_l_2.Visible = False
        '
        'l_l_5
        '
        Me.l_l_5.AutoSize = True
        Me.l_l_5.BackColor = System.Drawing.Color.Transparent
        Me.l_l_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.l_l_5.Location = New System.Drawing.Point(2, 23)
        Me.l_l_5.Name = "l_l_5"
        Me.l_l_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_5.Size = New System.Drawing.Size(28, 13)
        Me.l_l_5.TabIndex = 0
        Me.l_l_5.Text = "Tipo"
        '
        'FrMarca
        '
        Me.FrMarca.BackColor = System.Drawing.Color.Transparent
        Me.FrMarca.Controls.Add(Me.OMarca_2)
        Me.FrMarca.Controls.Add(Me.OMarca_1)
        Me.FrMarca.Controls.Add(Me.OMarca_0)
        Me.FrMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrMarca.Location = New System.Drawing.Point(585, 141)
        Me.FrMarca.Name = "FrMarca"
        Me.FrMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMarca.Size = New System.Drawing.Size(201, 43)
        Me.FrMarca.TabIndex = 43
        Me.FrMarca.TabStop = False
        Me.FrMarca.Visible = False
        '
        'OMarca_2
        '
        Me.OMarca_2.AutoSize = True
        Me.OMarca_2.BackColor = System.Drawing.Color.Transparent
        Me.OMarca_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OMarca_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OMarca_2.Location = New System.Drawing.Point(142, 13)
        Me.OMarca_2.Name = "OMarca_2"
        Me.OMarca_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OMarca_2.Size = New System.Drawing.Size(55, 17)
        Me.OMarca_2.TabIndex = 45
        Me.OMarca_2.TabStop = True
        Me.OMarca_2.Text = "Todos"
        Me.OMarca_2.UseVisualStyleBackColor = False
        '
        'OMarca_1
        '
        Me.OMarca_1.AutoSize = True
        Me.OMarca_1.BackColor = System.Drawing.Color.Transparent
        Me.OMarca_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OMarca_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OMarca_1.Location = New System.Drawing.Point(69, 13)
        Me.OMarca_1.Name = "OMarca_1"
        Me.OMarca_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OMarca_1.Size = New System.Drawing.Size(72, 17)
        Me.OMarca_1.TabIndex = 44
        Me.OMarca_1.TabStop = True
        Me.OMarca_1.Text = "Marcados"
        Me.OMarca_1.UseVisualStyleBackColor = False
        '
        'OMarca_0
        '
        Me.OMarca_0.AutoSize = True
        Me.OMarca_0.BackColor = System.Drawing.Color.Transparent
        Me.OMarca_0.Checked = True
        Me.OMarca_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OMarca_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OMarca_0.Location = New System.Drawing.Point(5, 13)
        Me.OMarca_0.Name = "OMarca_0"
        Me.OMarca_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OMarca_0.Size = New System.Drawing.Size(58, 17)
        Me.OMarca_0.TabIndex = 43
        Me.OMarca_0.TabStop = True
        Me.OMarca_0.Text = "Normal"
        Me.OMarca_0.UseVisualStyleBackColor = False
        '
        'GrSituacion
        '
        Me.GrSituacion.Controls.Add(Me.Label8)
        Me.GrSituacion.Controls.Add(Me.CoAnulacion)
        Me.GrSituacion.Controls.Add(Me.CoExportado)
        Me.GrSituacion.Controls.Add(Me.CoEstado)
        Me.GrSituacion.Controls.Add(Me.GrFacturacion)
        Me.GrSituacion.Controls.Add(Me.Label7)
        Me.GrSituacion.Controls.Add(Me.LEstado)
        Me.GrSituacion.Location = New System.Drawing.Point(405, 6)
        Me.GrSituacion.Name = "GrSituacion"
        Me.GrSituacion.Size = New System.Drawing.Size(174, 178)
        Me.GrSituacion.TabIndex = 6
        Me.GrSituacion.TabStop = False
        Me.GrSituacion.Text = "Situación"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(6, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 83
        Me.Label8.Text = "Anulación"
        '
        'CoAnulacion
        '
        Me.CoAnulacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoAnulacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoAnulacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAnulacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoAnulacion.Location = New System.Drawing.Point(74, 134)
        Me.CoAnulacion.Name = "CoAnulacion"
        Me.CoAnulacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoAnulacion.Size = New System.Drawing.Size(93, 21)
        Me.CoAnulacion.TabIndex = 82
        '
        'CoExportado
        '
        Me.CoExportado.BackColor = System.Drawing.SystemColors.Window
        Me.CoExportado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoExportado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoExportado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoExportado.Location = New System.Drawing.Point(74, 112)
        Me.CoExportado.Name = "CoExportado"
        Me.CoExportado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoExportado.Size = New System.Drawing.Size(93, 21)
        Me.CoExportado.TabIndex = 80
        '
        'CoEstado
        '
        Me.CoEstado.BackColor = System.Drawing.SystemColors.Window
        Me.CoEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEstado.Location = New System.Drawing.Point(74, 15)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEstado.Size = New System.Drawing.Size(93, 21)
        Me.CoEstado.TabIndex = 78
        '
        'GrFacturacion
        '
        Me.GrFacturacion.BackColor = System.Drawing.Color.Transparent
        Me.GrFacturacion.Controls.Add(Me.LFactura)
        Me.GrFacturacion.Controls.Add(Me.TFactura)
        Me.GrFacturacion.Controls.Add(Me.CoFacturacion)
        Me.GrFacturacion.Controls.Add(Me.Label6)
        Me.GrFacturacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GrFacturacion.Location = New System.Drawing.Point(8, 50)
        Me.GrFacturacion.Name = "GrFacturacion"
        Me.GrFacturacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrFacturacion.Size = New System.Drawing.Size(160, 55)
        Me.GrFacturacion.TabIndex = 79
        Me.GrFacturacion.TabStop = False
        Me.GrFacturacion.Visible = False
        '
        'LFactura
        '
        Me.LFactura.AutoSize = True
        Me.LFactura.BackColor = System.Drawing.Color.Transparent
        Me.LFactura.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFactura.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFactura.Location = New System.Drawing.Point(4, 34)
        Me.LFactura.Name = "LFactura"
        Me.LFactura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFactura.Size = New System.Drawing.Size(43, 13)
        Me.LFactura.TabIndex = 73
        Me.LFactura.Text = "Factura"
        Me.LFactura.Visible = False
        '
        'TFactura
        '
        Me.TFactura.AcceptsReturn = True
        Me.TFactura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TFactura.BackColor = System.Drawing.SystemColors.Window
        Me.TFactura.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFactura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFactura.Location = New System.Drawing.Point(67, 31)
        Me.TFactura.MaxLength = 0
        Me.TFactura.Name = "TFactura"
        Me.TFactura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFactura.Size = New System.Drawing.Size(87, 20)
        Me.TFactura.TabIndex = 71
        Me.TFactura.Visible = False
        '
        'CoFacturacion
        '
        Me.CoFacturacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoFacturacion.BackColor = System.Drawing.SystemColors.Window
        Me.CoFacturacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoFacturacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFacturacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoFacturacion.Location = New System.Drawing.Point(67, 9)
        Me.CoFacturacion.Name = "CoFacturacion"
        Me.CoFacturacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoFacturacion.Size = New System.Drawing.Size(87, 21)
        Me.CoFacturacion.TabIndex = 70
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 12)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(63, 13)
        Me.Label6.TabIndex = 72
        Me.Label6.Text = "Facturación"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(6, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(55, 13)
        Me.Label7.TabIndex = 81
        Me.Label7.Text = "Exportado"
        '
        'LEstado
        '
        Me.LEstado.AutoSize = True
        Me.LEstado.BackColor = System.Drawing.Color.Transparent
        Me.LEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEstado.Location = New System.Drawing.Point(6, 19)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEstado.Size = New System.Drawing.Size(40, 13)
        Me.LEstado.TabIndex = 77
        Me.LEstado.Text = "Estado"
        '
        'GrFechaEntrega
        '
        Me.GrFechaEntrega.Controls.Add(Me.StrGrFecha)
        Me.GrFechaEntrega.Location = New System.Drawing.Point(144, 6)
        Me.GrFechaEntrega.Name = "GrFechaEntrega"
        Me.GrFechaEntrega.Size = New System.Drawing.Size(255, 178)
        Me.GrFechaEntrega.TabIndex = 4
        Me.GrFechaEntrega.TabStop = False
        Me.GrFechaEntrega.Text = "Filtros por fechas"
        '
        'StrGrFecha
        '
        Me.StrGrFecha.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGrFecha.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrGrFecha.Location = New System.Drawing.Point(6, 16)
        Me.StrGrFecha.MostrarPanelInferior = False
        Me.StrGrFecha.MostrarPanelSuperior = False
        Me.StrGrFecha.Name = "StrGrFecha"
        Me.StrGrFecha.PieActualizacionAutomatica = False
        Me.StrGrFecha.Size = New System.Drawing.Size(243, 156)
        Me.StrGrFecha.TabIndex = 47
        '
        'GrPrincipal
        '
        Me.GrPrincipal.Controls.Add(Me.TReferencia)
        Me.GrPrincipal.Controls.Add(Me.Label32)
        Me.GrPrincipal.Controls.Add(Me.TId)
        Me.GrPrincipal.Controls.Add(Me.Label5)
        Me.GrPrincipal.Controls.Add(Me.TExpediente)
        Me.GrPrincipal.Controls.Add(Me.LExpedientes)
        Me.GrPrincipal.Controls.Add(Me.TNumero)
        Me.GrPrincipal.Controls.Add(Me.TSerie)
        Me.GrPrincipal.Controls.Add(Me.TEjercicio)
        Me.GrPrincipal.Controls.Add(Me.TDelegacion)
        Me.GrPrincipal.Controls.Add(Me.Label4)
        Me.GrPrincipal.Controls.Add(Me.Label2)
        Me.GrPrincipal.Controls.Add(Me.Label3)
        Me.GrPrincipal.Controls.Add(Me.Label1)
        Me.GrPrincipal.Location = New System.Drawing.Point(6, 6)
        Me.GrPrincipal.Name = "GrPrincipal"
        Me.GrPrincipal.Size = New System.Drawing.Size(132, 178)
        Me.GrPrincipal.TabIndex = 3
        Me.GrPrincipal.TabStop = False
        Me.GrPrincipal.Text = "Documento"
        '
        'TReferencia
        '
        Me.TReferencia.AcceptsReturn = True
        Me.TReferencia.BackColor = System.Drawing.SystemColors.Window
        Me.TReferencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TReferencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TReferencia.Location = New System.Drawing.Point(63, 134)
        Me.TReferencia.MaxLength = 0
        Me.TReferencia.Name = "TReferencia"
        Me.TReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TReferencia.Size = New System.Drawing.Size(63, 20)
        Me.TReferencia.TabIndex = 63
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(2, 137)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(59, 13)
        Me.Label32.TabIndex = 64
        Me.Label32.Text = "Referencia"
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.SystemColors.Window
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(63, 16)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(63, 20)
        Me.TId.TabIndex = 61
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(1, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(16, 13)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "Id"
        '
        'TExpediente
        '
        Me.TExpediente.AcceptsReturn = True
        Me.TExpediente.BackColor = System.Drawing.SystemColors.Window
        Me.TExpediente.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TExpediente.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TExpediente.Location = New System.Drawing.Point(63, 155)
        Me.TExpediente.MaxLength = 0
        Me.TExpediente.Name = "TExpediente"
        Me.TExpediente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TExpediente.Size = New System.Drawing.Size(63, 20)
        Me.TExpediente.TabIndex = 59
        Me.TExpediente.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LExpedientes
        '
        Me.LExpedientes.AutoSize = True
        Me.LExpedientes.BackColor = System.Drawing.Color.Transparent
        Me.LExpedientes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LExpedientes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LExpedientes.Location = New System.Drawing.Point(2, 159)
        Me.LExpedientes.Name = "LExpedientes"
        Me.LExpedientes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LExpedientes.Size = New System.Drawing.Size(60, 13)
        Me.LExpedientes.TabIndex = 60
        Me.LExpedientes.Text = "Expediente"
        '
        'TNumero
        '
        Me.TNumero.AcceptsReturn = True
        Me.TNumero.BackColor = System.Drawing.SystemColors.Window
        Me.TNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumero.Location = New System.Drawing.Point(63, 106)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(63, 20)
        Me.TNumero.TabIndex = 54
        '
        'TSerie
        '
        Me.TSerie.AcceptsReturn = True
        Me.TSerie.BackColor = System.Drawing.SystemColors.Window
        Me.TSerie.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerie.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerie.Location = New System.Drawing.Point(63, 85)
        Me.TSerie.MaxLength = 0
        Me.TSerie.Name = "TSerie"
        Me.TSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerie.Size = New System.Drawing.Size(63, 20)
        Me.TSerie.TabIndex = 53
        '
        'TEjercicio
        '
        Me.TEjercicio.AcceptsReturn = True
        Me.TEjercicio.BackColor = System.Drawing.SystemColors.Window
        Me.TEjercicio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TEjercicio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TEjercicio.Location = New System.Drawing.Point(63, 64)
        Me.TEjercicio.MaxLength = 0
        Me.TEjercicio.Name = "TEjercicio"
        Me.TEjercicio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TEjercicio.Size = New System.Drawing.Size(63, 20)
        Me.TEjercicio.TabIndex = 52
        '
        'TDelegacion
        '
        Me.TDelegacion.AcceptsReturn = True
        Me.TDelegacion.BackColor = System.Drawing.SystemColors.Window
        Me.TDelegacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDelegacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDelegacion.Location = New System.Drawing.Point(63, 43)
        Me.TDelegacion.MaxLength = 0
        Me.TDelegacion.Name = "TDelegacion"
        Me.TDelegacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDelegacion.Size = New System.Drawing.Size(63, 20)
        Me.TDelegacion.TabIndex = 50
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(2, 109)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(44, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Número"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(2, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Serie"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(2, 67)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 55
        Me.Label3.Text = "Ejercicio"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(2, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 51
        Me.Label1.Text = "Delegación"
        '
        'TabFiltrosL
        '
        Me.TabFiltrosL.Controls.Add(Me.GroupBox2)
        Me.TabFiltrosL.Controls.Add(Me.GroupBox1)
        Me.TabFiltrosL.Location = New System.Drawing.Point(4, 22)
        Me.TabFiltrosL.Name = "TabFiltrosL"
        Me.TabFiltrosL.Size = New System.Drawing.Size(1016, 190)
        Me.TabFiltrosL.TabIndex = 1
        Me.TabFiltrosL.Text = "Filtros de línea"
        Me.TabFiltrosL.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Controls.Add(Me.TextBox6)
        Me.GroupBox2.Controls.Add(Me.Button4)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Location = New System.Drawing.Point(581, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(416, 184)
        Me.GroupBox2.TabIndex = 29
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Filtros del artículo"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(6, 22)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(39, 13)
        Me.Label17.TabIndex = 4
        Me.Label17.Text = "Familia"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(6, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(28, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Tipo"
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button6.Location = New System.Drawing.Point(148, 18)
        Me.Button6.Name = "Button6"
        Me.Button6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button6.Size = New System.Drawing.Size(33, 21)
        Me.Button6.TabIndex = 6
        Me.Button6.Text = "..."
        Me.Button6.UseVisualStyleBackColor = False
        '
        'TextBox6
        '
        Me.TextBox6.AcceptsReturn = True
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox6.Location = New System.Drawing.Point(51, 18)
        Me.TextBox6.MaxLength = 0
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox6.Size = New System.Drawing.Size(96, 20)
        Me.TextBox6.TabIndex = 5
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button4.Location = New System.Drawing.Point(148, 39)
        Me.Button4.Name = "Button4"
        Me.Button4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button4.Size = New System.Drawing.Size(33, 21)
        Me.Button4.TabIndex = 12
        Me.Button4.Text = "..."
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label20.Location = New System.Drawing.Point(182, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(228, 21)
        Me.Label20.TabIndex = 23
        '
        'TextBox4
        '
        Me.TextBox4.AcceptsReturn = True
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox4.Location = New System.Drawing.Point(51, 39)
        Me.TextBox4.MaxLength = 0
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox4.Size = New System.Drawing.Size(96, 20)
        Me.TextBox4.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(182, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(228, 21)
        Me.Label18.TabIndex = 22
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox4)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(570, 184)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos de la línea y del artículo"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TextBox11)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.TextBox12)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Location = New System.Drawing.Point(281, 88)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(122, 75)
        Me.GroupBox5.TabIndex = 31
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Importe €"
        '
        'TextBox11
        '
        Me.TextBox11.AcceptsReturn = True
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox11.Location = New System.Drawing.Point(48, 19)
        Me.TextBox11.MaxLength = 0
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox11.Size = New System.Drawing.Size(65, 20)
        Me.TextBox11.TabIndex = 26
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(6, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(38, 13)
        Me.Label26.TabIndex = 25
        Me.Label26.Text = "Desde"
        '
        'TextBox12
        '
        Me.TextBox12.AcceptsReturn = True
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox12.Location = New System.Drawing.Point(48, 40)
        Me.TextBox12.MaxLength = 0
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox12.Size = New System.Drawing.Size(65, 20)
        Me.TextBox12.TabIndex = 28
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(6, 43)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(35, 13)
        Me.Label27.TabIndex = 27
        Me.Label27.Text = "Hasta"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TextBox9)
        Me.GroupBox4.Controls.Add(Me.Label24)
        Me.GroupBox4.Controls.Add(Me.TextBox10)
        Me.GroupBox4.Controls.Add(Me.Label25)
        Me.GroupBox4.Location = New System.Drawing.Point(21, 88)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(126, 75)
        Me.GroupBox4.TabIndex = 30
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Cantidad"
        '
        'TextBox9
        '
        Me.TextBox9.AcceptsReturn = True
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox9.Location = New System.Drawing.Point(48, 19)
        Me.TextBox9.MaxLength = 0
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox9.Size = New System.Drawing.Size(65, 20)
        Me.TextBox9.TabIndex = 26
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(6, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(38, 13)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "Desde"
        '
        'TextBox10
        '
        Me.TextBox10.AcceptsReturn = True
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox10.Location = New System.Drawing.Point(48, 40)
        Me.TextBox10.MaxLength = 0
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox10.Size = New System.Drawing.Size(65, 20)
        Me.TextBox10.TabIndex = 28
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(6, 43)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(35, 13)
        Me.Label25.TabIndex = 27
        Me.Label25.Text = "Hasta"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.TextBox8)
        Me.GroupBox3.Controls.Add(Me.Label22)
        Me.GroupBox3.Location = New System.Drawing.Point(153, 88)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(122, 75)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Precio €"
        '
        'TextBox5
        '
        Me.TextBox5.AcceptsReturn = True
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox5.Location = New System.Drawing.Point(48, 19)
        Me.TextBox5.MaxLength = 0
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox5.Size = New System.Drawing.Size(65, 20)
        Me.TextBox5.TabIndex = 26
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(6, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(38, 13)
        Me.Label23.TabIndex = 25
        Me.Label23.Text = "Desde"
        '
        'TextBox8
        '
        Me.TextBox8.AcceptsReturn = True
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox8.Location = New System.Drawing.Point(48, 40)
        Me.TextBox8.MaxLength = 0
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox8.Size = New System.Drawing.Size(65, 20)
        Me.TextBox8.TabIndex = 28
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(6, 43)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(35, 13)
        Me.Label22.TabIndex = 27
        Me.Label22.Text = "Hasta"
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label21.Location = New System.Drawing.Point(280, 40)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(280, 21)
        Me.Label21.TabIndex = 24
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox1.Location = New System.Drawing.Point(69, 61)
        Me.TextBox1.MaxLength = 0
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox1.Size = New System.Drawing.Size(65, 20)
        Me.TextBox1.TabIndex = 17
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button1.Location = New System.Drawing.Point(134, 61)
        Me.Button1.Name = "Button1"
        Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button1.Size = New System.Drawing.Size(33, 21)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "..."
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(2, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Centro coste"
        '
        'TextBox2
        '
        Me.TextBox2.AcceptsReturn = True
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox2.Location = New System.Drawing.Point(198, 61)
        Me.TextBox2.MaxLength = 0
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox2.Size = New System.Drawing.Size(42, 20)
        Me.TextBox2.TabIndex = 21
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(241, 60)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(33, 21)
        Me.Button2.TabIndex = 0
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button3.Location = New System.Drawing.Point(241, 40)
        Me.Button3.Name = "Button3"
        Me.Button3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button3.Size = New System.Drawing.Size(33, 21)
        Me.Button3.TabIndex = 15
        Me.Button3.Text = "..."
        Me.Button3.UseVisualStyleBackColor = False
        '
        'TextBox3
        '
        Me.TextBox3.AcceptsReturn = True
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox3.Location = New System.Drawing.Point(69, 40)
        Me.TextBox3.MaxLength = 0
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox3.Size = New System.Drawing.Size(171, 20)
        Me.TextBox3.TabIndex = 14
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.SystemColors.Control
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button7.Location = New System.Drawing.Point(241, 18)
        Me.Button7.Name = "Button7"
        Me.Button7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button7.Size = New System.Drawing.Size(33, 21)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "..."
        Me.Button7.UseVisualStyleBackColor = False
        '
        'TextBox7
        '
        Me.TextBox7.AcceptsReturn = True
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox7.Location = New System.Drawing.Point(69, 19)
        Me.TextBox7.MaxLength = 0
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox7.Size = New System.Drawing.Size(171, 20)
        Me.TextBox7.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(174, 64)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(21, 13)
        Me.Label13.TabIndex = 20
        Me.Label13.Text = "Ud"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(2, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(43, 13)
        Me.Label14.TabIndex = 13
        Me.Label14.Text = "Cod.iva"
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label16.Location = New System.Drawing.Point(280, 19)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(280, 21)
        Me.Label16.TabIndex = 3
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(2, 23)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(44, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Artículo"
        '
        'TabV
        '
        Me.TabV.Location = New System.Drawing.Point(25, 27)
        Me.TabV.Name = "TabV"
        Me.TabV.SelectedIndex = 0
        Me.TabV.Size = New System.Drawing.Size(547, 188)
        Me.TabV.TabIndex = 47
        Me.TabV.Visible = False
        '
        'StrGr
        '
        Me.StrGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.StrGr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrGr.Location = New System.Drawing.Point(0, 0)
        Me.StrGr.MostrarPanelInferior = True
        Me.StrGr.MostrarPanelSuperior = False
        Me.StrGr.Name = "StrGr"
        Me.StrGr.PieActualizacionAutomatica = False
        Me.StrGr.Size = New System.Drawing.Size(1030, 470)
        Me.StrGr.TabIndex = 0
        '
        'FDocs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1030, 766)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TS1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Name = "FDocs"
        Me.Text = "Lista de documentos"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.SplitC.Panel1.ResumeLayout(False)
        Me.SplitC.Panel2.ResumeLayout(False)
        Me.SplitC.ResumeLayout(False)
        Me.TabC.ResumeLayout(False)
        Me.TabFiltrosC.ResumeLayout(False)
        Me.GrTotales.ResumeLayout(False)
        Me.GrTotales.PerformLayout()
        Me.GrTercero.ResumeLayout(False)
        Me.GrTercero.PerformLayout()
        Me.FrMarca.ResumeLayout(False)
        Me.FrMarca.PerformLayout()
        Me.GrSituacion.ResumeLayout(False)
        Me.GrSituacion.PerformLayout()
        Me.GrFacturacion.ResumeLayout(False)
        Me.GrFacturacion.PerformLayout()
        Me.GrFechaEntrega.ResumeLayout(False)
        Me.GrPrincipal.ResumeLayout(False)
        Me.GrPrincipal.PerformLayout()
        Me.TabFiltrosL.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
