<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_Formulas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Formulas))
        Me.RibbonControl = New DevExpress.XtraBars.Ribbon.RibbonControl()
        Me.BBI_NuevaFormula = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Editar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Borrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Lista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_CopiarLista = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Imprimir = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_VistaPrevia = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_TiposFormulas = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_NuevaVersion = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_AnularFormula = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_ActivarFormula = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Preparar = New DevExpress.XtraBars.BarButtonItem()
        Me.RibbonPage1 = New DevExpress.XtraBars.Ribbon.RibbonPage()
        Me.RibbonPageGroupLista = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroup1 = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageTablasAuxiliares = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupActual = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupPreparar = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonPageGroupSalir = New DevExpress.XtraBars.Ribbon.RibbonPageGroup()
        Me.RibbonStatusBar = New DevExpress.XtraBars.Ribbon.RibbonStatusBar()
        Me.SplitC = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridFormula = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopFormulas = New DevExpress.XtraEditors.PanelControl()
        Me.LEstado = New DevExpress.XtraEditors.LabelControl()
        Me.CoEstado = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LAnulacion = New DevExpress.XtraEditors.LabelControl()
        Me.CoAnulacion = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.ChVerActivas = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.SplitCLin = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridOut = New DevExpress.XtraGrid.GridControl()
        Me.GridView2 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopOut = New DevExpress.XtraEditors.PanelControl()
        Me.BPanel = New DevExpress.XtraEditors.SimpleButton()
        Me.BOutputBorrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BOutputEditar = New DevExpress.XtraEditors.SimpleButton()
        Me.BOutputNuevo = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.SplitCInput = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridIn = New DevExpress.XtraGrid.GridControl()
        Me.GridView3 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelTopIn = New DevExpress.XtraEditors.PanelControl()
        Me.BInputBorrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BInputEditar = New DevExpress.XtraEditors.SimpleButton()
        Me.BInputNuevo = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl3 = New DevExpress.XtraEditors.LabelControl()
        Me.GridRepartoInput = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.BCancelarReparto = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl5 = New DevExpress.XtraEditors.LabelControl()
        Me.BGrabarReparto = New DevExpress.XtraEditors.SimpleButton()
        Me.BEditarReparto = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl4 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitC.SuspendLayout()
        CType(Me.GridFormula, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopFormulas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopFormulas.SuspendLayout()
        CType(Me.CoEstado.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CoAnulacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChVerActivas.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitCLin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCLin.SuspendLayout()
        CType(Me.GridOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopOut.SuspendLayout()
        CType(Me.SplitCInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCInput.SuspendLayout()
        CType(Me.GridIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTopIn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTopIn.SuspendLayout()
        CType(Me.GridRepartoInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RibbonControl
        '
        Me.RibbonControl.ExpandCollapseItem.Id = 0
        Me.RibbonControl.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.RibbonControl.ExpandCollapseItem, Me.RibbonControl.SearchEditItem, Me.BBI_NuevaFormula, Me.BBI_Editar, Me.BBI_Borrar, Me.BBI_Cerrar, Me.BBI_Lista, Me.BBI_CopiarLista, Me.BBI_Imprimir, Me.BBI_VistaPrevia, Me.BBI_TiposFormulas, Me.BBI_NuevaVersion, Me.BBI_AnularFormula, Me.BBI_ActivarFormula, Me.BBI_Preparar})
        Me.RibbonControl.Location = New System.Drawing.Point(0, 0)
        Me.RibbonControl.MaxItemId = 14
        Me.RibbonControl.Name = "RibbonControl"
        Me.RibbonControl.Pages.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPage() {Me.RibbonPage1})
        Me.RibbonControl.Size = New System.Drawing.Size(1114, 158)
        Me.RibbonControl.StatusBar = Me.RibbonStatusBar
        '
        'BBI_NuevaFormula
        '
        Me.BBI_NuevaFormula.Caption = "Nueva fórmula"
        Me.BBI_NuevaFormula.Id = 1
        Me.BBI_NuevaFormula.Name = "BBI_NuevaFormula"
        '
        'BBI_Editar
        '
        Me.BBI_Editar.Caption = "Editar fórmula"
        Me.BBI_Editar.Id = 2
        Me.BBI_Editar.Name = "BBI_Editar"
        '
        'BBI_Borrar
        '
        Me.BBI_Borrar.Caption = "Borrar fórmula"
        Me.BBI_Borrar.Id = 3
        Me.BBI_Borrar.Name = "BBI_Borrar"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar pantalla"
        Me.BBI_Cerrar.Id = 4
        Me.BBI_Cerrar.ImageOptions.Image = CType(resources.GetObject("BBI_Cerrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Cerrar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Cerrar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
        '
        'BBI_Lista
        '
        Me.BBI_Lista.Caption = "(F5) Rehacer lista"
        Me.BBI_Lista.Id = 5
        Me.BBI_Lista.ImageOptions.Image = CType(resources.GetObject("BBI_Lista.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Lista.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Lista.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Lista.Name = "BBI_Lista"
        '
        'BBI_CopiarLista
        '
        Me.BBI_CopiarLista.Caption = "BarButtonItem1"
        Me.BBI_CopiarLista.Id = 6
        Me.BBI_CopiarLista.Name = "BBI_CopiarLista"
        '
        'BBI_Imprimir
        '
        Me.BBI_Imprimir.Caption = "Imprimir"
        Me.BBI_Imprimir.Id = 7
        Me.BBI_Imprimir.ImageOptions.Image = CType(resources.GetObject("BBI_Imprimir.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Imprimir.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Imprimir.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Imprimir.Name = "BBI_Imprimir"
        '
        'BBI_VistaPrevia
        '
        Me.BBI_VistaPrevia.Caption = "Vista previa"
        Me.BBI_VistaPrevia.Id = 8
        Me.BBI_VistaPrevia.ImageOptions.Image = CType(resources.GetObject("BBI_VistaPrevia.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_VistaPrevia.ImageOptions.LargeImage = CType(resources.GetObject("BBI_VistaPrevia.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_VistaPrevia.Name = "BBI_VistaPrevia"
        '
        'BBI_TiposFormulas
        '
        Me.BBI_TiposFormulas.Caption = "Tipos de fórmulas"
        Me.BBI_TiposFormulas.Id = 9
        Me.BBI_TiposFormulas.Name = "BBI_TiposFormulas"
        '
        'BBI_NuevaVersion
        '
        Me.BBI_NuevaVersion.Caption = "Nueva versión"
        Me.BBI_NuevaVersion.Id = 10
        Me.BBI_NuevaVersion.Name = "BBI_NuevaVersion"
        '
        'BBI_AnularFormula
        '
        Me.BBI_AnularFormula.Caption = "Anular fórmula"
        Me.BBI_AnularFormula.Id = 11
        Me.BBI_AnularFormula.Name = "BBI_AnularFormula"
        '
        'BBI_ActivarFormula
        '
        Me.BBI_ActivarFormula.Caption = "Activar fórmula"
        Me.BBI_ActivarFormula.Id = 12
        Me.BBI_ActivarFormula.Name = "BBI_ActivarFormula"
        '
        'BBI_Preparar
        '
        Me.BBI_Preparar.Caption = "Preparar"
        Me.BBI_Preparar.Id = 13
        Me.BBI_Preparar.ImageOptions.Image = CType(resources.GetObject("BBI_Preparar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Preparar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Preparar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Preparar.Name = "BBI_Preparar"
        '
        'RibbonPage1
        '
        Me.RibbonPage1.Groups.AddRange(New DevExpress.XtraBars.Ribbon.RibbonPageGroup() {Me.RibbonPageGroupLista, Me.RibbonPageGroup1, Me.RibbonPageTablasAuxiliares, Me.RibbonPageGroupActual, Me.RibbonPageGroupPreparar, Me.RibbonPageGroupSalir})
        Me.RibbonPage1.Name = "RibbonPage1"
        Me.RibbonPage1.Text = "Fórmulas"
        '
        'RibbonPageGroupLista
        '
        Me.RibbonPageGroupLista.ItemLinks.Add(Me.BBI_Lista)
        Me.RibbonPageGroupLista.Name = "RibbonPageGroupLista"
        Me.RibbonPageGroupLista.Text = "Lista"
        '
        'RibbonPageGroup1
        '
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BBI_NuevaFormula)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BBI_Editar)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BBI_Borrar)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BBI_AnularFormula)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BBI_ActivarFormula)
        Me.RibbonPageGroup1.ItemLinks.Add(Me.BBI_NuevaVersion)
        Me.RibbonPageGroup1.Name = "RibbonPageGroup1"
        Me.RibbonPageGroup1.Text = "Edición"
        '
        'RibbonPageTablasAuxiliares
        '
        Me.RibbonPageTablasAuxiliares.ItemLinks.Add(Me.BBI_TiposFormulas, True)
        Me.RibbonPageTablasAuxiliares.Name = "RibbonPageTablasAuxiliares"
        Me.RibbonPageTablasAuxiliares.Text = "Tablas auxiliares"
        '
        'RibbonPageGroupActual
        '
        Me.RibbonPageGroupActual.ItemLinks.Add(Me.BBI_Imprimir)
        Me.RibbonPageGroupActual.ItemLinks.Add(Me.BBI_VistaPrevia)
        Me.RibbonPageGroupActual.Name = "RibbonPageGroupActual"
        Me.RibbonPageGroupActual.Text = "Fórmula actual"
        '
        'RibbonPageGroupPreparar
        '
        Me.RibbonPageGroupPreparar.ItemLinks.Add(Me.BBI_Preparar)
        Me.RibbonPageGroupPreparar.Name = "RibbonPageGroupPreparar"
        Me.RibbonPageGroupPreparar.Text = "Preparar"
        '
        'RibbonPageGroupSalir
        '
        Me.RibbonPageGroupSalir.ItemLinks.Add(Me.BBI_Cerrar)
        Me.RibbonPageGroupSalir.Name = "RibbonPageGroupSalir"
        Me.RibbonPageGroupSalir.Text = "Salir"
        '
        'RibbonStatusBar
        '
        Me.RibbonStatusBar.Location = New System.Drawing.Point(0, 613)
        Me.RibbonStatusBar.Name = "RibbonStatusBar"
        Me.RibbonStatusBar.Ribbon = Me.RibbonControl
        Me.RibbonStatusBar.Size = New System.Drawing.Size(1114, 24)
        '
        'SplitC
        '
        Me.SplitC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitC.Location = New System.Drawing.Point(0, 158)
        Me.SplitC.Name = "SplitC"
        '
        'SplitC.Panel1
        '
        Me.SplitC.Panel1.Controls.Add(Me.GridFormula)
        Me.SplitC.Panel1.Controls.Add(Me.PanelTopFormulas)
        Me.SplitC.Panel1.Text = "Panel1"
        '
        'SplitC.Panel2
        '
        Me.SplitC.Panel2.Controls.Add(Me.SplitCLin)
        Me.SplitC.Panel2.Text = "Panel2"
        Me.SplitC.Size = New System.Drawing.Size(1114, 455)
        Me.SplitC.SplitterPosition = 434
        Me.SplitC.TabIndex = 2
        Me.SplitC.Text = "SplitContainerControl1"
        '
        'GridFormula
        '
        Me.GridFormula.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFormula.Location = New System.Drawing.Point(0, 70)
        Me.GridFormula.MainView = Me.GridView1
        Me.GridFormula.MenuManager = Me.RibbonControl
        Me.GridFormula.Name = "GridFormula"
        Me.GridFormula.Size = New System.Drawing.Size(434, 385)
        Me.GridFormula.TabIndex = 3
        Me.GridFormula.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridFormula
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        '
        'PanelTopFormulas
        '
        Me.PanelTopFormulas.Controls.Add(Me.LEstado)
        Me.PanelTopFormulas.Controls.Add(Me.CoEstado)
        Me.PanelTopFormulas.Controls.Add(Me.LAnulacion)
        Me.PanelTopFormulas.Controls.Add(Me.CoAnulacion)
        Me.PanelTopFormulas.Controls.Add(Me.ChVerActivas)
        Me.PanelTopFormulas.Controls.Add(Me.LabelControl1)
        Me.PanelTopFormulas.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopFormulas.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopFormulas.Name = "PanelTopFormulas"
        Me.PanelTopFormulas.Size = New System.Drawing.Size(434, 70)
        Me.PanelTopFormulas.TabIndex = 0
        '
        'LEstado
        '
        Me.LEstado.Location = New System.Drawing.Point(275, 41)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.Size = New System.Drawing.Size(33, 13)
        Me.LEstado.TabIndex = 5
        Me.LEstado.Text = "Estado"
        '
        'CoEstado
        '
        Me.CoEstado.Location = New System.Drawing.Point(327, 38)
        Me.CoEstado.MenuManager = Me.RibbonControl
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoEstado.Size = New System.Drawing.Size(100, 20)
        Me.CoEstado.TabIndex = 4
        '
        'LAnulacion
        '
        Me.LAnulacion.Location = New System.Drawing.Point(275, 15)
        Me.LAnulacion.Name = "LAnulacion"
        Me.LAnulacion.Size = New System.Drawing.Size(46, 13)
        Me.LAnulacion.TabIndex = 3
        Me.LAnulacion.Text = "Anulación"
        '
        'CoAnulacion
        '
        Me.CoAnulacion.Location = New System.Drawing.Point(327, 12)
        Me.CoAnulacion.MenuManager = Me.RibbonControl
        Me.CoAnulacion.Name = "CoAnulacion"
        Me.CoAnulacion.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoAnulacion.Size = New System.Drawing.Size(100, 20)
        Me.CoAnulacion.TabIndex = 2
        '
        'ChVerActivas
        '
        Me.ChVerActivas.EditValue = True
        Me.ChVerActivas.Location = New System.Drawing.Point(12, 34)
        Me.ChVerActivas.MenuManager = Me.RibbonControl
        Me.ChVerActivas.Name = "ChVerActivas"
        Me.ChVerActivas.Properties.Caption = "Ver sólo las vigentes a fecha actual"
        Me.ChVerActivas.Size = New System.Drawing.Size(192, 20)
        Me.ChVerActivas.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(12, 15)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(61, 13)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "FORMULAS"
        '
        'SplitCLin
        '
        Me.SplitCLin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCLin.Horizontal = False
        Me.SplitCLin.Location = New System.Drawing.Point(0, 0)
        Me.SplitCLin.Name = "SplitCLin"
        '
        'SplitCLin.Panel1
        '
        Me.SplitCLin.Panel1.Controls.Add(Me.GridOut)
        Me.SplitCLin.Panel1.Controls.Add(Me.PanelTopOut)
        Me.SplitCLin.Panel1.Text = "Panel1"
        '
        'SplitCLin.Panel2
        '
        Me.SplitCLin.Panel2.Controls.Add(Me.SplitCInput)
        Me.SplitCLin.Panel2.Text = "Panel2"
        Me.SplitCLin.Size = New System.Drawing.Size(670, 455)
        Me.SplitCLin.SplitterPosition = 250
        Me.SplitCLin.TabIndex = 0
        Me.SplitCLin.Text = "SplitContainerControl1"
        '
        'GridOut
        '
        Me.GridOut.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOut.Location = New System.Drawing.Point(0, 70)
        Me.GridOut.MainView = Me.GridView2
        Me.GridOut.MenuManager = Me.RibbonControl
        Me.GridOut.Name = "GridOut"
        Me.GridOut.Size = New System.Drawing.Size(670, 180)
        Me.GridOut.TabIndex = 4
        Me.GridOut.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView2})
        '
        'GridView2
        '
        Me.GridView2.GridControl = Me.GridOut
        Me.GridView2.Name = "GridView2"
        Me.GridView2.OptionsBehavior.Editable = False
        Me.GridView2.OptionsBehavior.ReadOnly = True
        '
        'PanelTopOut
        '
        Me.PanelTopOut.Controls.Add(Me.BPanel)
        Me.PanelTopOut.Controls.Add(Me.BOutputBorrar)
        Me.PanelTopOut.Controls.Add(Me.BOutputEditar)
        Me.PanelTopOut.Controls.Add(Me.BOutputNuevo)
        Me.PanelTopOut.Controls.Add(Me.LabelControl2)
        Me.PanelTopOut.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopOut.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopOut.Name = "PanelTopOut"
        Me.PanelTopOut.Size = New System.Drawing.Size(670, 70)
        Me.PanelTopOut.TabIndex = 1
        '
        'BPanel
        '
        Me.BPanel.ImageOptions.Image = CType(resources.GetObject("BPanel.ImageOptions.Image"), System.Drawing.Image)
        Me.BPanel.Location = New System.Drawing.Point(5, 37)
        Me.BPanel.Name = "BPanel"
        Me.BPanel.Size = New System.Drawing.Size(28, 28)
        Me.BPanel.TabIndex = 5
        '
        'BOutputBorrar
        '
        Me.BOutputBorrar.ImageOptions.Image = CType(resources.GetObject("BOutputBorrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BOutputBorrar.Location = New System.Drawing.Point(278, 10)
        Me.BOutputBorrar.Name = "BOutputBorrar"
        Me.BOutputBorrar.Size = New System.Drawing.Size(83, 49)
        Me.BOutputBorrar.TabIndex = 4
        Me.BOutputBorrar.Text = "Borrar"
        '
        'BOutputEditar
        '
        Me.BOutputEditar.ImageOptions.Image = CType(resources.GetObject("BOutputEditar.ImageOptions.Image"), System.Drawing.Image)
        Me.BOutputEditar.Location = New System.Drawing.Point(189, 10)
        Me.BOutputEditar.Name = "BOutputEditar"
        Me.BOutputEditar.Size = New System.Drawing.Size(83, 49)
        Me.BOutputEditar.TabIndex = 3
        Me.BOutputEditar.Text = "Editar"
        '
        'BOutputNuevo
        '
        Me.BOutputNuevo.ImageOptions.Image = CType(resources.GetObject("BOutputNuevo.ImageOptions.Image"), System.Drawing.Image)
        Me.BOutputNuevo.Location = New System.Drawing.Point(100, 10)
        Me.BOutputNuevo.Name = "BOutputNuevo"
        Me.BOutputNuevo.Size = New System.Drawing.Size(83, 49)
        Me.BOutputNuevo.TabIndex = 2
        Me.BOutputNuevo.Text = "Nuevo"
        '
        'LabelControl2
        '
        Me.LabelControl2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl2.Appearance.Options.UseFont = True
        Me.LabelControl2.Location = New System.Drawing.Point(22, 15)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(52, 13)
        Me.LabelControl2.TabIndex = 1
        Me.LabelControl2.Text = "OUTPUTS"
        '
        'SplitCInput
        '
        Me.SplitCInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitCInput.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitCInput.Location = New System.Drawing.Point(0, 0)
        Me.SplitCInput.Name = "SplitCInput"
        '
        'SplitCInput.Panel1
        '
        Me.SplitCInput.Panel1.Controls.Add(Me.GridIn)
        Me.SplitCInput.Panel1.Controls.Add(Me.PanelTopIn)
        Me.SplitCInput.Panel1.Text = "Panel1"
        '
        'SplitCInput.Panel2
        '
        Me.SplitCInput.Panel2.Controls.Add(Me.GridRepartoInput)
        Me.SplitCInput.Panel2.Controls.Add(Me.PanelControl1)
        Me.SplitCInput.Panel2.Text = "Panel2"
        Me.SplitCInput.Size = New System.Drawing.Size(670, 195)
        Me.SplitCInput.SplitterPosition = 415
        Me.SplitCInput.TabIndex = 5
        '
        'GridIn
        '
        Me.GridIn.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridIn.Location = New System.Drawing.Point(0, 70)
        Me.GridIn.MainView = Me.GridView3
        Me.GridIn.MenuManager = Me.RibbonControl
        Me.GridIn.Name = "GridIn"
        Me.GridIn.Size = New System.Drawing.Size(245, 125)
        Me.GridIn.TabIndex = 4
        Me.GridIn.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView3})
        '
        'GridView3
        '
        Me.GridView3.GridControl = Me.GridIn
        Me.GridView3.Name = "GridView3"
        Me.GridView3.OptionsBehavior.Editable = False
        Me.GridView3.OptionsBehavior.ReadOnly = True
        '
        'PanelTopIn
        '
        Me.PanelTopIn.Controls.Add(Me.BInputBorrar)
        Me.PanelTopIn.Controls.Add(Me.BInputEditar)
        Me.PanelTopIn.Controls.Add(Me.BInputNuevo)
        Me.PanelTopIn.Controls.Add(Me.LabelControl3)
        Me.PanelTopIn.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopIn.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopIn.Name = "PanelTopIn"
        Me.PanelTopIn.Size = New System.Drawing.Size(245, 70)
        Me.PanelTopIn.TabIndex = 1
        '
        'BInputBorrar
        '
        Me.BInputBorrar.ImageOptions.Image = CType(resources.GetObject("BInputBorrar.ImageOptions.Image"), System.Drawing.Image)
        Me.BInputBorrar.Location = New System.Drawing.Point(264, 10)
        Me.BInputBorrar.Name = "BInputBorrar"
        Me.BInputBorrar.Size = New System.Drawing.Size(83, 49)
        Me.BInputBorrar.TabIndex = 7
        Me.BInputBorrar.Text = "Borrar"
        '
        'BInputEditar
        '
        Me.BInputEditar.ImageOptions.Image = CType(resources.GetObject("BInputEditar.ImageOptions.Image"), System.Drawing.Image)
        Me.BInputEditar.Location = New System.Drawing.Point(175, 10)
        Me.BInputEditar.Name = "BInputEditar"
        Me.BInputEditar.Size = New System.Drawing.Size(83, 49)
        Me.BInputEditar.TabIndex = 6
        Me.BInputEditar.Text = "Editar"
        '
        'BInputNuevo
        '
        Me.BInputNuevo.ImageOptions.Image = CType(resources.GetObject("BInputNuevo.ImageOptions.Image"), System.Drawing.Image)
        Me.BInputNuevo.Location = New System.Drawing.Point(86, 10)
        Me.BInputNuevo.Name = "BInputNuevo"
        Me.BInputNuevo.Size = New System.Drawing.Size(83, 49)
        Me.BInputNuevo.TabIndex = 5
        Me.BInputNuevo.Text = "Nuevo"
        '
        'LabelControl3
        '
        Me.LabelControl3.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl3.Appearance.Options.UseFont = True
        Me.LabelControl3.Location = New System.Drawing.Point(20, 15)
        Me.LabelControl3.Name = "LabelControl3"
        Me.LabelControl3.Size = New System.Drawing.Size(41, 13)
        Me.LabelControl3.TabIndex = 1
        Me.LabelControl3.Text = "INPUTS"
        '
        'GridRepartoInput
        '
        Me.GridRepartoInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRepartoInput.Location = New System.Drawing.Point(0, 70)
        Me.GridRepartoInput.MainView = Me.GridView4
        Me.GridRepartoInput.MenuManager = Me.RibbonControl
        Me.GridRepartoInput.Name = "GridRepartoInput"
        Me.GridRepartoInput.Size = New System.Drawing.Size(415, 125)
        Me.GridRepartoInput.TabIndex = 5
        Me.GridRepartoInput.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridRepartoInput
        Me.GridView4.Name = "GridView4"
        Me.GridView4.OptionsBehavior.Editable = False
        Me.GridView4.OptionsBehavior.ReadOnly = True
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.BCancelarReparto)
        Me.PanelControl1.Controls.Add(Me.LabelControl5)
        Me.PanelControl1.Controls.Add(Me.BGrabarReparto)
        Me.PanelControl1.Controls.Add(Me.BEditarReparto)
        Me.PanelControl1.Controls.Add(Me.LabelControl4)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(415, 70)
        Me.PanelControl1.TabIndex = 2
        '
        'BCancelarReparto
        '
        Me.BCancelarReparto.Enabled = False
        Me.BCancelarReparto.Location = New System.Drawing.Point(322, 10)
        Me.BCancelarReparto.Name = "BCancelarReparto"
        Me.BCancelarReparto.Size = New System.Drawing.Size(93, 49)
        Me.BCancelarReparto.TabIndex = 10
        Me.BCancelarReparto.Text = "Cancelar"
        '
        'LabelControl5
        '
        Me.LabelControl5.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl5.Appearance.Options.UseFont = True
        Me.LabelControl5.Location = New System.Drawing.Point(20, 34)
        Me.LabelControl5.Name = "LabelControl5"
        Me.LabelControl5.Size = New System.Drawing.Size(105, 13)
        Me.LabelControl5.TabIndex = 9
        Me.LabelControl5.Text = "en varias fórmulas"
        '
        'BGrabarReparto
        '
        Me.BGrabarReparto.Enabled = False
        Me.BGrabarReparto.Location = New System.Drawing.Point(233, 10)
        Me.BGrabarReparto.Name = "BGrabarReparto"
        Me.BGrabarReparto.Size = New System.Drawing.Size(83, 49)
        Me.BGrabarReparto.TabIndex = 8
        Me.BGrabarReparto.Text = "Grabar"
        '
        'BEditarReparto
        '
        Me.BEditarReparto.Location = New System.Drawing.Point(144, 10)
        Me.BEditarReparto.Name = "BEditarReparto"
        Me.BEditarReparto.Size = New System.Drawing.Size(83, 49)
        Me.BEditarReparto.TabIndex = 7
        Me.BEditarReparto.Text = "Editar"
        '
        'LabelControl4
        '
        Me.LabelControl4.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl4.Appearance.Options.UseFont = True
        Me.LabelControl4.Location = New System.Drawing.Point(20, 15)
        Me.LabelControl4.Name = "LabelControl4"
        Me.LabelControl4.Size = New System.Drawing.Size(103, 13)
        Me.LabelControl4.TabIndex = 1
        Me.LabelControl4.Text = "Reparto del INPUT"
        '
        'XF_Formulas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1114, 637)
        Me.Controls.Add(Me.SplitC)
        Me.Controls.Add(Me.RibbonStatusBar)
        Me.Controls.Add(Me.RibbonControl)
        Me.Name = "XF_Formulas"
        Me.Ribbon = Me.RibbonControl
        Me.StatusBar = Me.RibbonStatusBar
        Me.Text = "STR - Fórmulas"
        CType(Me.RibbonControl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitC.ResumeLayout(False)
        CType(Me.GridFormula, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopFormulas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopFormulas.ResumeLayout(False)
        Me.PanelTopFormulas.PerformLayout()
        CType(Me.CoEstado.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CoAnulacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChVerActivas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitCLin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCLin.ResumeLayout(False)
        CType(Me.GridOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopOut.ResumeLayout(False)
        Me.PanelTopOut.PerformLayout()
        CType(Me.SplitCInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCInput.ResumeLayout(False)
        CType(Me.GridIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTopIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTopIn.ResumeLayout(False)
        Me.PanelTopIn.PerformLayout()
        CType(Me.GridRepartoInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RibbonControl As DevExpress.XtraBars.Ribbon.RibbonControl
    Friend WithEvents RibbonPage1 As DevExpress.XtraBars.Ribbon.RibbonPage
    Friend WithEvents RibbonPageGroup1 As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents RibbonStatusBar As DevExpress.XtraBars.Ribbon.RibbonStatusBar
    Friend WithEvents BBI_NuevaFormula As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Editar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Borrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupSalir As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents SplitC As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents BBI_Lista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_CopiarLista As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupLista As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents SplitCLin As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridFormula As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelTopFormulas As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridOut As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelTopOut As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridIn As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelTopIn As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBI_Imprimir As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_VistaPrevia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupActual As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents ChVerActivas As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BBI_TiposFormulas As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageTablasAuxiliares As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BBI_NuevaVersion As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BOutputBorrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BOutputEditar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BOutputNuevo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BInputBorrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BInputEditar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BInputNuevo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BBI_AnularFormula As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_ActivarFormula As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents LAnulacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoAnulacion As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LEstado As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoEstado As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BBI_Preparar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RibbonPageGroupPreparar As DevExpress.XtraBars.Ribbon.RibbonPageGroup
    Friend WithEvents BPanel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitCInput As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridRepartoInput As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BEditarReparto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BGrabarReparto As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCancelarReparto As DevExpress.XtraEditors.SimpleButton
End Class
