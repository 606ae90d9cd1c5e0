Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_TerceroPreguntar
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XF_TerceroPreguntar))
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
        Me.GrDestinatario = New DevExpress.XtraEditors.GroupControl()
        Me.PanelControl6 = New DevExpress.XtraEditors.PanelControl()
        Me.LNCentros = New DevExpress.XtraEditors.LabelControl()
        Me.LCentroNombre = New DevExpress.XtraEditors.LabelControl()
        Me.CoCentro = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LCentro = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl11 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl7 = New DevExpress.XtraEditors.PanelControl()
        Me.LNTerceros = New DevExpress.XtraEditors.LabelControl()
        Me.LTerceroNombre = New DevExpress.XtraEditors.LabelControl()
        Me.LTercero = New DevExpress.XtraEditors.LabelControl()
        Me.CoTercero = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LabelControl15 = New DevExpress.XtraEditors.LabelControl()
        Me.PanelControl8 = New DevExpress.XtraEditors.PanelControl()
        Me.LNTipos = New DevExpress.XtraEditors.LabelControl()
        Me.LTipo = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl18 = New DevExpress.XtraEditors.LabelControl()
        Me.CoTipo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LTipoNombre = New DevExpress.XtraEditors.LabelControl()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrDestinatario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDestinatario.SuspendLayout()
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl6.SuspendLayout()
        CType(Me.CoCentro.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl7.SuspendLayout()
        CType(Me.CoTercero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl8.SuspendLayout()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.BBI_Aceptar.Caption = "&Aceptar"
        Me.BBI_Aceptar.Id = 0
        Me.BBI_Aceptar.ImageOptions.Image = CType(resources.GetObject("BBI_Aceptar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Aceptar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Aceptar.ImageOptions.LargeImage"), System.Drawing.Image)
        Me.BBI_Aceptar.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F3)
        Me.BBI_Aceptar.Name = "BBI_Aceptar"
        Me.BBI_Aceptar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.BBI_Aceptar.ShortcutKeyDisplayString = "F3"
        '
        'BBI_Cancelar
        '
        Me.BBI_Cancelar.Caption = "Cancelar"
        Me.BBI_Cancelar.Id = 1
        Me.BBI_Cancelar.ImageOptions.Image = CType(resources.GetObject("BBI_Cancelar.ImageOptions.Image"), System.Drawing.Image)
        Me.BBI_Cancelar.ImageOptions.LargeImage = CType(resources.GetObject("BBI_Cancelar.ImageOptions.LargeImage"), System.Drawing.Image)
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
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(701, 53)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 186)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(701, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 53)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 133)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(701, 53)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 133)
        '
        'GrDestinatario
        '
        Me.GrDestinatario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDestinatario.Controls.Add(Me.PanelControl6)
        Me.GrDestinatario.Controls.Add(Me.PanelControl7)
        Me.GrDestinatario.Controls.Add(Me.PanelControl8)
        Me.GrDestinatario.Location = New System.Drawing.Point(12, 59)
        Me.GrDestinatario.Name = "GrDestinatario"
        Me.GrDestinatario.Size = New System.Drawing.Size(677, 111)
        Me.GrDestinatario.TabIndex = 4
        Me.GrDestinatario.Text = "BÚSQUEDA DE TERCERO"
        '
        'PanelControl6
        '
        Me.PanelControl6.Appearance.BackColor = System.Drawing.Color.Silver
        Me.PanelControl6.Appearance.Options.UseBackColor = True
        Me.PanelControl6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl6.Controls.Add(Me.LNCentros)
        Me.PanelControl6.Controls.Add(Me.LCentroNombre)
        Me.PanelControl6.Controls.Add(Me.CoCentro)
        Me.PanelControl6.Controls.Add(Me.LCentro)
        Me.PanelControl6.Controls.Add(Me.LabelControl11)
        Me.PanelControl6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl6.Location = New System.Drawing.Point(2, 76)
        Me.PanelControl6.Name = "PanelControl6"
        Me.PanelControl6.Size = New System.Drawing.Size(673, 28)
        Me.PanelControl6.TabIndex = 6
        '
        'LNCentros
        '
        Me.LNCentros.Appearance.BackColor = System.Drawing.Color.Silver
        Me.LNCentros.Appearance.ForeColor = System.Drawing.Color.White
        Me.LNCentros.Appearance.Options.UseBackColor = True
        Me.LNCentros.Appearance.Options.UseForeColor = True
        Me.LNCentros.Location = New System.Drawing.Point(280, 7)
        Me.LNCentros.Name = "LNCentros"
        Me.LNCentros.Size = New System.Drawing.Size(18, 13)
        Me.LNCentros.TabIndex = 5
        Me.LNCentros.Text = "300"
        '
        'LCentroNombre
        '
        Me.LCentroNombre.Location = New System.Drawing.Point(418, 7)
        Me.LCentroNombre.Name = "LCentroNombre"
        Me.LCentroNombre.Size = New System.Drawing.Size(70, 13)
        Me.LCentroNombre.TabIndex = 4
        Me.LCentroNombre.Text = "NombreCentro"
        '
        'CoCentro
        '
        Me.CoCentro.Location = New System.Drawing.Point(80, 4)
        Me.CoCentro.Name = "CoCentro"
        Me.CoCentro.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoCentro.Size = New System.Drawing.Size(197, 20)
        Me.CoCentro.TabIndex = 1
        '
        'LCentro
        '
        Me.LCentro.Location = New System.Drawing.Point(323, 7)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.Size = New System.Drawing.Size(52, 13)
        Me.LCentro.TabIndex = 3
        Me.LCentro.Text = "CodCentro"
        '
        'LabelControl11
        '
        Me.LabelControl11.Location = New System.Drawing.Point(16, 7)
        Me.LabelControl11.Name = "LabelControl11"
        Me.LabelControl11.Size = New System.Drawing.Size(33, 13)
        Me.LabelControl11.TabIndex = 0
        Me.LabelControl11.Text = "Centro"
        '
        'PanelControl7
        '
        Me.PanelControl7.Appearance.BackColor = System.Drawing.Color.Silver
        Me.PanelControl7.Appearance.Options.UseBackColor = True
        Me.PanelControl7.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl7.Controls.Add(Me.LNTerceros)
        Me.PanelControl7.Controls.Add(Me.LTerceroNombre)
        Me.PanelControl7.Controls.Add(Me.LTercero)
        Me.PanelControl7.Controls.Add(Me.CoTercero)
        Me.PanelControl7.Controls.Add(Me.LabelControl15)
        Me.PanelControl7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl7.Location = New System.Drawing.Point(2, 48)
        Me.PanelControl7.Name = "PanelControl7"
        Me.PanelControl7.Size = New System.Drawing.Size(673, 28)
        Me.PanelControl7.TabIndex = 5
        '
        'LNTerceros
        '
        Me.LNTerceros.Appearance.BackColor = System.Drawing.Color.Silver
        Me.LNTerceros.Appearance.ForeColor = System.Drawing.Color.White
        Me.LNTerceros.Appearance.Options.UseBackColor = True
        Me.LNTerceros.Appearance.Options.UseForeColor = True
        Me.LNTerceros.Location = New System.Drawing.Point(280, 7)
        Me.LNTerceros.Name = "LNTerceros"
        Me.LNTerceros.Size = New System.Drawing.Size(18, 13)
        Me.LNTerceros.TabIndex = 5
        Me.LNTerceros.Text = "300"
        '
        'LTerceroNombre
        '
        Me.LTerceroNombre.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTerceroNombre.Appearance.Options.UseFont = True
        Me.LTerceroNombre.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LTerceroNombre.Location = New System.Drawing.Point(418, 5)
        Me.LTerceroNombre.Name = "LTerceroNombre"
        Me.LTerceroNombre.Size = New System.Drawing.Size(99, 16)
        Me.LTerceroNombre.TabIndex = 4
        Me.LTerceroNombre.Text = "NombreTercero"
        '
        'LTercero
        '
        Me.LTercero.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTercero.Appearance.Options.UseFont = True
        Me.LTercero.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LTercero.Location = New System.Drawing.Point(323, 5)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.Size = New System.Drawing.Size(74, 16)
        Me.LTercero.TabIndex = 3
        Me.LTercero.Text = "CodTercero"
        '
        'CoTercero
        '
        Me.CoTercero.Location = New System.Drawing.Point(80, 4)
        Me.CoTercero.Name = "CoTercero"
        Me.CoTercero.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTercero.Size = New System.Drawing.Size(197, 20)
        Me.CoTercero.TabIndex = 1
        '
        'LabelControl15
        '
        Me.LabelControl15.Location = New System.Drawing.Point(16, 7)
        Me.LabelControl15.Name = "LabelControl15"
        Me.LabelControl15.Size = New System.Drawing.Size(37, 13)
        Me.LabelControl15.TabIndex = 0
        Me.LabelControl15.Text = "Tercero"
        '
        'PanelControl8
        '
        Me.PanelControl8.Appearance.BackColor = System.Drawing.Color.Silver
        Me.PanelControl8.Appearance.Options.UseBackColor = True
        Me.PanelControl8.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PanelControl8.Controls.Add(Me.LNTipos)
        Me.PanelControl8.Controls.Add(Me.LTipo)
        Me.PanelControl8.Controls.Add(Me.LabelControl18)
        Me.PanelControl8.Controls.Add(Me.CoTipo)
        Me.PanelControl8.Controls.Add(Me.LTipoNombre)
        Me.PanelControl8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl8.Location = New System.Drawing.Point(2, 20)
        Me.PanelControl8.Name = "PanelControl8"
        Me.PanelControl8.Size = New System.Drawing.Size(673, 28)
        Me.PanelControl8.TabIndex = 4
        '
        'LNTipos
        '
        Me.LNTipos.Appearance.BackColor = System.Drawing.Color.Silver
        Me.LNTipos.Appearance.ForeColor = System.Drawing.Color.White
        Me.LNTipos.Appearance.Options.UseBackColor = True
        Me.LNTipos.Appearance.Options.UseForeColor = True
        Me.LNTipos.Location = New System.Drawing.Point(280, 7)
        Me.LNTipos.Name = "LNTipos"
        Me.LNTipos.Size = New System.Drawing.Size(18, 13)
        Me.LNTipos.TabIndex = 2
        Me.LNTipos.Text = "300"
        '
        'LTipo
        '
        Me.LTipo.Location = New System.Drawing.Point(323, 7)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.Size = New System.Drawing.Size(39, 13)
        Me.LTipo.TabIndex = 3
        Me.LTipo.Text = "CodTipo"
        '
        'LabelControl18
        '
        Me.LabelControl18.Location = New System.Drawing.Point(16, 7)
        Me.LabelControl18.Name = "LabelControl18"
        Me.LabelControl18.Size = New System.Drawing.Size(20, 13)
        Me.LabelControl18.TabIndex = 0
        Me.LabelControl18.Text = "Tipo"
        '
        'CoTipo
        '
        Me.CoTipo.Location = New System.Drawing.Point(80, 4)
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoTipo.Size = New System.Drawing.Size(197, 20)
        Me.CoTipo.TabIndex = 1
        '
        'LTipoNombre
        '
        Me.LTipoNombre.Location = New System.Drawing.Point(418, 7)
        Me.LTipoNombre.Name = "LTipoNombre"
        Me.LTipoNombre.Size = New System.Drawing.Size(57, 13)
        Me.LTipoNombre.TabIndex = 4
        Me.LTipoNombre.Text = "NombreTipo"
        '
        'XF_TerceroPreguntar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(701, 209)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrDestinatario)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.KeyPreview = True
        Me.Name = "XF_TerceroPreguntar"
        Me.Text = "Preguntar tercero"
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrDestinatario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDestinatario.ResumeLayout(False)
        CType(Me.PanelControl6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl6.ResumeLayout(False)
        Me.PanelControl6.PerformLayout()
        CType(Me.CoCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl7.ResumeLayout(False)
        Me.PanelControl7.PerformLayout()
        CType(Me.CoTercero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelControl8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl8.ResumeLayout(False)
        Me.PanelControl8.PerformLayout()
        CType(Me.CoTipo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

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
    Friend WithEvents GrDestinatario As DevExpress.XtraEditors.GroupControl
    Friend WithEvents PanelControl6 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LNCentros As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LCentroNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoCentro As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LCentro As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl11 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl7 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LNTerceros As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTerceroNombre As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTercero As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoTercero As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelControl8 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LNTipos As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LTipo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl18 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents CoTipo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LTipoNombre As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
