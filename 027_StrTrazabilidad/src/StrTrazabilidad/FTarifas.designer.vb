Namespace StrTrazabilidad
Partial Class FTarifas
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTarifas))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarTarifasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImprimirMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContratosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TarifaActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListadoDeTarifaVigenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.HistóricoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistóricoEnTablaDeBackupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CompararConOtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncrementosDeTarifasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.RecalcularTarifasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.LimpiarTablaDeTarifasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarTarifaActualSobreOtraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM_Ayuda = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabTarifas = New System.Windows.Forms.TabPage()
        Me.GridTarifas = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_TarifasLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_TarifasCopìar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_TarifasNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_TarifasEditar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_VerPrecios = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_TarifasBorrar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_TarifaCerrar = New System.Windows.Forms.ToolStripButton()
        Me.TabLineas = New System.Windows.Forms.TabPage()
        Me.DataGr = New StrControles.StrGrid()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TSB_PreciosLista = New System.Windows.Forms.ToolStripButton()
        Me.TSB_PreciosCopiar = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSB_VerFechaAlta = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_VerFechaBaja = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_VerUsuario = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_VerOrden = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_VerOrdenImpr = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_VerOperacion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_PreciosNuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_PreciosEditar = New System.Windows.Forms.ToolStripSplitButton()
        Me.EditarPreciosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarOrdenImprMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarOperacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.EditarRegistroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSB_GrabarCambios = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Seleccion = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSB_PreciosBorrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_PreciosQuitarFechaBaja = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_PreciosCerrar = New System.Windows.Forms.ToolStripButton()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.BContrato = New System.Windows.Forms.Button()
        Me.TContrato = New System.Windows.Forms.TextBox()
        Me.LContrato = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GrFiltros = New System.Windows.Forms.GroupBox()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.FrTipo = New System.Windows.Forms.GroupBox()
        Me.OTipo_2 = New System.Windows.Forms.RadioButton()
        Me.OTipo_1 = New System.Windows.Forms.RadioButton()
        Me.OTipo_0 = New System.Windows.Forms.RadioButton()
        Me.FrTipoTarifa = New System.Windows.Forms.GroupBox()
        Me.OTipoCV_0 = New System.Windows.Forms.RadioButton()
        Me.OTipoCV_2 = New System.Windows.Forms.RadioButton()
        Me.OTipoCV_1 = New System.Windows.Forms.RadioButton()
        Me.ChOcultarOp = New System.Windows.Forms.CheckBox()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.LEstado = New System.Windows.Forms.Label()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BTarifaBase = New System.Windows.Forms.Button()
        Me.BTarifa = New System.Windows.Forms.Button()
        Me.TTarifa = New System.Windows.Forms.TextBox()
        Me.LDtoBase = New System.Windows.Forms.Label()
        Me.LDivisa = New System.Windows.Forms.Label()
        Me.LTarifa = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip()
        Me.RastrearPrecioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuStrip1.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabTarifas.SuspendLayout()
        CType(Me.GridTarifas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.TabLineas.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.GrFiltros.SuspendLayout()
        Me.FrTipo.SuspendLayout()
        Me.FrTipoTarifa.SuspendLayout()
        Me.SuspendLayout()
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListaToolStripMenuItem, Me.ImprimirMenuItem, Me.ContratosMenuItem, Me.TarifaActualMenuItem, Me.OperacionesMenuItem, Me.TSM_Ayuda})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        'ListaToolStripMenuItem
        Me.ListaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaMenuItem, Me.CopiarListaMenuItem, Me.ToolStripSeparator4, Me.CerrarTarifasToolStripMenuItem})
        Me.ListaToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListaToolStripMenuItem.Name = "ListaToolStripMenuItem"
        Me.ListaToolStripMenuItem.Size = New System.Drawing.Size(43, 20)
        Me.ListaToolStripMenuItem.Text = "Lista"
        'RehacerListaMenuItem
        Me.RehacerListaMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaMenuItem.Name = "RehacerListaMenuItem"
        Me.RehacerListaMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RehacerListaMenuItem.Text = "Rehacer lista"
        'CopiarListaMenuItem
        Me.CopiarListaMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaMenuItem.Name = "CopiarListaMenuItem"
        Me.CopiarListaMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CopiarListaMenuItem.Text = "Copiar lista"
        'ToolStripSeparator4
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(148, 6)
        'CerrarTarifasToolStripMenuItem
        Me.CerrarTarifasToolStripMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarTarifasToolStripMenuItem.Name = "CerrarTarifasToolStripMenuItem"
        Me.CerrarTarifasToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CerrarTarifasToolStripMenuItem.Text = "Cerrar pantalla"
        'ImprimirMenuItem
        Me.ImprimirMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ImprimirMenuItem.Name = "ImprimirMenuItem"
        Me.ImprimirMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ImprimirMenuItem.Text = "Imprimir"
        'ContratosMenuItem
        Me.ContratosMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ContratosMenuItem.Name = "ContratosMenuItem"
        Me.ContratosMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ContratosMenuItem.Text = "Contratos"
        'TarifaActualMenuItem
        Me.TarifaActualMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoDeTarifaVigenteToolStripMenuItem, Me.ToolStripSeparator9, Me.HistóricoToolStripMenuItem, Me.HistóricoEnTablaDeBackupToolStripMenuItem, Me.ToolStripSeparator10, Me.CompararConOtrasToolStripMenuItem, Me.ToolStripSeparator13, Me.RastrearPrecioMenuItem})
        Me.TarifaActualMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.TarifaActualMenuItem.Name = "TarifaActualMenuItem"
        Me.TarifaActualMenuItem.Size = New System.Drawing.Size(83, 20)
        Me.TarifaActualMenuItem.Text = "Tarifa actual"
        'ListadoDeTarifaVigenteToolStripMenuItem
        Me.ListadoDeTarifaVigenteToolStripMenuItem.Name = "ListadoDeTarifaVigenteToolStripMenuItem"
        Me.ListadoDeTarifaVigenteToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.ListadoDeTarifaVigenteToolStripMenuItem.Text = "Listado de precios vigentes"
        'ToolStripSeparator9
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(227, 6)
        'HistóricoToolStripMenuItem
        Me.HistóricoToolStripMenuItem.Name = "HistóricoToolStripMenuItem"
        Me.HistóricoToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.HistóricoToolStripMenuItem.Text = "Histórico"
        'HistóricoEnTablaDeBackupToolStripMenuItem
        Me.HistóricoEnTablaDeBackupToolStripMenuItem.Name = "HistóricoEnTablaDeBackupToolStripMenuItem"
        Me.HistóricoEnTablaDeBackupToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.HistóricoEnTablaDeBackupToolStripMenuItem.Text = "Histórico en tabla de back-up"
        'ToolStripSeparator10
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(227, 6)
        'CompararConOtrasToolStripMenuItem
        Me.CompararConOtrasToolStripMenuItem.Name = "CompararConOtrasToolStripMenuItem"
        Me.CompararConOtrasToolStripMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.CompararConOtrasToolStripMenuItem.Text = "Comparar con otras"
        'OperacionesMenuItem
        Me.OperacionesMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncrementosDeTarifasToolStripMenuItem, Me.ToolStripSeparator1, Me.RecalcularTarifasMenuItem, Me.ToolStripSeparator8, Me.LimpiarTablaDeTarifasMenuItem, Me.CopiarTarifaActualSobreOtraToolStripMenuItem})
        Me.OperacionesMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.OperacionesMenuItem.Name = "OperacionesMenuItem"
        Me.OperacionesMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.OperacionesMenuItem.Text = "Operaciones"
        'IncrementosDeTarifasToolStripMenuItem
        Me.IncrementosDeTarifasToolStripMenuItem.Name = "IncrementosDeTarifasToolStripMenuItem"
        Me.IncrementosDeTarifasToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.IncrementosDeTarifasToolStripMenuItem.Text = "Incrementos de tarifas"
        'ToolStripSeparator1
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(250, 6)
        'RecalcularTarifasMenuItem
        Me.RecalcularTarifasMenuItem.Name = "RecalcularTarifasMenuItem"
        Me.RecalcularTarifasMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.RecalcularTarifasMenuItem.Text = "Recalcular tarifas con operaciones"
        'ToolStripSeparator8
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(250, 6)
        'LimpiarTablaDeTarifasMenuItem
        Me.LimpiarTablaDeTarifasMenuItem.Name = "LimpiarTablaDeTarifasMenuItem"
        Me.LimpiarTablaDeTarifasMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.LimpiarTablaDeTarifasMenuItem.Text = "Limpiar tabla de tarifas (Back-up)"
        'CopiarTarifaActualSobreOtraToolStripMenuItem
        Me.CopiarTarifaActualSobreOtraToolStripMenuItem.Name = "CopiarTarifaActualSobreOtraToolStripMenuItem"
        Me.CopiarTarifaActualSobreOtraToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.CopiarTarifaActualSobreOtraToolStripMenuItem.Text = "Copiar tarifa actual sobre otra"
        'TSM_Ayuda
        Me.TSM_Ayuda.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.TSM_Ayuda.Name = "TSM_Ayuda"
        Me.TSM_Ayuda.Size = New System.Drawing.Size(24, 20)
        Me.TSM_Ayuda.Text = "?"
        'TabC
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabTarifas)
        Me.TabC.Controls.Add(Me.TabLineas)
        Me.TabC.Location = New System.Drawing.Point(3, 27)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(789, 538)
        Me.TabC.TabIndex = 1
        'TabTarifas
        Me.TabTarifas.Controls.Add(Me.GridTarifas)
        Me.TabTarifas.Controls.Add(Me.ToolStrip1)
        Me.TabTarifas.Location = New System.Drawing.Point(4, 22)
        Me.TabTarifas.Name = "TabTarifas"
        Me.TabTarifas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTarifas.Size = New System.Drawing.Size(781, 512)
        Me.TabTarifas.TabIndex = 0
        Me.TabTarifas.Text = "Tarifas"
        Me.TabTarifas.UseVisualStyleBackColor = True
        'GridTarifas
        Me.GridTarifas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTarifas.Location = New System.Drawing.Point(3, 28)
        Me.GridTarifas.MainView = Me.GridView2
        Me.GridTarifas.Name = "GridTarifas"
        Me.GridTarifas.Size = New System.Drawing.Size(775, 481)
        Me.GridTarifas.TabIndex = 50
        Me.GridTarifas.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        'GridView2
        Me.GridView2.GridControl = Me.GridTarifas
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
        'ToolStrip1
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_TarifasLista, Me.TSB_TarifasCopìar, Me.ToolStripSeparator2, Me.TSB_TarifasNuevo, Me.TSB_TarifasEditar, Me.TSB_VerPrecios, Me.ToolStripSeparator12, Me.TSB_TarifasBorrar, Me.ToolStripSeparator3, Me.TSB_TarifaCerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(775, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        'TSB_TarifasLista
        Me.TSB_TarifasLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_TarifasLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TarifasLista.Name = "TSB_TarifasLista"
        Me.TSB_TarifasLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_TarifasLista.Text = "(F5) Rehacer lista"
        'TSB_TarifasCopìar
        Me.TSB_TarifasCopìar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_TarifasCopìar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TarifasCopìar.Name = "TSB_TarifasCopìar"
        Me.TSB_TarifasCopìar.Size = New System.Drawing.Size(86, 22)
        Me.TSB_TarifasCopìar.Text = "Copiar lista"
        'ToolStripSeparator2
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        'TSB_TarifasNuevo
        Me.TSB_TarifasNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_TarifasNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TarifasNuevo.Name = "TSB_TarifasNuevo"
        Me.TSB_TarifasNuevo.Size = New System.Drawing.Size(91, 22)
        Me.TSB_TarifasNuevo.Text = "Nueva tarifa"
        'TSB_TarifasEditar
        Me.TSB_TarifasEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_TarifasEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TarifasEditar.Name = "TSB_TarifasEditar"
        Me.TSB_TarifasEditar.Size = New System.Drawing.Size(87, 22)
        Me.TSB_TarifasEditar.Text = "Editar tarifa"
        'TSB_VerPrecios
        Me.TSB_VerPrecios.Image = My.Resources.Imagenes.Coste
        Me.TSB_VerPrecios.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_VerPrecios.Name = "TSB_VerPrecios"
        Me.TSB_VerPrecios.Size = New System.Drawing.Size(84, 22)
        Me.TSB_VerPrecios.Text = "Ver precios"
        'ToolStripSeparator12
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.ToolStripSeparator12.Size = New System.Drawing.Size(6, 25)
        'TSB_TarifasBorrar
        Me.TSB_TarifasBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_TarifasBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TarifasBorrar.Name = "TSB_TarifasBorrar"
        Me.TSB_TarifasBorrar.Size = New System.Drawing.Size(89, 22)
        Me.TSB_TarifasBorrar.Text = "Borrar tarifa"
        'ToolStripSeparator3
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        'TSB_TarifaCerrar
        Me.TSB_TarifaCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_TarifaCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_TarifaCerrar.Name = "TSB_TarifaCerrar"
        Me.TSB_TarifaCerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_TarifaCerrar.Text = "Cerrar"
        'TabLineas
        Me.TabLineas.Controls.Add(Me.DataGr)
        Me.TabLineas.Controls.Add(Me.ToolStrip2)
        Me.TabLineas.Controls.Add(Me.GrDatos)
        Me.TabLineas.Controls.Add(Me.GrFiltros)
        Me.TabLineas.Location = New System.Drawing.Point(4, 22)
        Me.TabLineas.Name = "TabLineas"
        Me.TabLineas.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLineas.Size = New System.Drawing.Size(781, 512)
        Me.TabLineas.TabIndex = 1
        Me.TabLineas.Text = "Precios de tarifas"
        Me.TabLineas.UseVisualStyleBackColor = True
        'DataGr
        Me.DataGr.AlPulsarEnterDesplazarCursorHaciaAbajo = False
        Me.DataGr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGr.Location = New System.Drawing.Point(3, 169)
        Me.DataGr.MostrarPanelInferior = False
        Me.DataGr.MostrarPanelSuperior = False
        Me.DataGr.Name = "DataGr"
        Me.DataGr.PieActualizacionAutomatica = False
        Me.DataGr.Size = New System.Drawing.Size(775, 336)
        Me.DataGr.TabIndex = 4
        'ToolStrip2
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_PreciosLista, Me.TSB_PreciosCopiar, Me.ToolStripSplitButton1, Me.ToolStripSeparator5, Me.TSB_PreciosNuevo, Me.TSB_PreciosEditar, Me.TSB_GrabarCambios, Me.ToolStripSeparator6, Me.TSB_Seleccion, Me.ToolStripSeparator7, Me.TSB_PreciosCerrar})
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 141)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(775, 25)
        Me.ToolStrip2.TabIndex = 1
        Me.ToolStrip2.Text = "ToolStrip2"
        'TSB_PreciosLista
        Me.TSB_PreciosLista.Image = My.Resources.Imagenes.RehacerLista_16
        Me.TSB_PreciosLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PreciosLista.Name = "TSB_PreciosLista"
        Me.TSB_PreciosLista.Size = New System.Drawing.Size(116, 22)
        Me.TSB_PreciosLista.Text = "(F5) Rehacer lista"
        'TSB_PreciosCopiar
        Me.TSB_PreciosCopiar.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_PreciosCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.TSB_PreciosCopiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PreciosCopiar.Name = "TSB_PreciosCopiar"
        Me.TSB_PreciosCopiar.Size = New System.Drawing.Size(23, 22)
        Me.TSB_PreciosCopiar.Text = "Copiar lista"
        'ToolStripSplitButton1
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_VerFechaAlta, Me.TSB_VerFechaBaja, Me.TSB_VerUsuario, Me.TSB_VerOrden, Me.TSB_VerOrdenImpr, Me.TSB_VerOperacion})
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(39, 22)
        Me.ToolStripSplitButton1.Text = "Ver"
        'TSB_VerFechaAlta
        Me.TSB_VerFechaAlta.Checked = True
        Me.TSB_VerFechaAlta.CheckOnClick = True
        Me.TSB_VerFechaAlta.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSB_VerFechaAlta.Name = "TSB_VerFechaAlta"
        Me.TSB_VerFechaAlta.Size = New System.Drawing.Size(219, 22)
        Me.TSB_VerFechaAlta.Text = "Fecha de alta"
        'TSB_VerFechaBaja
        Me.TSB_VerFechaBaja.CheckOnClick = True
        Me.TSB_VerFechaBaja.Name = "TSB_VerFechaBaja"
        Me.TSB_VerFechaBaja.Size = New System.Drawing.Size(219, 22)
        Me.TSB_VerFechaBaja.Text = "Fecha de baja"
        'TSB_VerUsuario
        Me.TSB_VerUsuario.CheckOnClick = True
        Me.TSB_VerUsuario.Name = "TSB_VerUsuario"
        Me.TSB_VerUsuario.Size = New System.Drawing.Size(219, 22)
        Me.TSB_VerUsuario.Text = "Usuario y fecha de creación"
        'TSB_VerOrden
        Me.TSB_VerOrden.CheckOnClick = True
        Me.TSB_VerOrden.Name = "TSB_VerOrden"
        Me.TSB_VerOrden.Size = New System.Drawing.Size(219, 22)
        Me.TSB_VerOrden.Text = "Orden de creación"
        'TSB_VerOrdenImpr
        Me.TSB_VerOrdenImpr.CheckOnClick = True
        Me.TSB_VerOrdenImpr.Name = "TSB_VerOrdenImpr"
        Me.TSB_VerOrdenImpr.Size = New System.Drawing.Size(219, 22)
        Me.TSB_VerOrdenImpr.Text = "Orden de impresión"
        'TSB_VerOperacion
        Me.TSB_VerOperacion.CheckOnClick = True
        Me.TSB_VerOperacion.Name = "TSB_VerOperacion"
        Me.TSB_VerOperacion.Size = New System.Drawing.Size(219, 22)
        Me.TSB_VerOperacion.Text = "Operación"
        'ToolStripSeparator5
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        'TSB_PreciosNuevo
        Me.TSB_PreciosNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.TSB_PreciosNuevo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PreciosNuevo.Name = "TSB_PreciosNuevo"
        Me.TSB_PreciosNuevo.Size = New System.Drawing.Size(62, 22)
        Me.TSB_PreciosNuevo.Text = "Nuevo"
        'TSB_PreciosEditar
        Me.TSB_PreciosEditar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarPreciosMenuItem, Me.EditarOrdenImprMenuItem, Me.EditarOperacionesMenuItem, Me.ToolStripSeparator11, Me.EditarRegistroToolStripMenuItem})
        Me.TSB_PreciosEditar.Image = My.Resources.Imagenes.openHS
        Me.TSB_PreciosEditar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PreciosEditar.Name = "TSB_PreciosEditar"
        Me.TSB_PreciosEditar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_PreciosEditar.Text = "Editar"
        'EditarPreciosMenuItem
        Me.EditarPreciosMenuItem.Name = "EditarPreciosMenuItem"
        Me.EditarPreciosMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.EditarPreciosMenuItem.Text = "Editar precios"
        'EditarOrdenImprMenuItem
        Me.EditarOrdenImprMenuItem.Name = "EditarOrdenImprMenuItem"
        Me.EditarOrdenImprMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.EditarOrdenImprMenuItem.Text = "Editar orden de impresión"
        'EditarOperacionesMenuItem
        Me.EditarOperacionesMenuItem.Name = "EditarOperacionesMenuItem"
        Me.EditarOperacionesMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.EditarOperacionesMenuItem.Text = "Editar operaciones [TARIFA!ARTICULO]"
        'ToolStripSeparator11
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ToolStripSeparator11.Size = New System.Drawing.Size(274, 6)
        'EditarRegistroToolStripMenuItem
        Me.EditarRegistroToolStripMenuItem.Name = "EditarRegistroToolStripMenuItem"
        Me.EditarRegistroToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.EditarRegistroToolStripMenuItem.Text = "Editar registro actual"
        'TSB_GrabarCambios
        Me.TSB_GrabarCambios.Image = My.Resources.Imagenes.saveHS
        Me.TSB_GrabarCambios.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_GrabarCambios.Name = "TSB_GrabarCambios"
        Me.TSB_GrabarCambios.Size = New System.Drawing.Size(62, 22)
        Me.TSB_GrabarCambios.Text = "Grabar"
        Me.TSB_GrabarCambios.Visible = False
        'ToolStripSeparator6
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        'TSB_Seleccion
        Me.TSB_Seleccion.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Seleccion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_PreciosBorrar, Me.TSB_PreciosQuitarFechaBaja})
        Me.TSB_Seleccion.Image = CType(resources.GetObject("TSB_Seleccion.Image"), System.Drawing.Image)
        Me.TSB_Seleccion.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Seleccion.Name = "TSB_Seleccion"
        Me.TSB_Seleccion.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Seleccion.Text = "Selección"
        'TSB_PreciosBorrar
        Me.TSB_PreciosBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.TSB_PreciosBorrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PreciosBorrar.Name = "TSB_PreciosBorrar"
        Me.TSB_PreciosBorrar.Size = New System.Drawing.Size(86, 20)
        Me.TSB_PreciosBorrar.Text = "Dar de baja"
        'TSB_PreciosQuitarFechaBaja
        Me.TSB_PreciosQuitarFechaBaja.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_PreciosQuitarFechaBaja.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PreciosQuitarFechaBaja.Name = "TSB_PreciosQuitarFechaBaja"
        Me.TSB_PreciosQuitarFechaBaja.Size = New System.Drawing.Size(133, 20)
        Me.TSB_PreciosQuitarFechaBaja.Text = "Quitar fecha de baja"
        'ToolStripSeparator7
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        'TSB_PreciosCerrar
        Me.TSB_PreciosCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_PreciosCerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_PreciosCerrar.Name = "TSB_PreciosCerrar"
        Me.TSB_PreciosCerrar.Size = New System.Drawing.Size(59, 22)
        Me.TSB_PreciosCerrar.Text = "Cerrar"
        'GrDatos
        Me.GrDatos.Controls.Add(Me.BContrato)
        Me.GrDatos.Controls.Add(Me.TContrato)
        Me.GrDatos.Controls.Add(Me.LContrato)
        Me.GrDatos.Controls.Add(Me.Label4)
        Me.GrDatos.Controls.Add(Me.TObservacion)
        Me.GrDatos.Controls.Add(Me.TFecha)
        Me.GrDatos.Controls.Add(Me.Label3)
        Me.GrDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrDatos.Location = New System.Drawing.Point(3, 94)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(775, 47)
        Me.GrDatos.TabIndex = 3
        Me.GrDatos.TabStop = False
        Me.GrDatos.Text = "Datos"
        'BContrato
        Me.BContrato.BackColor = System.Drawing.SystemColors.Control
        Me.BContrato.Cursor = System.Windows.Forms.Cursors.Default
        Me.BContrato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BContrato.Location = New System.Drawing.Point(371, 18)
        Me.BContrato.Name = "BContrato"
        Me.BContrato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BContrato.Size = New System.Drawing.Size(33, 21)
        Me.BContrato.TabIndex = 51
        Me.BContrato.Text = "..."
        Me.BContrato.UseVisualStyleBackColor = False
        'TContrato
        Me.TContrato.AcceptsReturn = True
        Me.TContrato.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TContrato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TContrato.Enabled = False
        Me.TContrato.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TContrato.Location = New System.Drawing.Point(295, 19)
        Me.TContrato.MaxLength = 0
        Me.TContrato.Name = "TContrato"
        Me.TContrato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TContrato.Size = New System.Drawing.Size(75, 20)
        Me.TContrato.TabIndex = 50
        'LContrato
        Me.LContrato.AutoSize = True
        Me.LContrato.Location = New System.Drawing.Point(248, 22)
        Me.LContrato.Name = "LContrato"
        Me.LContrato.Size = New System.Drawing.Size(47, 13)
        Me.LContrato.TabIndex = 49
        Me.LContrato.Text = "Contrato"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(415, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(157, 13)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "Observación en nuevos precios"
        'TObservacion
        Me.TObservacion.AcceptsReturn = True
        Me.TObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservacion.BackColor = System.Drawing.SystemColors.Window
        Me.TObservacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObservacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObservacion.Location = New System.Drawing.Point(578, 19)
        Me.TObservacion.MaxLength = 0
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObservacion.Size = New System.Drawing.Size(192, 20)
        Me.TObservacion.TabIndex = 47
        'TFecha
        Me.TFecha.AcceptsReturn = True
        Me.TFecha.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha.Location = New System.Drawing.Point(136, 19)
        Me.TFecha.MaxLength = 0
        Me.TFecha.Name = "TFecha"
        Me.TFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha.Size = New System.Drawing.Size(93, 20)
        Me.TFecha.TabIndex = 46
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(122, 13)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Fecha para altas y bajas"
        'GrFiltros
        Me.GrFiltros.Controls.Add(Me.CoEstado)
        Me.GrFiltros.Controls.Add(Me.FrTipo)
        Me.GrFiltros.Controls.Add(Me.FrTipoTarifa)
        Me.GrFiltros.Controls.Add(Me.ChOcultarOp)
        Me.GrFiltros.Controls.Add(Me.TArticulo)
        Me.GrFiltros.Controls.Add(Me.LEstado)
        Me.GrFiltros.Controls.Add(Me.BArticulo)
        Me.GrFiltros.Controls.Add(Me.Label2)
        Me.GrFiltros.Controls.Add(Me.Label1)
        Me.GrFiltros.Controls.Add(Me.BTarifaBase)
        Me.GrFiltros.Controls.Add(Me.BTarifa)
        Me.GrFiltros.Controls.Add(Me.TTarifa)
        Me.GrFiltros.Controls.Add(Me.LDtoBase)
        Me.GrFiltros.Controls.Add(Me.LDivisa)
        Me.GrFiltros.Controls.Add(Me.LTarifa)
        Me.GrFiltros.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrFiltros.Location = New System.Drawing.Point(3, 3)
        Me.GrFiltros.Name = "GrFiltros"
        Me.GrFiltros.Size = New System.Drawing.Size(775, 91)
        Me.GrFiltros.TabIndex = 2
        Me.GrFiltros.TabStop = False
        Me.GrFiltros.Text = "Filtros"
        'CoEstado
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.FormattingEnabled = True
        Me.CoEstado.Location = New System.Drawing.Point(64, 63)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.Size = New System.Drawing.Size(70, 21)
        Me.CoEstado.TabIndex = 15
        'FrTipo
        Me.FrTipo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrTipo.BackColor = System.Drawing.Color.Transparent
        Me.FrTipo.Controls.Add(Me.OTipo_2)
        Me.FrTipo.Controls.Add(Me.OTipo_1)
        Me.FrTipo.Controls.Add(Me.OTipo_0)
        Me.FrTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrTipo.Location = New System.Drawing.Point(578, 11)
        Me.FrTipo.Name = "FrTipo"
        Me.FrTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipo.Size = New System.Drawing.Size(107, 72)
        Me.FrTipo.TabIndex = 50
        Me.FrTipo.TabStop = False
        'OTipo_2
        Me.OTipo_2.AutoSize = True
        Me.OTipo_2.BackColor = System.Drawing.Color.Transparent
        Me.OTipo_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipo_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipo_2.Location = New System.Drawing.Point(8, 44)
        Me.OTipo_2.Name = "OTipo_2"
        Me.OTipo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipo_2.Size = New System.Drawing.Size(57, 17)
        Me.OTipo_2.TabIndex = 14
        Me.OTipo_2.TabStop = True
        Me.OTipo_2.Text = "Ambas"
        Me.OTipo_2.UseVisualStyleBackColor = False
        'OTipo_1
        Me.OTipo_1.AutoSize = True
        Me.OTipo_1.BackColor = System.Drawing.Color.Transparent
        Me.OTipo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipo_1.Location = New System.Drawing.Point(8, 28)
        Me.OTipo_1.Name = "OTipo_1"
        Me.OTipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipo_1.Size = New System.Drawing.Size(59, 17)
        Me.OTipo_1.TabIndex = 13
        Me.OTipo_1.TabStop = True
        Me.OTipo_1.Text = "Ofertas"
        Me.OTipo_1.UseVisualStyleBackColor = False
        'OTipo_0
        Me.OTipo_0.AutoSize = True
        Me.OTipo_0.BackColor = System.Drawing.Color.Transparent
        Me.OTipo_0.Checked = True
        Me.OTipo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipo_0.Location = New System.Drawing.Point(8, 12)
        Me.OTipo_0.Name = "OTipo_0"
        Me.OTipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipo_0.Size = New System.Drawing.Size(69, 17)
        Me.OTipo_0.TabIndex = 12
        Me.OTipo_0.TabStop = True
        Me.OTipo_0.Text = "Normales"
        Me.OTipo_0.UseVisualStyleBackColor = False
        'FrTipoTarifa
        Me.FrTipoTarifa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrTipoTarifa.BackColor = System.Drawing.Color.Transparent
        Me.FrTipoTarifa.Controls.Add(Me.OTipoCV_0)
        Me.FrTipoTarifa.Controls.Add(Me.OTipoCV_2)
        Me.FrTipoTarifa.Controls.Add(Me.OTipoCV_1)
        Me.FrTipoTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrTipoTarifa.Location = New System.Drawing.Point(691, 11)
        Me.FrTipoTarifa.Name = "FrTipoTarifa"
        Me.FrTipoTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipoTarifa.Size = New System.Drawing.Size(78, 72)
        Me.FrTipoTarifa.TabIndex = 49
        Me.FrTipoTarifa.TabStop = False
        'OTipoCV_0
        Me.OTipoCV_0.AutoSize = True
        Me.OTipoCV_0.BackColor = System.Drawing.Color.Transparent
        Me.OTipoCV_0.Checked = True
        Me.OTipoCV_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoCV_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoCV_0.Location = New System.Drawing.Point(8, 47)
        Me.OTipoCV_0.Name = "OTipoCV_0"
        Me.OTipoCV_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoCV_0.Size = New System.Drawing.Size(55, 17)
        Me.OTipoCV_0.TabIndex = 34
        Me.OTipoCV_0.TabStop = True
        Me.OTipoCV_0.Text = "Todas"
        Me.OTipoCV_0.UseVisualStyleBackColor = False
        'OTipoCV_2
        Me.OTipoCV_2.AutoSize = True
        Me.OTipoCV_2.BackColor = System.Drawing.Color.Transparent
        Me.OTipoCV_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoCV_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoCV_2.Location = New System.Drawing.Point(8, 29)
        Me.OTipoCV_2.Name = "OTipoCV_2"
        Me.OTipoCV_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoCV_2.Size = New System.Drawing.Size(58, 17)
        Me.OTipoCV_2.TabIndex = 33
        Me.OTipoCV_2.TabStop = True
        Me.OTipoCV_2.Text = "Ventas"
        Me.OTipoCV_2.UseVisualStyleBackColor = False
        'OTipoCV_1
        Me.OTipoCV_1.AutoSize = True
        Me.OTipoCV_1.BackColor = System.Drawing.Color.Transparent
        Me.OTipoCV_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoCV_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoCV_1.Location = New System.Drawing.Point(8, 12)
        Me.OTipoCV_1.Name = "OTipoCV_1"
        Me.OTipoCV_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoCV_1.Size = New System.Drawing.Size(66, 17)
        Me.OTipoCV_1.TabIndex = 32
        Me.OTipoCV_1.TabStop = True
        Me.OTipoCV_1.Text = "Compras"
        Me.OTipoCV_1.UseVisualStyleBackColor = False
        'ChOcultarOp
        Me.ChOcultarOp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChOcultarOp.AutoSize = True
        Me.ChOcultarOp.BackColor = System.Drawing.Color.Transparent
        Me.ChOcultarOp.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChOcultarOp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChOcultarOp.Location = New System.Drawing.Point(388, 66)
        Me.ChOcultarOp.Name = "ChOcultarOp"
        Me.ChOcultarOp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChOcultarOp.Size = New System.Drawing.Size(168, 17)
        Me.ChOcultarOp.TabIndex = 48
        Me.ChOcultarOp.Text = "Ocultar precios con operación"
        Me.ChOcultarOp.UseVisualStyleBackColor = False
        'TArticulo
        Me.TArticulo.AcceptsReturn = True
        Me.TArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulo.Location = New System.Drawing.Point(64, 41)
        Me.TArticulo.MaxLength = 0
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticulo.Size = New System.Drawing.Size(458, 20)
        Me.TArticulo.TabIndex = 46
        'LEstado
        Me.LEstado.AutoSize = True
        Me.LEstado.BackColor = System.Drawing.Color.Transparent
        Me.LEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEstado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LEstado.Location = New System.Drawing.Point(6, 66)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEstado.Size = New System.Drawing.Size(40, 13)
        Me.LEstado.TabIndex = 17
        Me.LEstado.Text = "Estado"
        Me.LEstado.Visible = False
        'BArticulo
        Me.BArticulo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(523, 41)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BArticulo.TabIndex = 47
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Artículos"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 44
        Me.Label1.Text = "Tarifa"
        'BTarifaBase
        Me.BTarifaBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BTarifaBase.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifaBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifaBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifaBase.Location = New System.Drawing.Point(443, 18)
        Me.BTarifaBase.Name = "BTarifaBase"
        Me.BTarifaBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifaBase.Size = New System.Drawing.Size(79, 21)
        Me.BTarifaBase.TabIndex = 42
        Me.BTarifaBase.UseVisualStyleBackColor = False
        'BTarifa
        Me.BTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifa.Location = New System.Drawing.Point(187, 18)
        Me.BTarifa.Name = "BTarifa"
        Me.BTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifa.Size = New System.Drawing.Size(33, 21)
        Me.BTarifa.TabIndex = 40
        Me.BTarifa.Text = "..."
        Me.BTarifa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTarifa.UseVisualStyleBackColor = False
        'TTarifa
        Me.TTarifa.AcceptsReturn = True
        Me.TTarifa.BackColor = System.Drawing.SystemColors.Window
        Me.TTarifa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTarifa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTarifa.Location = New System.Drawing.Point(64, 19)
        Me.TTarifa.MaxLength = 0
        Me.TTarifa.Name = "TTarifa"
        Me.TTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTarifa.Size = New System.Drawing.Size(122, 20)
        Me.TTarifa.TabIndex = 37
        'LDtoBase
        Me.LDtoBase.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDtoBase.BackColor = System.Drawing.SystemColors.Control
        Me.LDtoBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDtoBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDtoBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDtoBase.Location = New System.Drawing.Point(523, 18)
        Me.LDtoBase.Name = "LDtoBase"
        Me.LDtoBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDtoBase.Size = New System.Drawing.Size(33, 21)
        Me.LDtoBase.TabIndex = 43
        'LDivisa
        Me.LDivisa.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDivisa.BackColor = System.Drawing.SystemColors.Control
        Me.LDivisa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDivisa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDivisa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LDivisa.Location = New System.Drawing.Point(396, 18)
        Me.LDivisa.Name = "LDivisa"
        Me.LDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDivisa.Size = New System.Drawing.Size(45, 21)
        Me.LDivisa.TabIndex = 39
        'LTarifa
        Me.LTarifa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.LTarifa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTarifa.Location = New System.Drawing.Point(221, 18)
        Me.LTarifa.Name = "LTarifa"
        Me.LTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTarifa.Size = New System.Drawing.Size(169, 21)
        Me.LTarifa.TabIndex = 38
        'RastrearPrecioMenuItem
        Me.RastrearPrecioMenuItem.Name = "RastrearPrecioMenuItem"
        Me.RastrearPrecioMenuItem.Size = New System.Drawing.Size(230, 22)
        Me.RastrearPrecioMenuItem.Text = "Rastrear precio"
        'ToolStripSeparator13
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.ToolStripSeparator13.Size = New System.Drawing.Size(227, 6)
        'FTarifas
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 566)
        Me.Controls.Add(Me.TabC)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FTarifas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tarifas"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabTarifas.ResumeLayout(False)
        Me.TabTarifas.PerformLayout()
        CType(Me.GridTarifas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TabLineas.ResumeLayout(False)
        Me.TabLineas.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.GrFiltros.ResumeLayout(False)
        Me.GrFiltros.PerformLayout()
        Me.FrTipo.ResumeLayout(False)
        Me.FrTipo.PerformLayout()
        Me.FrTipoTarifa.ResumeLayout(False)
        Me.FrTipoTarifa.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
