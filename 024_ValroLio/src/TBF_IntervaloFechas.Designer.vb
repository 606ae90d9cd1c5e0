<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TBF_IntervaloFechas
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TBF_IntervaloFechas))
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Aceptar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.lbl_FechaHasta = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_FechaDesde = New DevExpress.XtraEditors.LabelControl()
        Me.ce_FechaHasta = New DevExpress.XtraEditors.DateEdit()
        Me.ce_FechaDesde = New DevExpress.XtraEditors.DateEdit()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ce_FechaHasta.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ce_FechaHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ce_FechaDesde.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ce_FechaDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'barManager1
        '
        Me.barManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.bar2, Me.bar3})
        Me.barManager1.DockControls.Add(Me.barDockControlTop)
        Me.barManager1.DockControls.Add(Me.barDockControlBottom)
        Me.barManager1.DockControls.Add(Me.barDockControlLeft)
        Me.barManager1.DockControls.Add(Me.barDockControlRight)
        Me.barManager1.Form = Me
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Aceptar, Me.BBI_Cancelar})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 4
        Me.barManager1.StatusBar = Me.bar3
        '
        'bar2
        '
        Me.bar2.BarName = "Main menu"
        Me.bar2.DockCol = 0
        Me.bar2.DockRow = 0
        Me.bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Aceptar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar, True)})
        Me.bar2.OptionsBar.AllowQuickCustomization = False
        Me.bar2.OptionsBar.DisableClose = True
        Me.bar2.OptionsBar.DisableCustomization = True
        Me.bar2.OptionsBar.DrawBorder = False
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.RotateWhenVertical = False
        Me.bar2.Text = "Main menu"
        '
        'BBI_Aceptar
        '
        Me.BBI_Aceptar.Border = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.BBI_Aceptar.Caption = "&Aceptar"
        Me.BBI_Aceptar.Id = 2
        Me.BBI_Aceptar.ImageOptions.Image = My.Resources.Resources.Ok_16x16
        Me.BBI_Aceptar.ImageOptions.LargeImage = My.Resources.Resources.Ok_32x32
        Me.BBI_Aceptar.Name = "BBI_Aceptar"
        Me.BBI_Aceptar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cancelar
        '
        Me.BBI_Cancelar.Caption = "&Cancelar"
        Me.BBI_Cancelar.Id = 3
        Me.BBI_Cancelar.ImageOptions.Image = My.Resources.Resources.Cancel_16x16
        Me.BBI_Cancelar.Name = "BBI_Cancelar"
        Me.BBI_Cancelar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'bar3
        '
        Me.bar3.BarName = "Status bar"
        Me.bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.bar3.DockCol = 0
        Me.bar3.DockRow = 0
        Me.bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.bar3.OptionsBar.AllowQuickCustomization = False
        Me.bar3.OptionsBar.DrawDragBorder = False
        Me.bar3.OptionsBar.UseWholeRow = True
        Me.bar3.Text = "Status bar"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(301, 0)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 96)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(301, 20)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 96)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(221, 0)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(80, 96)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "&Aceptar"
        Me.BarButtonItem1.Id = 0
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "&Cancelar"
        Me.BarButtonItem2.Id = 1
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'Bar1
        '
        Me.Bar1.BarName = "Personalizada 4"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Right
        Me.Bar1.Text = "Personalizada 4"
        '
        'lbl_FechaHasta
        '
        Me.lbl_FechaHasta.Location = New System.Drawing.Point(24, 50)
        Me.lbl_FechaHasta.Name = "lbl_FechaHasta"
        Me.lbl_FechaHasta.Size = New System.Drawing.Size(31, 13)
        Me.lbl_FechaHasta.TabIndex = 7
        Me.lbl_FechaHasta.Text = "hasta:"
        '
        'lbl_FechaDesde
        '
        Me.lbl_FechaDesde.Location = New System.Drawing.Point(24, 24)
        Me.lbl_FechaDesde.Name = "lbl_FechaDesde"
        Me.lbl_FechaDesde.Size = New System.Drawing.Size(34, 13)
        Me.lbl_FechaDesde.TabIndex = 5
        Me.lbl_FechaDesde.Text = "Desde:"
        '
        'ce_FechaHasta
        '
        Me.ce_FechaHasta.EditValue = New Date(2020, 1, 16, 0, 0, 0, 0)
        Me.ce_FechaHasta.Location = New System.Drawing.Point(66, 47)
        Me.ce_FechaHasta.Name = "ce_FechaHasta"
        Me.ce_FechaHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ce_FechaHasta.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ce_FechaHasta.Properties.EditValueChangedDelay = 200
        Me.ce_FechaHasta.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.ce_FechaHasta.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ce_FechaHasta.Size = New System.Drawing.Size(113, 20)
        Me.ce_FechaHasta.TabIndex = 6
        '
        'ce_FechaDesde
        '
        Me.ce_FechaDesde.EditValue = New Date(2020, 1, 15, 0, 0, 0, 0)
        Me.ce_FechaDesde.Location = New System.Drawing.Point(66, 21)
        Me.ce_FechaDesde.Name = "ce_FechaDesde"
        Me.ce_FechaDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ce_FechaDesde.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ce_FechaDesde.Properties.EditValueChangedDelay = 200
        Me.ce_FechaDesde.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.ce_FechaDesde.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ce_FechaDesde.Size = New System.Drawing.Size(113, 20)
        Me.ce_FechaDesde.TabIndex = 4
        '
        'TBF_IntervaloFechas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(301, 116)
        Me.Controls.Add(Me.lbl_FechaHasta)
        Me.Controls.Add(Me.lbl_FechaDesde)
        Me.Controls.Add(Me.ce_FechaHasta)
        Me.Controls.Add(Me.ce_FechaDesde)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.IconOptions.LargeImage = CType(resources.GetObject("TBF_IntervaloFechas.IconOptions.LargeImage"), System.Drawing.Image)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(303, 148)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(303, 148)
        Me.Name = "TBF_IntervaloFechas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Intervalo de fechas"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ce_FechaHasta.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ce_FechaHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ce_FechaDesde.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ce_FechaDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend barManager1 As DevExpress.XtraBars.BarManager
    Friend bar2 As DevExpress.XtraBars.Bar
    Friend bar3 As DevExpress.XtraBars.Bar
    Friend barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Aceptar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cancelar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents lbl_FechaHasta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_FechaDesde As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ce_FechaHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ce_FechaDesde As DevExpress.XtraEditors.DateEdit
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
End Class
