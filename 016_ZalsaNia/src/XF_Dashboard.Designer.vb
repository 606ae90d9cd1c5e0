<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_Dashboard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_Dashboard))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Actualizar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Info = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_VistaPrevia = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_GuardarLayout = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BSI_Cargando = New DevExpress.XtraBars.BarStaticItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.BSI_Layout = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_LeerLayout = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_GuardarLayout2 = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_GuardarLayoutComo = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_AbrirCarpetaDeLayout = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BBI_Layout = New DevExpress.XtraBars.BarButtonItem()
        Me.BarSubItem1 = New DevExpress.XtraBars.BarSubItem()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BCargarDashboard = New DevExpress.XtraEditors.SimpleButton()
        Me.TimerCargaDatos = New System.Windows.Forms.Timer(Me.components)
        Me.LInfoCargaAutomatica = New DevExpress.XtraEditors.LabelControl()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barManager1
        '
        Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar1, Me.bar2, Me.bar3})
        Me.barManager1.DockControls.Add(Me.barDockControlTop)
        Me.barManager1.DockControls.Add(Me.barDockControlBottom)
        Me.barManager1.DockControls.Add(Me.barDockControlLeft)
        Me.barManager1.DockControls.Add(Me.barDockControlRight)
        Me.barManager1.Form = Me
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Cerrar, Me.BBI_Layout, Me.BarSubItem1, Me.BSI_Layout, Me.BBI_LeerLayout, Me.BBI_GuardarLayout2, Me.BBI_GuardarLayoutComo, Me.BBI_GuardarLayout, Me.BBI_AbrirCarpetaDeLayout, Me.BBI_VistaPrevia, Me.BBI_Actualizar, Me.BBI_Info, Me.BSI_Cargando})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 15
        Me.barManager1.StatusBar = Me.bar3
        '
        'bar1
        '
        Me.bar1.BarName = "Tools"
        Me.bar1.DockCol = 0
        Me.bar1.DockRow = 1
        Me.bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar1.Text = "Tools"
        '
        'bar2
        '
        Me.bar2.BarName = "Main menu"
        Me.bar2.DockCol = 0
        Me.bar2.DockRow = 0
        Me.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Actualizar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Info), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_VistaPrevia, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_GuardarLayout, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Cargando)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_Actualizar
        '
        Me.BBI_Actualizar.Caption = "(F5) Actualizar"
        Me.BBI_Actualizar.Id = 10
        Me.BBI_Actualizar.ImageOptions.SvgImage = My.Resources.Resources.changeview
        Me.BBI_Actualizar.Name = "BBI_Actualizar"
        '
        'BBI_Info
        '
        Me.BBI_Info.Caption = "Info"
        Me.BBI_Info.Id = 12
        Me.BBI_Info.ImageOptions.SvgImage = My.Resources.Resources.about
        Me.BBI_Info.Name = "BBI_Info"
        '
        'BBI_VistaPrevia
        '
        Me.BBI_VistaPrevia.Caption = "Vista previa"
        Me.BBI_VistaPrevia.Id = 9
        Me.BBI_VistaPrevia.ImageOptions.SvgImage = My.Resources.Resources.preview
        Me.BBI_VistaPrevia.Name = "BBI_VistaPrevia"
        '
        'BBI_GuardarLayout
        '
        Me.BBI_GuardarLayout.Caption = "Guardar layout"
        Me.BBI_GuardarLayout.Id = 7
        Me.BBI_GuardarLayout.ImageOptions.SvgImage = My.Resources.Resources.save
        Me.BBI_GuardarLayout.Name = "BBI_GuardarLayout"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "(F11) - Cerrar"
        Me.BBI_Cerrar.Id = 0
        Me.BBI_Cerrar.ImageOptions.SvgImage = My.Resources.Resources.clearheaderandfooter
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
        Me.BBI_Cerrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        '
        'BSI_Cargando
        '
        Me.BSI_Cargando.Caption = "Cargando"
        Me.BSI_Cargando.Id = 14
        Me.BSI_Cargando.ImageOptions.SvgImage = My.Resources.Resources.bo_unknown
        Me.BSI_Cargando.Name = "BSI_Cargando"
        Me.BSI_Cargando.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.BSI_Cargando.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'bar3
        '
        Me.bar3.BarName = "Status bar"
        Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Layout)})
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'BSI_Layout
        '
        Me.BSI_Layout.Caption = "Layout"
        Me.BSI_Layout.Id = 3
        Me.BSI_Layout.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_LeerLayout), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_GuardarLayout2), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_GuardarLayoutComo), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_AbrirCarpetaDeLayout)})
        Me.BSI_Layout.Name = "BSI_Layout"
        '
        'BBI_LeerLayout
        '
        Me.BBI_LeerLayout.Caption = "Leer"
        Me.BBI_LeerLayout.Id = 4
        Me.BBI_LeerLayout.Name = "BBI_LeerLayout"
        '
        'BBI_GuardarLayout2
        '
        Me.BBI_GuardarLayout2.Caption = "Guardar"
        Me.BBI_GuardarLayout2.Id = 5
        Me.BBI_GuardarLayout2.ImageOptions.Image = CType(resources.GetObject("BBI_GuardarLayout2.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_GuardarLayout2.ImageOptions.LargeImage = CType(resources.GetObject("BBI_GuardarLayout2.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_GuardarLayout2.Name = "BBI_GuardarLayout2"
        '
        'BBI_GuardarLayoutComo
        '
        Me.BBI_GuardarLayoutComo.Caption = "Guardar como..."
        Me.BBI_GuardarLayoutComo.Id = 6
        Me.BBI_GuardarLayoutComo.Name = "BBI_GuardarLayoutComo"
        '
        'BBI_AbrirCarpetaDeLayout
        '
        Me.BBI_AbrirCarpetaDeLayout.Caption = "Abrir carpeta de layout"
        Me.BBI_AbrirCarpetaDeLayout.Id = 8
        Me.BBI_AbrirCarpetaDeLayout.Name = "BBI_AbrirCarpetaDeLayout"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(632, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 448)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(632, 22)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 45)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 403)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(632, 45)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 403)
        '
        'BBI_Layout
        '
        Me.BBI_Layout.Caption = "Layout"
        Me.BBI_Layout.Id = 1
        Me.BBI_Layout.Name = "BBI_Layout"
        '
        'BarSubItem1
        '
        Me.BarSubItem1.Caption = "Layout"
        Me.BarSubItem1.Id = 2
        Me.BarSubItem1.Name = "BarSubItem1"
        '
        'BCargarDashboard
        '
        Me.BCargarDashboard.ImageOptions.Image = CType(resources.GetObject("BCargarDashboard.ImageOptions.Image"), System.Drawing.Image)
        Me.BCargarDashboard.Location = New System.Drawing.Point(27, 83)
        Me.BCargarDashboard.Name = "BCargarDashboard"
        Me.BCargarDashboard.Size = New System.Drawing.Size(223, 95)
        Me.BCargarDashboard.TabIndex = 4
        Me.BCargarDashboard.Text = "(F5) Cargar datos"
        '
        'LInfoCargaAutomatica
        '
        Me.LInfoCargaAutomatica.Location = New System.Drawing.Point(27, 204)
        Me.LInfoCargaAutomatica.Name = "LInfoCargaAutomatica"
        Me.LInfoCargaAutomatica.Size = New System.Drawing.Size(12, 13)
        Me.LInfoCargaAutomatica.TabIndex = 9
        Me.LInfoCargaAutomatica.Text = "..."
        '
        'XF_Dashboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(632, 470)
        Me.Controls.Add(Me.LInfoCargaAutomatica)
        Me.Controls.Add(Me.BCargarDashboard)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_Dashboard"
        Me.Text = "ZalsaNia"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend barManager1 As DevExpress.XtraBars.BarManager
    Friend bar1 As DevExpress.XtraBars.Bar
    Friend bar2 As DevExpress.XtraBars.Bar
    Friend bar3 As DevExpress.XtraBars.Bar
    Friend barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Layout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_GuardarLayout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Layout As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_LeerLayout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_GuardarLayout2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_GuardarLayoutComo As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_AbrirCarpetaDeLayout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_VistaPrevia As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BBI_Actualizar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BCargarDashboard As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TimerCargaDatos As Timer
    Friend WithEvents LInfoCargaAutomatica As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BBI_Info As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BSI_Cargando As DevExpress.XtraBars.BarStaticItem
End Class
