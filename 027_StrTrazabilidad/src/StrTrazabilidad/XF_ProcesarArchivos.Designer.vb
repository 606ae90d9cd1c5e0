Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_ProcesarArchivos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_ProcesarArchivos))
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Iniciar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Detener = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Acciones = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cerrar = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.BSI_Log = New DevExpress.XtraBars.BarSubItem()
        Me.BBI_Copiar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Borrar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_NMaxFilas = New DevExpress.XtraBars.BarButtonItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.ListLog = New DevExpress.XtraEditors.ListBoxControl()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BarManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Iniciar, Me.BBI_Detener, Me.BBI_Cerrar, Me.BBI_Acciones, Me.BSI_Log, Me.BBI_Copiar, Me.BBI_Borrar, Me.BBI_NMaxFilas})
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.MaxItemId = 8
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
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Iniciar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Detener), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Acciones, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cerrar, True)})
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Menú principal"
        '
        'BBI_Iniciar
        '
        Me.BBI_Iniciar.Caption = "Iniciar"
        Me.BBI_Iniciar.Glyph = My.Resources.Imagenes.PlayDerecha
        Me.BBI_Iniciar.Id = 0
        Me.BBI_Iniciar.LargeGlyph = My.Resources.Imagenes.Start_32x32
        Me.BBI_Iniciar.Name = "BBI_Iniciar"
        Me.BBI_Iniciar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Detener
        '
        Me.BBI_Detener.Caption = "Detener"
        Me.BBI_Detener.Enabled = False
        Me.BBI_Detener.Glyph = My.Resources.Imagenes.Stop_16
        Me.BBI_Detener.Id = 1
        Me.BBI_Detener.Name = "BBI_Detener"
        Me.BBI_Detener.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Acciones
        '
        Me.BBI_Acciones.Caption = "Acciones"
        Me.BBI_Acciones.Id = 3
        Me.BBI_Acciones.Name = "BBI_Acciones"
        '
        'BBI_Cerrar
        '
        Me.BBI_Cerrar.Caption = "Cerrar"
        Me.BBI_Cerrar.Glyph = CType(resources.GetObject("BBI_Cerrar.Glyph"), System.Drawing.Image)
        Me.BBI_Cerrar.Id = 2
        Me.BBI_Cerrar.LargeGlyph = CType(resources.GetObject("BBI_Cerrar.LargeGlyph"), System.Drawing.Image)
        Me.BBI_Cerrar.Name = "BBI_Cerrar"
        Me.BBI_Cerrar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'Bar3
        '
        Me.Bar3.BarName = "Barra de estado"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BSI_Log)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Barra de estado"
        '
        'BSI_Log
        '
        Me.BSI_Log.Caption = "Log"
        Me.BSI_Log.Id = 4
        Me.BSI_Log.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Copiar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Borrar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_NMaxFilas)})
        Me.BSI_Log.Name = "BSI_Log"
        '
        'BBI_Copiar
        '
        Me.BBI_Copiar.Caption = "Copiar"
        Me.BBI_Copiar.Id = 5
        Me.BBI_Copiar.Name = "BBI_Copiar"
        '
        'BBI_Borrar
        '
        Me.BBI_Borrar.Caption = "Borrar"
        Me.BBI_Borrar.Id = 6
        Me.BBI_Borrar.Name = "BBI_Borrar"
        '
        'BBI_NMaxFilas
        '
        Me.BBI_NMaxFilas.Caption = "Nº máximo de filas"
        Me.BBI_NMaxFilas.Id = 7
        Me.BBI_NMaxFilas.Name = "BBI_NMaxFilas"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Size = New System.Drawing.Size(704, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 377)
        Me.barDockControlBottom.Size = New System.Drawing.Size(704, 25)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 53)
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 324)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(704, 53)
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 324)
        '
        'ListLog
        '
        Me.ListLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListLog.Location = New System.Drawing.Point(8, 61)
        Me.ListLog.Name = "ListLog"
        Me.ListLog.Size = New System.Drawing.Size(684, 312)
        Me.ListLog.TabIndex = 4
        '
        'XF_ProcesarArchivos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 402)
        Me.Controls.Add(Me.ListLog)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "XF_ProcesarArchivos"
        Me.Text = "Procesar archivos"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ListLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents BBI_Iniciar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Detener As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cerrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Acciones As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ListLog As DevExpress.XtraEditors.ListBoxControl
    Friend WithEvents BSI_Log As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BBI_Copiar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Borrar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_NMaxFilas As DevExpress.XtraBars.BarButtonItem
End Class
End Namespace
