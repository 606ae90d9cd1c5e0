<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMaestro_Jornadas
    Inherits NorsaNia.FMaestro

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DockManager = New DevExpress.XtraBars.Docking.DockManager(Me.components)
        Me.DckPnl_Filtros = New DevExpress.XtraBars.Docking.DockPanel()
        Me.DockPanel1_Container = New DevExpress.XtraBars.Docking.ControlContainer()
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.Pnl_Filtros = New DevExpress.XtraEditors.PanelControl()
        Me.lbl_Motivo = New DevExpress.XtraEditors.LabelControl()
        Me.cb_Estructura = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lbl_FechaHasta = New DevExpress.XtraEditors.LabelControl()
        Me.lbl_FechaDesde = New DevExpress.XtraEditors.LabelControl()
        Me.ce_FechaHasta = New DevExpress.XtraEditors.DateEdit()
        Me.ce_FechaDesde = New DevExpress.XtraEditors.DateEdit()
        CType(Me.DockManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DckPnl_Filtros.SuspendLayout()
        Me.DockPanel1_Container.SuspendLayout()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.Pnl_Filtros, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pnl_Filtros.SuspendLayout()
        CType(Me.cb_Estructura.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ce_FechaHasta.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ce_FechaHasta.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ce_FechaDesde.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ce_FechaDesde.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DockManager
        '
        Me.DockManager.DockingOptions.HidePanelsImmediately = DevExpress.XtraBars.Docking.Helpers.HidePanelsImmediatelyMode.Never
        Me.DockManager.Form = Me
        Me.DockManager.RootPanels.AddRange(New DevExpress.XtraBars.Docking.DockPanel() {Me.DckPnl_Filtros})
        Me.DockManager.TopZIndexControls.AddRange(New String() {"DevExpress.XtraBars.BarDockControl", "DevExpress.XtraBars.StandaloneBarDockControl", "System.Windows.Forms.StatusBar", "System.Windows.Forms.MenuStrip", "System.Windows.Forms.StatusStrip", "DevExpress.XtraBars.Ribbon.RibbonStatusBar", "DevExpress.XtraBars.Ribbon.RibbonControl", "DevExpress.XtraBars.Navigation.OfficeNavigationBar", "DevExpress.XtraBars.Navigation.TileNavPane", "DevExpress.XtraBars.TabFormControl", "DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl"})
        '
        'DckPnl_Filtros
        '
        Me.DckPnl_Filtros.Controls.Add(Me.DockPanel1_Container)
        Me.DckPnl_Filtros.Dock = DevExpress.XtraBars.Docking.DockingStyle.Left
        Me.DckPnl_Filtros.ID = New System.Guid("5fa773fe-5d3e-4c3f-96d8-7e6e457fa8aa")
        Me.DckPnl_Filtros.Location = New System.Drawing.Point(0, 49)
        Me.DckPnl_Filtros.Name = "DckPnl_Filtros"
        Me.DckPnl_Filtros.Options.AllowDockAsTabbedDocument = False
        Me.DckPnl_Filtros.Options.ShowCloseButton = False
        Me.DckPnl_Filtros.Options.ShowMaximizeButton = False
        Me.DckPnl_Filtros.OriginalSize = New System.Drawing.Size(219, 200)
        Me.DckPnl_Filtros.Size = New System.Drawing.Size(219, 437)
        Me.DckPnl_Filtros.Text = "Filtros de búsqueda"
        '
        'DockPanel1_Container
        '
        Me.DockPanel1_Container.Controls.Add(Me.PanelControl1)
        Me.DockPanel1_Container.Location = New System.Drawing.Point(3, 26)
        Me.DockPanel1_Container.Name = "DockPanel1_Container"
        Me.DockPanel1_Container.Size = New System.Drawing.Size(212, 408)
        Me.DockPanel1_Container.TabIndex = 0
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.Pnl_Filtros)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(212, 408)
        Me.PanelControl1.TabIndex = 0
        '
        'Pnl_Filtros
        '
        Me.Pnl_Filtros.Controls.Add(Me.lbl_Motivo)
        Me.Pnl_Filtros.Controls.Add(Me.cb_Estructura)
        Me.Pnl_Filtros.Controls.Add(Me.lbl_FechaHasta)
        Me.Pnl_Filtros.Controls.Add(Me.lbl_FechaDesde)
        Me.Pnl_Filtros.Controls.Add(Me.ce_FechaHasta)
        Me.Pnl_Filtros.Controls.Add(Me.ce_FechaDesde)
        Me.Pnl_Filtros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Pnl_Filtros.Location = New System.Drawing.Point(2, 2)
        Me.Pnl_Filtros.Name = "Pnl_Filtros"
        Me.Pnl_Filtros.Size = New System.Drawing.Size(208, 404)
        Me.Pnl_Filtros.TabIndex = 9
        '
        'lbl_Motivo
        '
        Me.lbl_Motivo.Location = New System.Drawing.Point(5, 14)
        Me.lbl_Motivo.Name = "lbl_Motivo"
        Me.lbl_Motivo.Size = New System.Drawing.Size(54, 13)
        Me.lbl_Motivo.TabIndex = 4
        Me.lbl_Motivo.Text = "Estructura:"
        '
        'cb_Estructura
        '
        Me.cb_Estructura.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_Estructura.Location = New System.Drawing.Point(65, 11)
        Me.cb_Estructura.Name = "cb_Estructura"
        Me.cb_Estructura.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cb_Estructura.Size = New System.Drawing.Size(127, 20)
        Me.cb_Estructura.TabIndex = 0
        '
        'lbl_FechaHasta
        '
        Me.lbl_FechaHasta.Location = New System.Drawing.Point(23, 74)
        Me.lbl_FechaHasta.Name = "lbl_FechaHasta"
        Me.lbl_FechaHasta.Size = New System.Drawing.Size(31, 13)
        Me.lbl_FechaHasta.TabIndex = 3
        Me.lbl_FechaHasta.Text = "hasta:"
        '
        'lbl_FechaDesde
        '
        Me.lbl_FechaDesde.Location = New System.Drawing.Point(23, 48)
        Me.lbl_FechaDesde.Name = "lbl_FechaDesde"
        Me.lbl_FechaDesde.Size = New System.Drawing.Size(34, 13)
        Me.lbl_FechaDesde.TabIndex = 1
        Me.lbl_FechaDesde.Text = "Desde:"
        '
        'ce_FechaHasta
        '
        Me.ce_FechaHasta.EditValue = New Date(2020, 1, 16, 0, 0, 0, 0)
        Me.ce_FechaHasta.Location = New System.Drawing.Point(65, 71)
        Me.ce_FechaHasta.Name = "ce_FechaHasta"
        Me.ce_FechaHasta.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ce_FechaHasta.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ce_FechaHasta.Properties.EditValueChangedDelay = 200
        Me.ce_FechaHasta.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.ce_FechaHasta.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ce_FechaHasta.Size = New System.Drawing.Size(113, 20)
        Me.ce_FechaHasta.TabIndex = 1
        '
        'ce_FechaDesde
        '
        Me.ce_FechaDesde.EditValue = New Date(2020, 1, 15, 0, 0, 0, 0)
        Me.ce_FechaDesde.Location = New System.Drawing.Point(65, 45)
        Me.ce_FechaDesde.Name = "ce_FechaDesde"
        Me.ce_FechaDesde.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ce_FechaDesde.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.ce_FechaDesde.Properties.EditValueChangedDelay = 200
        Me.ce_FechaDesde.Properties.EditValueChangedFiringMode = DevExpress.XtraEditors.Controls.EditValueChangedFiringMode.Buffered
        Me.ce_FechaDesde.Properties.Mask.UseMaskAsDisplayFormat = True
        Me.ce_FechaDesde.Size = New System.Drawing.Size(113, 20)
        Me.ce_FechaDesde.TabIndex = 0
        '
        'FrmMaestro_Jornadas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 512)
        Me.Controls.Add(Me.DckPnl_Filtros)
        Me.Name = "FrmMaestro_Jornadas"
        Me.Controls.SetChildIndex(Me.DckPnl_Filtros, 0)
        CType(Me.DockManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DckPnl_Filtros.ResumeLayout(False)
        Me.DockPanel1_Container.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.Pnl_Filtros, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pnl_Filtros.ResumeLayout(False)
        Me.Pnl_Filtros.PerformLayout()
        CType(Me.cb_Estructura.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ce_FechaHasta.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ce_FechaHasta.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ce_FechaDesde.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ce_FechaDesde.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents DockManager As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents DckPnl_Filtros As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents Pnl_Filtros As DevExpress.XtraEditors.PanelControl
    Friend WithEvents lbl_Motivo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cb_Estructura As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lbl_FechaHasta As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lbl_FechaDesde As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ce_FechaHasta As DevExpress.XtraEditors.DateEdit
    Friend WithEvents ce_FechaDesde As DevExpress.XtraEditors.DateEdit
End Class
