Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_MRP
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_MRP))
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BBI_Nuevo = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Editar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Anular = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_VistaPrevia = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Imprimir = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Impresora = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Lista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Activar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Calcular = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Borrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BarCheckItem1 = New DevExpress.XtraBars.BarCheckItem()
        Me.BBI_FormulasTipos = New DevExpress.XtraBars.BarButtonItem()
        Me.BarCheckItem2 = New DevExpress.XtraBars.BarCheckItem()
        Me.BBI_Formulas = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Stock = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Produccion = New DevExpress.XtraBars.BarButtonItem()
        Me.LInfo = New DevExpress.XtraBars.BarStaticItem()
        Me.BarraProgreso = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemProgressBar1 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.BarEditItem2 = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemProgressBar2 = New DevExpress.XtraEditors.Repository.RepositoryItemProgressBar()
        Me.BBI_TiposAuxiliares = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_Listados = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_ConversionUds = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Festivos = New DevExpress.XtraBars.BarButtonItem()
        Me.CoLista = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemComboBox1 = New DevExpress.XtraEditors.Repository.RepositoryItemComboBox()
        Me.RibbonPageCategory1 = New DevExpress.XtraBars.Ribbon.RibbonPageCategory()
        Me.RibbonPageMRP = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupEdicion = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupImpresion = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupSalir = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageUtilidades = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroup2 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageTablasAuxiliares = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupFormulas = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupStock = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupProduccion = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupCalendario = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageCabecera = New DevExpress.XtraTab.XtraTabPage()
        Me.GridCab = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.GrAnulacion = New DevExpress.XtraEditors.GroupControl()
        Me.CoAnulacion = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LAnulacion = New DevExpress.XtraEditors.LabelControl()
        Me.GrFecha = New DorraLor.GroupControlFechas()
        Me.XtraTabPageLineas = New DevExpress.XtraTab.XtraTabPage()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridLin = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridMov = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.BRecomponer = New DevExpress.XtraEditors.SimpleButton()
        Me.BLinCalcularSaldos = New DevExpress.XtraEditors.SimpleButton()
        Me.BMovBorrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BMovEditar = New DevExpress.XtraEditors.SimpleButton()
        Me.LMrpNombre = New DevExpress.XtraEditors.LabelControl()
        Me.LMrp = New DevExpress.XtraEditors.LabelControl()
        Me.LLId = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageSugerencias = New DevExpress.XtraTab.XtraTabPage()
        Me.GridSugerencias = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl3 = New DevExpress.XtraEditors.PanelControl()
        Me.LMrpNombre2 = New DevExpress.XtraEditors.LabelControl()
        Me.LMrp2 = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.BSI_Seleccion = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_SeleccionBorrar = New DevExpress.XtraBars.BarButtonItem()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemProgressBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageCabecera.SuspendLayout()
        CType(Me.GridCab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.GrAnulacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrAnulacion.SuspendLayout()
        CType(Me.CoAnulacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPageLineas.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridLin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridMov, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        Me.XtraTabPageSugerencias.SuspendLayout()
        CType(Me.GridSugerencias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl3.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl.ExpandCollapseItem, Me.BBI_Nuevo, Me.BBI_Editar, Me.BBI_Anular, Me.BBI_VistaPrevia, Me.BBI_Imprimir, Me.BBI_Impresora, Me.BBI_Cerrar, Me.BBI_Lista, Me.BBI_Activar, Me.BBI_Calcular, Me.BBI_Borrar, Me.BarCheckItem1, Me.BBI_FormulasTipos, Me.BarCheckItem2, Me.BBI_Formulas, Me.BBI_Stock, Me.BBI_Produccion, Me.LInfo, Me.BarraProgreso, Me.BarEditItem2, Me.BBI_TiposAuxiliares, Me.BarButtonItem1, Me.BSI_Listados, Me.BBI_ConversionUds, Me.BBI_Festivos, Me.CoLista, Me.BSI_Seleccion, Me.BBI_SeleccionBorrar})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 29
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.PageCategories.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageCategory() {Me.RibbonPageCategory1})
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPageMRP, Me.RibbonPageUtilidades, Me.RibbonPageTablasAuxiliares})
        Me.RibbonControl.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemProgressBar1, Me.RepositoryItemProgressBar2, Me.RepositoryItemComboBox1})
        Me.RibbonControl.Size = New System.Drawing.Size(828, 143)
        Me.RibbonControl.StatusBar = Me.RibbonStatusBar
        '
        'BBI_Nuevo
        '
        Me.BBI_Nuevo.Caption = "Nuevo"
        Me.BBI_Nuevo.Id = 1
        Me.BBI_Nuevo.ImageOptions.Image = CType(resources.GetObject("BBI_Nuevo.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Nuevo.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Nuevo.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Nuevo.Name = "BBI_Nuevo"
        '
        'BBI_Editar
        '
        Me.BBI_Editar.Caption = "Editar"
        Me.BBI_Editar.Id = 2
        Me.BBI_Editar.ImageOptions.Image = CType(resources.GetObject("BBI_Editar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Editar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Editar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Editar.Name = "BBI_Editar"
        '
        'BBI_Anular
        '
        Me.BBI_Anular.Caption = "Anular"
        Me.BBI_Anular.Id = 3
        Me.BBI_Anular.ImageOptions.Image = CType(resources.GetObject("BBI_Anular.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Anular.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Anular.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Anular.Name = "BBI_Anular"
        '
        'BBI_VistaPrevia
        '
        Me.BBI_VistaPrevia.Caption = "Vista previa"
        Me.BBI_VistaPrevia.Id = 4
        Me.BBI_VistaPrevia.ImageOptions.Image = CType(resources.GetObject("BBI_VistaPrevia.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_VistaPrevia.ImageOptions.LargeImage = CType(resources.GetObject("BBI_VistaPrevia.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_VistaPrevia.Name = "BBI_VistaPrevia"
        '
        'BBI_Imprimir
        '
        Me.BBI_Imprimir.Caption = "Imprimir"
        Me.BBI_Imprimir.Id = 5
        Me.BBI_Imprimir.ImageOptions.Image = CType(resources.GetObject("BBI_Imprimir.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Imprimir.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Imprimir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Imprimir.Name = "BBI_Imprimir"
        '
        'BBI_Impresora
        '
        Me.BBI_Impresora.Caption = "Setup impresora"
        Me.BBI_Impresora.Id = 6
        Me.BBI_Impresora.ImageOptions.Image = CType(resources.GetObject("BBI_Impresora.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Impresora.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Impresora.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Impresora.Name = "BBI_Impresora"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar MRP"
        Me.BBI_Cerrar.Id = 7
        Me.BBI_Cerrar.ImageOptions.Image = CType(resources.GetObject("BBI_Cerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Cerrar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Cerrar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
        '
        'BBI_Lista
        '
        Me.BBI_Lista.Caption = "(F5) Rehacer lista"
        Me.BBI_Lista.Id = 8
        Me.BBI_Lista.ImageOptions.Image = CType(resources.GetObject("BBI_Lista.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Lista.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Lista.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Lista.Name = "BBI_Lista"
        '
        'BBI_Activar
        '
        Me.BBI_Activar.Caption = "Activar"
        Me.BBI_Activar.Id = 9
        Me.BBI_Activar.ImageOptions.Image = CType(resources.GetObject("BBI_Activar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Activar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Activar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Activar.Name = "BBI_Activar"
        '
        'BBI_Calcular
        '
        Me.BBI_Calcular.Caption = "Calcular"
        Me.BBI_Calcular.Id = 10
        Me.BBI_Calcular.ImageOptions.Image = CType(resources.GetObject("BBI_Calcular.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Calcular.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Calcular.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Calcular.Name = "BBI_Calcular"
        '
        'BBI_Borrar
        '
        Me.BBI_Borrar.Caption = "Borrar"
        Me.BBI_Borrar.Id = 11
        Me.BBI_Borrar.ImageOptions.Image = CType(resources.GetObject("BBI_Borrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Borrar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Borrar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Borrar.Name = "BBI_Borrar"
        '
        'BarCheckItem1
        '
        Me.BarCheckItem1.Caption = "BarCheckItem1"
        Me.BarCheckItem1.Id = 12
        Me.BarCheckItem1.Name = "BarCheckItem1"
        '
        'BBI_FormulasTipos
        '
        Me.BBI_FormulasTipos.Caption = "Tipos de fórmulas"
        Me.BBI_FormulasTipos.Id = 13
        Me.BBI_FormulasTipos.ImageOptions.Image = CType(resources.GetObject("BBI_FormulasTipos.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_FormulasTipos.ImageOptions.LargeImage = CType(resources.GetObject("BBI_FormulasTipos.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_FormulasTipos.Name = "BBI_FormulasTipos"
        '
        'BarCheckItem2
        '
        Me.BarCheckItem2.Caption = "BarCheckItem2"
        Me.BarCheckItem2.Id = 14
        Me.BarCheckItem2.Name = "BarCheckItem2"
        '
        'BBI_Formulas
        '
        Me.BBI_Formulas.Caption = "Fórmulas"
        Me.BBI_Formulas.Id = 15
        Me.BBI_Formulas.ImageOptions.Image = CType(resources.GetObject("BBI_Formulas.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Formulas.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Formulas.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Formulas.Name = "BBI_Formulas"
        '
        'BBI_Stock
        '
        Me.BBI_Stock.Caption = "Stock"
        Me.BBI_Stock.Id = 16
        Me.BBI_Stock.ImageOptions.Image = CType(resources.GetObject("BBI_Stock.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Stock.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Stock.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Stock.Name = "BBI_Stock"
        '
        'BBI_Produccion
        '
        Me.BBI_Produccion.Caption = "Producción"
        Me.BBI_Produccion.Id = 17
        Me.BBI_Produccion.ImageOptions.Image = CType(resources.GetObject("BBI_Produccion.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Produccion.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Produccion.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Produccion.Name = "BBI_Produccion"
        '
        'LInfo
        '
        Me.LInfo.Caption = "..."
        Me.LInfo.Id = 18
        Me.LInfo.Name = "LInfo"
        '
        'BarraProgreso
        '
        Me.BarraProgreso.CanOpenEdit = False
        Me.BarraProgreso.Caption = "..."
        Me.BarraProgreso.Edit = Me.RepositoryItemProgressBar1
        Me.BarraProgreso.Id = 19
        Me.BarraProgreso.Name = "BarraProgreso"
        Me.BarraProgreso.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'RepositoryItemProgressBar1
        '
        Me.RepositoryItemProgressBar1.Name = "RepositoryItemProgressBar1"
        Me.RepositoryItemProgressBar1.Step = 1
        '
        'BarEditItem2
        '
        Me.BarEditItem2.Caption = "BarEditItem2"
        Me.BarEditItem2.Edit = Me.RepositoryItemProgressBar2
        Me.BarEditItem2.Id = 20
        Me.BarEditItem2.Name = "BarEditItem2"
        '
        'RepositoryItemProgressBar2
        '
        Me.RepositoryItemProgressBar2.Name = "RepositoryItemProgressBar2"
        '
        'BBI_TiposAuxiliares
        '
        Me.BBI_TiposAuxiliares.Caption = "Tipos de auxiliares"
        Me.BBI_TiposAuxiliares.Id = 21
        Me.BBI_TiposAuxiliares.ImageOptions.Image = CType(resources.GetObject("BBI_TiposAuxiliares.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_TiposAuxiliares.ImageOptions.LargeImage = CType(resources.GetObject("BBI_TiposAuxiliares.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_TiposAuxiliares.Name = "BBI_TiposAuxiliares"
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 22
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BSI_Listados
        '
        Me.BSI_Listados.Caption = "Listados"
        Me.BSI_Listados.Id = 23
        Me.BSI_Listados.ImageOptions.Image = CType(resources.GetObject("BSI_Listados.ImageOptions.Image"), System.Drawing.Image)
        Me.BSI_Listados.ImageOptions.LargeImage = CType(resources.GetObject("BSI_Listados.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BSI_Listados.Name = "BSI_Listados"
        '
        'BBI_ConversionUds
        '
        Me.BBI_ConversionUds.Caption = "Conversión de uds"
        Me.BBI_ConversionUds.Id = 24
        Me.BBI_ConversionUds.ImageOptions.Image = CType(resources.GetObject("BBI_ConversionUds.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_ConversionUds.ImageOptions.LargeImage = CType(resources.GetObject("BBI_ConversionUds.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_ConversionUds.Name = "BBI_ConversionUds"
        '
        'BBI_Festivos
        '
        Me.BBI_Festivos.Caption = "Festivos"
        Me.BBI_Festivos.Id = 25
        Me.BBI_Festivos.ImageOptions.Image = CType(resources.GetObject("BBI_Festivos.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Festivos.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Festivos.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Festivos.Name = "BBI_Festivos"
        '
        'CoLista
        '
        Me.CoLista.Caption = "Listado"
        Me.CoLista.Edit = Me.RepositoryItemComboBox1
        Me.CoLista.EditWidth = 100
        Me.CoLista.Id = 26
        Me.CoLista.Name = "CoLista"
        '
        'RepositoryItemComboBox1
        '
        Me.RepositoryItemComboBox1.AutoHeight = False
        Me.RepositoryItemComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemComboBox1.Name = "RepositoryItemComboBox1"
        '
        'RibbonPageCategory1
        '
        Me.RibbonPageCategory1.Name = "RibbonPageCategory1"
        Me.RibbonPageCategory1.Text = "RibbonPageCategory1"
        '
        'RibbonPageMRP
        '
        Me.RibbonPageMRP.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupEdicion, Me.RibbonPageGroupImpresion, Me.RibbonPageGroupSalir})
        Me.RibbonPageMRP.Name = "RibbonPageMRP"
        Me.RibbonPageMRP.Text = "MRP"
        '
        'RibbonPageGroupEdicion
        '
        Me.RibbonPageGroupEdicion.ItemLinks.Add(Me.BBI_Lista)
        Me.RibbonPageGroupEdicion.ItemLinks.Add(Me.BBI_Nuevo)
        Me.RibbonPageGroupEdicion.ItemLinks.Add(Me.BBI_Editar)
        Me.RibbonPageGroupEdicion.ItemLinks.Add(Me.BBI_Anular)
        Me.RibbonPageGroupEdicion.ItemLinks.Add(Me.BBI_Activar)
        Me.RibbonPageGroupEdicion.ItemLinks.Add(Me.BBI_Borrar)
        Me.RibbonPageGroupEdicion.ItemLinks.Add(Me.BBI_Calcular)
        Me.RibbonPageGroupEdicion.ItemLinks.Add(Me.BSI_Seleccion)
        Me.RibbonPageGroupEdicion.Name = "RibbonPageGroupEdicion"
        Me.RibbonPageGroupEdicion.Text = "Edición"
        '
        'RibbonPageGroupImpresion
        '
        Me.RibbonPageGroupImpresion.ItemLinks.Add(Me.BBI_VistaPrevia)
        Me.RibbonPageGroupImpresion.ItemLinks.Add(Me.BBI_Imprimir)
        Me.RibbonPageGroupImpresion.ItemLinks.Add(Me.BBI_Impresora)
        Me.RibbonPageGroupImpresion.ItemLinks.Add(Me.BSI_Listados)
        Me.RibbonPageGroupImpresion.Name = "RibbonPageGroupImpresion"
        Me.RibbonPageGroupImpresion.Text = "Impresión"
        '
        'RibbonPageGroupSalir
        '
        Me.RibbonPageGroupSalir.ItemLinks.Add(Me.BBI_Cerrar)
        Me.RibbonPageGroupSalir.Name = "RibbonPageGroupSalir"
        Me.RibbonPageGroupSalir.Text = "Salir"
        '
        'RibbonPageUtilidades
        '
        Me.RibbonPageUtilidades.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroup2})
        Me.RibbonPageUtilidades.Name = "RibbonPageUtilidades"
        Me.RibbonPageUtilidades.Text = "Utilidades"
        '
        'RibbonPageGroup2
        '
        Me.RibbonPageGroup2.Name = "RibbonPageGroup2"
        Me.RibbonPageGroup2.Text = "Opciones visuales"
        '
        'RibbonPageTablasAuxiliares
        '
        Me.RibbonPageTablasAuxiliares.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupFormulas, Me.RibbonPageGroupStock, Me.RibbonPageGroupProduccion, Me.RibbonPageGroupCalendario})
        Me.RibbonPageTablasAuxiliares.Name = "RibbonPageTablasAuxiliares"
        Me.RibbonPageTablasAuxiliares.Text = "Tablas auxiliares"
        '
        'RibbonPageGroupFormulas
        '
        Me.RibbonPageGroupFormulas.ItemLinks.Add(Me.BBI_TiposAuxiliares)
        Me.RibbonPageGroupFormulas.ItemLinks.Add(Me.BBI_FormulasTipos)
        Me.RibbonPageGroupFormulas.ItemLinks.Add(Me.BBI_Formulas)
        Me.RibbonPageGroupFormulas.ItemLinks.Add(Me.BBI_ConversionUds)
        Me.RibbonPageGroupFormulas.Name = "RibbonPageGroupFormulas"
        Me.RibbonPageGroupFormulas.Text = "Fórmulas"
        '
        'RibbonPageGroupStock
        '
        Me.RibbonPageGroupStock.ItemLinks.Add(Me.BBI_Stock)
        Me.RibbonPageGroupStock.Name = "RibbonPageGroupStock"
        Me.RibbonPageGroupStock.Text = "Stock"
        '
        'RibbonPageGroupProduccion
        '
        Me.RibbonPageGroupProduccion.ItemLinks.Add(Me.BBI_Produccion)
        Me.RibbonPageGroupProduccion.Name = "RibbonPageGroupProduccion"
        Me.RibbonPageGroupProduccion.Text = "Producción"
        '
        'RibbonPageGroupCalendario
        '
        Me.RibbonPageGroupCalendario.ItemLinks.Add(Me.BBI_Festivos)
        Me.RibbonPageGroupCalendario.Name = "RibbonPageGroupCalendario"
        Me.RibbonPageGroupCalendario.Text = "Calendario"
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.ItemLinks.Add(Me.BarraProgreso)
        Me.RibbonStatusBar.ItemLinks.Add(Me.CoLista)
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 464)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(828, 31)
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.HeaderLocation = DevExpress.XtraTab.TabHeaderLocation.Top
        Me.XtraTabC.Location = New System.Drawing.Point(0, 143)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageCabecera
        Me.XtraTabC.Size = New System.Drawing.Size(828, 321)
        Me.XtraTabC.TabIndex = 8
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageCabecera, Me.XtraTabPageLineas, Me.XtraTabPageSugerencias})
        '
        'XtraTabPageCabecera
        '
        Me.XtraTabPageCabecera.Controls.Add(Me.GridCab)
        Me.XtraTabPageCabecera.Controls.Add(Me.PanelControl1)
        Me.XtraTabPageCabecera.Name = "XtraTabPageCabecera"
        Me.XtraTabPageCabecera.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageCabecera.Size = New System.Drawing.Size(799, 315)
        Me.XtraTabPageCabecera.Text = "Cabecera"
        '
        'GridCab
        '
        Me.GridCab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCab.Location = New System.Drawing.Point(3, 97)
        Me.GridCab.MainView = Me.GridView1
        Me.GridCab.Name = "GridCab"
        Me.GridCab.Size = New System.Drawing.Size(793, 215)
        Me.GridCab.TabIndex = 6
        Me.GridCab.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridCab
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
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.GrAnulacion)
        Me.PanelControl1.Controls.Add(Me.GrFecha)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(793, 94)
        Me.PanelControl1.TabIndex = 7
        '
        'GrAnulacion
        '
        Me.GrAnulacion.Controls.Add(Me.CoAnulacion)
        Me.GrAnulacion.Controls.Add(Me.LAnulacion)
        Me.GrAnulacion.Location = New System.Drawing.Point(371, 5)
        Me.GrAnulacion.Name = "GrAnulacion"
        Me.GrAnulacion.Size = New System.Drawing.Size(200, 82)
        Me.GrAnulacion.TabIndex = 1
        Me.GrAnulacion.Text = "Anulación"
        '
        'CoAnulacion
        '
        Me.CoAnulacion.Location = New System.Drawing.Point(83, 33)
        Me.CoAnulacion.MenuManager = Me.RibbonControl
        Me.CoAnulacion.Name = "CoAnulacion"
        Me.CoAnulacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoAnulacion.Size = New System.Drawing.Size(100, 20)
        Me.CoAnulacion.TabIndex = 1
        '
        'LAnulacion
        '
        Me.LAnulacion.Location = New System.Drawing.Point(18, 36)
        Me.LAnulacion.Name = "LAnulacion"
        Me.LAnulacion.Size = New System.Drawing.Size(46, 13)
        Me.LAnulacion.TabIndex = 0
        Me.LAnulacion.Text = "Anulación"
        '
        'GrFecha
        '
        Me.GrFecha.FechaDesde = ""
        Me.GrFecha.FechaHasta = ""
        Me.GrFecha.Location = New System.Drawing.Point(5, 5)
        Me.GrFecha.Name = "GrFecha"
        Me.GrFecha.Size = New System.Drawing.Size(360, 82)
        Me.GrFecha.TabIndex = 0
        '
        'XtraTabPageLineas
        '
        Me.XtraTabPageLineas.Controls.Add(Me.SplitContainerControl1)
        Me.XtraTabPageLineas.Controls.Add(Me.PanelControl2)
        Me.XtraTabPageLineas.Name = "XtraTabPageLineas"
        Me.XtraTabPageLineas.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageLineas.Size = New System.Drawing.Size(799, 315)
        Me.XtraTabPageLineas.Text = "Líneas"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Location = New System.Drawing.Point(3, 56)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridLin)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GridMov)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(793, 256)
        Me.SplitContainerControl1.SplitterPosition = 364
        Me.SplitContainerControl1.TabIndex = 2
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GridLin
        '
        Me.GridLin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLin.Location = New System.Drawing.Point(0, 0)
        Me.GridLin.MainView = Me.GridView2
        Me.GridLin.Name = "GridLin"
        Me.GridLin.Size = New System.Drawing.Size(364, 256)
        Me.GridLin.TabIndex = 7
        Me.GridLin.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridLin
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
        'GridMov
        '
        Me.GridMov.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMov.Location = New System.Drawing.Point(0, 0)
        Me.GridMov.MainView = Me.GridView3
        Me.GridMov.Name = "GridMov"
        Me.GridMov.Size = New System.Drawing.Size(424, 256)
        Me.GridMov.TabIndex = 8
        Me.GridMov.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridMov
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        Me.GridView3.OptionsSelection.MultiSelect = True
        Me.GridView3.OptionsView.ColumnAutoWidth = False
        Me.GridView3.OptionsView.ShowFooter = True
        Me.GridView3.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl2
        '
        Me.PanelControl2.Controls.Add(Me.BRecomponer)
        Me.PanelControl2.Controls.Add(Me.BLinCalcularSaldos)
        Me.PanelControl2.Controls.Add(Me.BMovBorrar)
        Me.PanelControl2.Controls.Add(Me.BMovEditar)
        Me.PanelControl2.Controls.Add(Me.LMrpNombre)
        Me.PanelControl2.Controls.Add(Me.LMrp)
        Me.PanelControl2.Controls.Add(Me.LLId)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl2.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(793, 53)
        Me.PanelControl2.TabIndex = 8
        '
        'BRecomponer
        '
        Me.BRecomponer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRecomponer.ImageOptions.Image = CType(resources.GetObject("BRecomponer.ImageOptions.Image"), System.Drawing.Image)
        Me.BRecomponer.Location = New System.Drawing.Point(322, 4)
        Me.BRecomponer.Name = "BRecomponer"
        Me.BRecomponer.Size = New System.Drawing.Size(110, 44)
        Me.BRecomponer.TabIndex = 6
        Me.BRecomponer.Text = "Recomponer"
        '
        'BLinCalcularSaldos
        '
        Me.BLinCalcularSaldos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BLinCalcularSaldos.ImageOptions.Image = CType(resources.GetObject("BLinCalcularSaldos.ImageOptions.Image"), System.Drawing.Image)
        Me.BLinCalcularSaldos.Location = New System.Drawing.Point(438, 4)
        Me.BLinCalcularSaldos.Name = "BLinCalcularSaldos"
        Me.BLinCalcularSaldos.Size = New System.Drawing.Size(130, 44)
        Me.BLinCalcularSaldos.TabIndex = 5
        Me.BLinCalcularSaldos.Text = "Recalcular saldos"
        '
        'BMovBorrar
        '
        Me.BMovBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMovBorrar.ImageOptions.Image = CType(resources.GetObject("BMovBorrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BMovBorrar.Location = New System.Drawing.Point(687, 3)
        Me.BMovBorrar.Name = "BMovBorrar"
        Me.BMovBorrar.Size = New System.Drawing.Size(101, 44)
        Me.BMovBorrar.TabIndex = 4
        Me.BMovBorrar.Text = "Borrar mov."
        '
        'BMovEditar
        '
        Me.BMovEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BMovEditar.ImageOptions.Image = CType(resources.GetObject("BMovEditar.ImageOptions.Image"), System.Drawing.Image)
        Me.BMovEditar.Location = New System.Drawing.Point(574, 4)
        Me.BMovEditar.Name = "BMovEditar"
        Me.BMovEditar.Size = New System.Drawing.Size(107, 44)
        Me.BMovEditar.TabIndex = 3
        Me.BMovEditar.Text = "Editar mov."
        '
        'LMrpNombre
        '
        Me.LMrpNombre.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LMrpNombre.Appearance.Options.UseFont = True
        Me.LMrpNombre.Location = New System.Drawing.Point(123, 17)
        Me.LMrpNombre.Name = "LMrpNombre"
        Me.LMrpNombre.Size = New System.Drawing.Size(12, 13)
        Me.LMrpNombre.TabIndex = 2
        Me.LMrpNombre.Text = "...."
        '
        'LMrp
        '
        Me.LMrp.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LMrp.Appearance.Options.UseFont = True
        Me.LMrp.Location = New System.Drawing.Point(60, 17)
        Me.LMrp.Name = "LMrp"
        Me.LMrp.Size = New System.Drawing.Size(7, 13)
        Me.LMrp.TabIndex = 1
        Me.LMrp.Text = "0"
        '
        'LLId
        '
        Me.LLId.Location = New System.Drawing.Point(20, 17)
        Me.LLId.Name = "LLId"
        Me.LLId.Size = New System.Drawing.Size(21, 13)
        Me.LLId.TabIndex = 0
        Me.LLId.Text = "MRP"
        '
        'XtraTabPageSugerencias
        '
        Me.XtraTabPageSugerencias.Controls.Add(Me.GridSugerencias)
        Me.XtraTabPageSugerencias.Controls.Add(Me.PanelControl3)
        Me.XtraTabPageSugerencias.Name = "XtraTabPageSugerencias"
        Me.XtraTabPageSugerencias.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageSugerencias.Size = New System.Drawing.Size(799, 315)
        Me.XtraTabPageSugerencias.Text = "Sugerencias de compra"
        '
        'GridSugerencias
        '
        Me.GridSugerencias.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSugerencias.Location = New System.Drawing.Point(3, 56)
        Me.GridSugerencias.MainView = Me.GridView4
        Me.GridSugerencias.Name = "GridSugerencias"
        Me.GridSugerencias.Size = New System.Drawing.Size(793, 256)
        Me.GridSugerencias.TabIndex = 10
        Me.GridSugerencias.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridSugerencias
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsBehavior.ReadOnly = True
        Me.GridView4.OptionsSelection.MultiSelect = True
        Me.GridView4.OptionsView.ColumnAutoWidth = False
        Me.GridView4.OptionsView.ShowFooter = True
        Me.GridView4.VertScrollTipFieldName = "COD_FACTURA"
        '
        'PanelControl3
        '
        Me.PanelControl3.Controls.Add(Me.LMrpNombre2)
        Me.PanelControl3.Controls.Add(Me.LMrp2)
        Me.PanelControl3.Controls.Add(Me.LabelControl3)
        Me.PanelControl3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl3.Location = New System.Drawing.Point(3, 3)
        Me.PanelControl3.Name = "PanelControl3"
        Me.PanelControl3.Size = New System.Drawing.Size(793, 53)
        Me.PanelControl3.TabIndex = 9
        '
        'LMrpNombre2
        '
        Me.LMrpNombre2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LMrpNombre2.Appearance.Options.UseFont = True
        Me.LMrpNombre2.Location = New System.Drawing.Point(123, 17)
        Me.LMrpNombre2.Name = "LMrpNombre2"
        Me.LMrpNombre2.Size = New System.Drawing.Size(12, 13)
        Me.LMrpNombre2.TabIndex = 2
        Me.LMrpNombre2.Text = "...."
        '
        'LMrp2
        '
        Me.LMrp2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LMrp2.Appearance.Options.UseFont = True
        Me.LMrp2.Location = New System.Drawing.Point(60, 17)
        Me.LMrp2.Name = "LMrp2"
        Me.LMrp2.Size = New System.Drawing.Size(7, 13)
        Me.LMrp2.TabIndex = 1
        Me.LMrp2.Text = "0"
        '
        'LabelControl3
        '
        Me.LabelControl3.Location = New System.Drawing.Point(20, 17)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(21, 13)
        Me.LabelControl3.TabIndex = 0
        Me.LabelControl3.Text = "MRP"
        '
        'BSI_Seleccion
        '
        Me.BSI_Seleccion.Caption = "Selección"
        Me.BSI_Seleccion.Id = 27
        Me.BSI_Seleccion.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_SeleccionBorrar)})
        Me.BSI_Seleccion.Name = "BSI_Seleccion"
        '
        'BBI_SeleccionBorrar
        '
        Me.BBI_SeleccionBorrar.Caption = "Borrar"
        Me.BBI_SeleccionBorrar.Id = 28
        Me.BBI_SeleccionBorrar.Name = "BBI_SeleccionBorrar"
        '
        'XF_MRP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(828, 495)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Name = "XF_MRP"
        Me.Ribbon = Me.RibbonControl
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "STR - MRP"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageCabecera.ResumeLayout(False)
        CType(Me.GridCab, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.GrAnulacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrAnulacion.ResumeLayout(False)
        Me.GrAnulacion.PerformLayout()
        CType(Me.CoAnulacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageLineas.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridLin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridMov, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        Me.PanelControl2.PerformLayout()
        Me.XtraTabPageSugerencias.ResumeLayout(False)
        CType(Me.GridSugerencias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl3.ResumeLayout(False)
        Me.PanelControl3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPageMRP As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupEdicion As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents RibbonPageUtilidades As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup2 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Nuevo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Editar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Anular As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageCabecera As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridCab As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents XtraTabPageLineas As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridLin As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents BBI_VistaPrevia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Imprimir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Impresora As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupImpresion As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonPageGroupSalir As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Lista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GrFecha As DorraLor.GroupControlFechas
    Friend WithEvents GrAnulacion As DevExpress.XtraEditors.GroupControl
    Friend WithEvents CoAnulacion As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LAnulacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBI_Activar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Calcular As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LMrp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents RibbonPageCategory1 As DevExpress.XtraBars.Ribbon.RibbonPageCategory
    Friend WithEvents BBI_Borrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridMov As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LMrpNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BBI_FormulasTipos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarCheckItem2 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents RibbonPageTablasAuxiliares As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroupFormulas As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Formulas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Stock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupStock As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_Produccion As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupProduccion As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents LInfo As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarraProgreso As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemProgressBar1 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents BarEditItem2 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemProgressBar2 As DevExpress.XtraEditors.Repository.RepositoryItemProgressBar
    Friend WithEvents BBI_TiposAuxiliares As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Listados As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_ConversionUds As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Festivos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupCalendario As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents XtraTabPageSugerencias As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridSugerencias As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl3 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LMrpNombre2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LMrp2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BMovBorrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BMovEditar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BLinCalcularSaldos As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRecomponer As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents CoLista As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemComboBox1 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents BSI_Seleccion As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_SeleccionBorrar As DevExpress.XtraBars.BarButtonItem
End Class
End Namespace
