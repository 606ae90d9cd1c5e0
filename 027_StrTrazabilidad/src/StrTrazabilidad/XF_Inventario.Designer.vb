Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_Inventario
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Inventario))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Aceptar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.PanelControlTop = New DevExpress.XtraEditors.PanelControl()
        Me.SL_Almacen = New DevExpress.XtraEditors.SearchLookUpEdit()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LAlmacen = New System.Windows.Forms.Label()
        Me.TFecha = New DevExpress.XtraEditors.ButtonEdit()
        Me.LFecha = New DevExpress.XtraEditors.LabelControl()
        Me.TNombre = New DevExpress.XtraEditors.TextEdit()
        Me.LNombre = New DevExpress.XtraEditors.LabelControl()
        Me.TInventario = New DevExpress.XtraEditors.TextEdit()
        Me.LInventario = New DevExpress.XtraEditors.LabelControl()
        Me.GridControlInv = New DevExpress.XtraGrid.GridControl()
        Me.GridView4 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageLineas = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelControlLinTop = New DevExpress.XtraEditors.PanelControl()
        Me.BBorrar = New DevExpress.XtraEditors.SimpleButton()
        Me.BEditar = New DevExpress.XtraEditors.SimpleButton()
        Me.BNuevo = New DevExpress.XtraEditors.SimpleButton()
        Me.XtraTabPageObs = New DevExpress.XtraTab.XtraTabPage()
        Me.TObservacion = New DevExpress.XtraEditors.MemoEdit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControlTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlTop.SuspendLayout()
        CType(Me.SL_Almacen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TInventario.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControlInv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageLineas.SuspendLayout()
        CType(Me.PanelControlLinTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControlLinTop.SuspendLayout()
        Me.XtraTabPageObs.SuspendLayout()
        CType(Me.TObservacion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Aceptar, Me.BBI_Cancelar})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 2
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Herramientas"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.Text = "Herramientas"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Menú principal"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Aceptar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Menú principal"
        '
        'BBI_Aceptar
        '
        Me.BBI_Aceptar.Caption = "(F3) &Aceptar"
        Me.BBI_Aceptar.Glyph = CType(resources.GetObject("BBI_Aceptar.Glyph"), System.Drawing.Image)
        Me.BBI_Aceptar.Id = 0
        Me.BBI_Aceptar.LargeGlyph = CType(resources.GetObject("BBI_Aceptar.LargeGlyph"), System.Drawing.Image)
        Me.BBI_Aceptar.Name = "BBI_Aceptar"
        Me.BBI_Aceptar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cancelar
        '
        Me.BBI_Cancelar.Caption = "Cancelar"
        Me.BBI_Cancelar.Glyph = CType(resources.GetObject("BBI_Cancelar.Glyph"), System.Drawing.Image)
        Me.BBI_Cancelar.Id = 1
        Me.BBI_Cancelar.LargeGlyph = CType(resources.GetObject("BBI_Cancelar.LargeGlyph"), System.Drawing.Image)
        Me.BBI_Cancelar.Name = "BBI_Cancelar"
        Me.BBI_Cancelar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar3
        '
        Me.Bar3.BarName = "Barra de estado"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Barra de estado"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(3, 3)
        Me.barDockControlTop.Size = New System.Drawing.Size(702, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(3, 404)
        Me.barDockControlBottom.Size = New System.Drawing.Size(702, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(3, 56)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 348)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(705, 56)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 348)
        '
        'PanelControlTop
        '
        Me.PanelControlTop.Controls.Add(Me.SL_Almacen)
        Me.PanelControlTop.Controls.Add(Me.LAlmacen)
        Me.PanelControlTop.Controls.Add(Me.TFecha)
        Me.PanelControlTop.Controls.Add(Me.LFecha)
        Me.PanelControlTop.Controls.Add(Me.TNombre)
        Me.PanelControlTop.Controls.Add(Me.LNombre)
        Me.PanelControlTop.Controls.Add(Me.TInventario)
        Me.PanelControlTop.Controls.Add(Me.LInventario)
        Me.PanelControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlTop.Location = New System.Drawing.Point(3, 56)
        Me.PanelControlTop.Name = "PanelControlTop"
        Me.PanelControlTop.Size = New System.Drawing.Size(702, 80)
        Me.PanelControlTop.TabIndex = 4
        '
        'SL_Almacen
        '
        Me.SL_Almacen.Location = New System.Drawing.Point(246, 41)
        Me.SL_Almacen.Name = "SL_Almacen"
        Me.SL_Almacen.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SL_Almacen.Properties.View = Me.GridView1
        Me.SL_Almacen.Size = New System.Drawing.Size(198, 20)
        Me.SL_Almacen.TabIndex = 214
        Me.SL_Almacen.Tag = "TIPO_ARTICULO"
        '
        'GridView1
        '
        Me.GridView1.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.RowFocus
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LAlmacen
        '
        Me.LAlmacen.AutoSize = True
        Me.LAlmacen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LAlmacen.Location = New System.Drawing.Point(193, 44)
        Me.LAlmacen.Name = "LAlmacen"
        Me.LAlmacen.Size = New System.Drawing.Size(47, 13)
        Me.LAlmacen.TabIndex = 213
        Me.LAlmacen.Text = "Almacén"
        Me.LAlmacen.Visible = False
        '
        'TFecha
        '
        Me.TFecha.Location = New System.Drawing.Point(68, 41)
        Me.TFecha.MenuManager = Me.BarManager1
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.TFecha.Size = New System.Drawing.Size(100, 20)
        Me.TFecha.TabIndex = 5
        '
        'LFecha
        '
        Me.LFecha.Location = New System.Drawing.Point(12, 44)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.Size = New System.Drawing.Size(29, 13)
        Me.LFecha.TabIndex = 4
        Me.LFecha.Text = "Fecha"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(246, 15)
        Me.TNombre.MenuManager = Me.BarManager1
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(437, 20)
        Me.TNombre.TabIndex = 3
        '
        'LNombre
        '
        Me.LNombre.Location = New System.Drawing.Point(196, 18)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.Size = New System.Drawing.Size(37, 13)
        Me.LNombre.TabIndex = 2
        Me.LNombre.Text = "Nombre"
        '
        'TInventario
        '
        Me.TInventario.Enabled = False
        Me.TInventario.Location = New System.Drawing.Point(68, 15)
        Me.TInventario.MenuManager = Me.BarManager1
        Me.TInventario.Name = "TInventario"
        Me.TInventario.Properties.Appearance.Options.UseTextOptions = True
        Me.TInventario.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.TInventario.Size = New System.Drawing.Size(100, 20)
        Me.TInventario.TabIndex = 1
        '
        'LInventario
        '
        Me.LInventario.Location = New System.Drawing.Point(12, 18)
        Me.LInventario.Name = "LInventario"
        Me.LInventario.Size = New System.Drawing.Size(50, 13)
        Me.LInventario.TabIndex = 0
        Me.LInventario.Text = "Inventario"
        '
        'GridControlInv
        '
        Me.GridControlInv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlInv.Location = New System.Drawing.Point(3, 52)
        Me.GridControlInv.MainView = Me.GridView4
        Me.GridControlInv.Name = "GridControlInv"
        Me.GridControlInv.Size = New System.Drawing.Size(690, 185)
        Me.GridControlInv.TabIndex = 9
        Me.GridControlInv.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView4})
        '
        'GridView4
        '
        Me.GridView4.GridControl = Me.GridControlInv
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
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(3, 136)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageLineas
        Me.XtraTabC.Size = New System.Drawing.Size(702, 268)
        Me.XtraTabC.TabIndex = 14
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageLineas, Me.XtraTabPageObs})
        '
        'XtraTabPageLineas
        '
        Me.XtraTabPageLineas.Controls.Add(Me.GridControlInv)
        Me.XtraTabPageLineas.Controls.Add(Me.PanelControlLinTop)
        Me.XtraTabPageLineas.Name = "XtraTabPageLineas"
        Me.XtraTabPageLineas.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageLineas.Size = New System.Drawing.Size(696, 240)
        Me.XtraTabPageLineas.Text = "Líneas"
        '
        'PanelControlLinTop
        '
        Me.PanelControlLinTop.Controls.Add(Me.BBorrar)
        Me.PanelControlLinTop.Controls.Add(Me.BEditar)
        Me.PanelControlLinTop.Controls.Add(Me.BNuevo)
        Me.PanelControlLinTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControlLinTop.Enabled = False
        Me.PanelControlLinTop.Location = New System.Drawing.Point(3, 3)
        Me.PanelControlLinTop.Name = "PanelControlLinTop"
        Me.PanelControlLinTop.Size = New System.Drawing.Size(690, 49)
        Me.PanelControlLinTop.TabIndex = 10
        '
        'BBorrar
        '
        Me.BBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.BBorrar.Location = New System.Drawing.Point(174, 10)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.Size = New System.Drawing.Size(75, 29)
        Me.BBorrar.TabIndex = 2
        Me.BBorrar.Text = "Borrar"
        '
        'BEditar
        '
        Me.BEditar.Image = CType(resources.GetObject("BEditar.Image"), System.Drawing.Image)
        Me.BEditar.Location = New System.Drawing.Point(89, 10)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.Size = New System.Drawing.Size(75, 29)
        Me.BEditar.TabIndex = 1
        Me.BEditar.Text = "Editar"
        '
        'BNuevo
        '
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.Location = New System.Drawing.Point(5, 10)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.Size = New System.Drawing.Size(75, 29)
        Me.BNuevo.TabIndex = 0
        Me.BNuevo.Text = "Nuevo"
        '
        'XtraTabPageObs
        '
        Me.XtraTabPageObs.Controls.Add(Me.TObservacion)
        Me.XtraTabPageObs.Name = "XtraTabPageObs"
        Me.XtraTabPageObs.Padding = New System.Windows.Forms.Padding(3)
        Me.XtraTabPageObs.Size = New System.Drawing.Size(696, 240)
        Me.XtraTabPageObs.Text = "Observaciones"
        '
        'TObservacion
        '
        Me.TObservacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservacion.Location = New System.Drawing.Point(3, 3)
        Me.TObservacion.MenuManager = Me.BarManager1
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.Size = New System.Drawing.Size(690, 234)
        Me.TObservacion.TabIndex = 0
        '
        'XF_Inventario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(708, 430)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelControlTop)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_Inventario"
        Me.Padding = New System.Windows.Forms.Padding(3)
        Me.Text = "Inventario"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControlTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlTop.ResumeLayout(False)
        Me.PanelControlTop.PerformLayout()
        CType(Me.SL_Almacen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TNombre.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TInventario.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControlInv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageLineas.ResumeLayout(False)
        CType(Me.PanelControlLinTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControlLinTop.ResumeLayout(False)
        Me.XtraTabPageObs.ResumeLayout(False)
        CType(Me.TObservacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BBI_Aceptar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cancelar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents PanelControlTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GridControlInv As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView4 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents TNombre As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TInventario As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LInventario As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TFecha As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents LFecha As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SL_Almacen As DevExpress.XtraEditors.SearchLookUpEdit
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LAlmacen As System.Windows.Forms.Label
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageLineas As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelControlLinTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents XtraTabPageObs As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TObservacion As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents BBorrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BEditar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BNuevo As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
