<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDocEmail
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
        Me.barManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.bar1 = New DevExpress.XtraBars.Bar()
        Me.bar2 = New DevExpress.XtraBars.Bar()
        Me.BBI_Enviar = New DevExpress.XtraBars.BarButtonItem()
        Me.BBI_Cancelar = New DevExpress.XtraBars.BarButtonItem()
        Me.bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.GrDestinatarios = New DevExpress.XtraEditors.GroupControl()
        Me.TCCO = New DevExpress.XtraEditors.TextEdit()
        Me.LCCO = New DevExpress.XtraEditors.LabelControl()
        Me.TCC = New DevExpress.XtraEditors.TextEdit()
        Me.LCC = New DevExpress.XtraEditors.LabelControl()
        Me.TPara = New DevExpress.XtraEditors.TextEdit()
        Me.LPara = New DevExpress.XtraEditors.LabelControl()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.GrContenido = New DevExpress.XtraEditors.GroupControl()
        Me.TCuerpo = New DevExpress.XtraEditors.MemoEdit()
        Me.LCuerpo = New DevExpress.XtraEditors.LabelControl()
        Me.TAsunto = New DevExpress.XtraEditors.TextEdit()
        Me.LAsunto = New DevExpress.XtraEditors.LabelControl()
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrDestinatarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrDestinatarios.SuspendLayout()
        CType(Me.TCCO.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TCC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TPara.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrContenido, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrContenido.SuspendLayout()
        CType(Me.TCuerpo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TAsunto.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.barManager1.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.BBI_Enviar, Me.BBI_Cancelar})
        Me.barManager1.MainMenu = Me.bar2
        Me.barManager1.MaxItemId = 2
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
        Me.bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Enviar), New DevExpress.XtraBars.LinkPersistInfo(Me.BBI_Cancelar)})
        Me.bar2.OptionsBar.MultiLine = True
        Me.bar2.OptionsBar.UseWholeRow = True
        Me.bar2.Text = "Main menu"
        '
        'BBI_Enviar
        '
        Me.BBI_Enviar.Caption = "Enviar"
        Me.BBI_Enviar.Id = 0
        Me.BBI_Enviar.ImageOptions.SvgImage = Global.CalriRia.My.Resources.Resources.glyph_mail
        Me.BBI_Enviar.Name = "BBI_Enviar"
        Me.BBI_Enviar.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        '
        'BBI_Cancelar
        '
        Me.BBI_Cancelar.Caption = "Cancelar"
        Me.BBI_Cancelar.Id = 1
        Me.BBI_Cancelar.ImageOptions.SvgImage = Global.CalriRia.My.Resources.Resources.close1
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
        Me.barDockControlTop.Location = New System.Drawing.Point(4, 4)
        Me.barDockControlTop.Manager = Me.barManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(750, 45)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(4, 441)
        Me.barDockControlBottom.Manager = Me.barManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(750, 20)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(4, 49)
        Me.barDockControlLeft.Manager = Me.barManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 392)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(754, 49)
        Me.barDockControlRight.Manager = Me.barManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 392)
        '
        'GrDestinatarios
        '
        Me.GrDestinatarios.Controls.Add(Me.TCCO)
        Me.GrDestinatarios.Controls.Add(Me.LCCO)
        Me.GrDestinatarios.Controls.Add(Me.TCC)
        Me.GrDestinatarios.Controls.Add(Me.LCC)
        Me.GrDestinatarios.Controls.Add(Me.TPara)
        Me.GrDestinatarios.Controls.Add(Me.LPara)
        Me.GrDestinatarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.GrDestinatarios.Location = New System.Drawing.Point(4, 49)
        Me.GrDestinatarios.Name = "GrDestinatarios"
        Me.GrDestinatarios.Size = New System.Drawing.Size(750, 112)
        Me.GrDestinatarios.TabIndex = 5
        Me.GrDestinatarios.Text = "Destinatarios"
        '
        'TCCO
        '
        Me.TCCO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCCO.Location = New System.Drawing.Point(54, 81)
        Me.TCCO.MenuManager = Me.barManager1
        Me.TCCO.Name = "TCCO"
        Me.TCCO.Size = New System.Drawing.Size(683, 20)
        Me.TCCO.TabIndex = 5
        '
        'LCCO
        '
        Me.LCCO.Location = New System.Drawing.Point(14, 84)
        Me.LCCO.Name = "LCCO"
        Me.LCCO.Size = New System.Drawing.Size(22, 13)
        Me.LCCO.TabIndex = 4
        Me.LCCO.Text = "CCO"
        '
        'TCC
        '
        Me.TCC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCC.Location = New System.Drawing.Point(54, 55)
        Me.TCC.MenuManager = Me.barManager1
        Me.TCC.Name = "TCC"
        Me.TCC.Size = New System.Drawing.Size(683, 20)
        Me.TCC.TabIndex = 3
        '
        'LCC
        '
        Me.LCC.Location = New System.Drawing.Point(14, 58)
        Me.LCC.Name = "LCC"
        Me.LCC.Size = New System.Drawing.Size(14, 13)
        Me.LCC.TabIndex = 2
        Me.LCC.Text = "CC"
        '
        'TPara
        '
        Me.TPara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPara.Location = New System.Drawing.Point(54, 29)
        Me.TPara.MenuManager = Me.barManager1
        Me.TPara.Name = "TPara"
        Me.TPara.Size = New System.Drawing.Size(683, 20)
        Me.TPara.TabIndex = 1
        '
        'LPara
        '
        Me.LPara.Location = New System.Drawing.Point(14, 32)
        Me.LPara.Name = "LPara"
        Me.LPara.Size = New System.Drawing.Size(22, 13)
        Me.LPara.TabIndex = 0
        Me.LPara.Text = "Para"
        '
        'PanelTop
        '
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(4, 161)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(750, 12)
        Me.PanelTop.TabIndex = 10
        '
        'GrContenido
        '
        Me.GrContenido.Controls.Add(Me.TCuerpo)
        Me.GrContenido.Controls.Add(Me.LCuerpo)
        Me.GrContenido.Controls.Add(Me.TAsunto)
        Me.GrContenido.Controls.Add(Me.LAsunto)
        Me.GrContenido.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrContenido.Location = New System.Drawing.Point(4, 173)
        Me.GrContenido.Name = "GrContenido"
        Me.GrContenido.Size = New System.Drawing.Size(750, 268)
        Me.GrContenido.TabIndex = 11
        Me.GrContenido.Text = "Contenido"
        '
        'TCuerpo
        '
        Me.TCuerpo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCuerpo.Location = New System.Drawing.Point(55, 55)
        Me.TCuerpo.MenuManager = Me.barManager1
        Me.TCuerpo.Name = "TCuerpo"
        Me.TCuerpo.Size = New System.Drawing.Size(682, 208)
        Me.TCuerpo.TabIndex = 3
        '
        'LCuerpo
        '
        Me.LCuerpo.Location = New System.Drawing.Point(14, 58)
        Me.LCuerpo.Name = "LCuerpo"
        Me.LCuerpo.Size = New System.Drawing.Size(35, 13)
        Me.LCuerpo.TabIndex = 2
        Me.LCuerpo.Text = "Cuerpo"
        '
        'TAsunto
        '
        Me.TAsunto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TAsunto.Location = New System.Drawing.Point(54, 29)
        Me.TAsunto.MenuManager = Me.barManager1
        Me.TAsunto.Name = "TAsunto"
        Me.TAsunto.Size = New System.Drawing.Size(683, 20)
        Me.TAsunto.TabIndex = 1
        '
        'LAsunto
        '
        Me.LAsunto.Location = New System.Drawing.Point(14, 32)
        Me.LAsunto.Name = "LAsunto"
        Me.LAsunto.Size = New System.Drawing.Size(34, 13)
        Me.LAsunto.TabIndex = 0
        Me.LAsunto.Text = "Asunto"
        '
        'FrmDocEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 465)
        Me.Controls.Add(Me.GrContenido)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.GrDestinatarios)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Name = "FrmDocEmail"
        Me.Padding = New System.Windows.Forms.Padding(4)
        Me.Text = "Enviar documentos por email"
        CType(Me.barManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrDestinatarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrDestinatarios.ResumeLayout(False)
        Me.GrDestinatarios.PerformLayout()
        CType(Me.TCCO.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TCC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TPara.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrContenido, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrContenido.ResumeLayout(False)
        Me.GrContenido.PerformLayout()
        CType(Me.TCuerpo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TAsunto.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents barManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BBI_Enviar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BBI_Cancelar As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents GrDestinatarios As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TCCO As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LCCO As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TCC As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LCC As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TPara As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LPara As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents GrContenido As DevExpress.XtraEditors.GroupControl
    Friend WithEvents TCuerpo As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents LCuerpo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TAsunto As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LAsunto As DevExpress.XtraEditors.LabelControl
End Class
