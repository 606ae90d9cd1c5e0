<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents TS As System.Windows.Forms.ToolStrip
    Friend WithEvents TSC_Tipo As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Subir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Bajar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSS1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Formulario As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Clonar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Ver As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents SC As System.Windows.Forms.SplitContainer
    Friend WithEvents TvControles As System.Windows.Forms.TreeView
    Friend WithEvents SC2 As System.Windows.Forms.SplitContainer
    Friend WithEvents GbPropiedades As System.Windows.Forms.GroupBox
    Friend WithEvents DgPropiedades As System.Windows.Forms.DataGridView
    Friend WithEvents TSPropiedades As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_NuevaPropiedad As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_BorrarPropiedad As System.Windows.Forms.ToolStripButton
    Friend WithEvents GbEventos As System.Windows.Forms.GroupBox
    Friend WithEvents DgEventos As System.Windows.Forms.DataGridView
    Friend WithEvents TSEventos As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_NuevoEvento As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_BorrarEvento As System.Windows.Forms.ToolStripButton

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.TSC_Tipo = New System.Windows.Forms.ToolStripComboBox()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Subir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Bajar = New System.Windows.Forms.ToolStripButton()
        Me.TSS1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Formulario = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Clonar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Ver = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.SC = New System.Windows.Forms.SplitContainer()
        Me.TvControles = New System.Windows.Forms.TreeView()
        Me.SC2 = New System.Windows.Forms.SplitContainer()
        Me.GbPropiedades = New System.Windows.Forms.GroupBox()
        Me.DgPropiedades = New System.Windows.Forms.DataGridView()
        Me.TSPropiedades = New System.Windows.Forms.ToolStrip()
        Me.TSB_NuevaPropiedad = New System.Windows.Forms.ToolStripButton()
        Me.TSB_BorrarPropiedad = New System.Windows.Forms.ToolStripButton()
        Me.GbEventos = New System.Windows.Forms.GroupBox()
        Me.DgEventos = New System.Windows.Forms.DataGridView()
        Me.TSEventos = New System.Windows.Forms.ToolStrip()
        Me.TSB_NuevoEvento = New System.Windows.Forms.ToolStripButton()
        Me.TSB_BorrarEvento = New System.Windows.Forms.ToolStripButton()
        Me.TS.SuspendLayout()
        CType(Me.SC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SC.Panel1.SuspendLayout()
        Me.SC.Panel2.SuspendLayout()
        Me.SC.SuspendLayout()
        CType(Me.SC2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SC2.Panel1.SuspendLayout()
        Me.SC2.Panel2.SuspendLayout()
        Me.SC2.SuspendLayout()
        Me.GbPropiedades.SuspendLayout()
        CType(Me.DgPropiedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSPropiedades.SuspendLayout()
        Me.GbEventos.SuspendLayout()
        CType(Me.DgEventos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TSEventos.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS
        '
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSC_Tipo, Me.TSB_Nuevo, Me.TSB_Borrar, Me.TSB_Subir, Me.TSB_Bajar, Me.TSS1, Me.TSB_Formulario, Me.TSB_Clonar, Me.TSB_Ver, Me.TSB_Cerrar})
        Me.TS.Name = "TS"
        '
        'TSC_Tipo
        '
        Me.TSC_Tipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TSC_Tipo.Name = "TSC_Tipo"
        Me.TSC_Tipo.Size = New System.Drawing.Size(150, 25)
        Me.TSC_Tipo.ToolTipText = "Tipo del control nuevo"
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Text = "&Nuevo"
        Me.TSB_Nuevo.ToolTipText = "Nuevo control del tipo elegido dentro del control seleccionado"
        '
        'TSB_Borrar
        '
        Me.TSB_Borrar.Name = "TSB_Borrar"
        Me.TSB_Borrar.Text = "&Borrar"
        '
        'TSB_Subir
        '
        Me.TSB_Subir.Name = "TSB_Subir"
        Me.TSB_Subir.Text = "&Subir"
        '
        'TSB_Bajar
        '
        Me.TSB_Bajar.Name = "TSB_Bajar"
        Me.TSB_Bajar.Text = "B&ajar"
        '
        'TSS1
        '
        Me.TSS1.Name = "TSS1"
        '
        'TSB_Formulario
        '
        Me.TSB_Formulario.Name = "TSB_Formulario"
        Me.TSB_Formulario.Text = "&Formulario"
        '
        'TSB_Clonar
        '
        Me.TSB_Clonar.Name = "TSB_Clonar"
        Me.TSB_Clonar.Text = "C&lonar"
        '
        'TSB_Ver
        '
        Me.TSB_Ver.Name = "TSB_Ver"
        Me.TSB_Ver.Text = "&Ver"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'SC
        '
        Me.SC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC.Name = "SC"
        Me.SC.Panel1.Controls.Add(Me.TvControles)
        Me.SC.Panel2.Controls.Add(Me.SC2)
        Me.SC.Size = New System.Drawing.Size(760, 495)
        Me.SC.SplitterDistance = 230
        '
        'TvControles
        '
        Me.TvControles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TvControles.HideSelection = False
        Me.TvControles.Name = "TvControles"
        '
        'SC2
        '
        Me.SC2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC2.Name = "SC2"
        Me.SC2.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.SC2.Panel1.Controls.Add(Me.GbPropiedades)
        Me.SC2.Panel2.Controls.Add(Me.GbEventos)
        Me.SC2.Size = New System.Drawing.Size(526, 495)
        Me.SC2.SplitterDistance = 250
        '
        'GbPropiedades
        '
        Me.GbPropiedades.Controls.Add(Me.DgPropiedades)
        Me.GbPropiedades.Controls.Add(Me.TSPropiedades)
        Me.GbPropiedades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GbPropiedades.Name = "GbPropiedades"
        Me.GbPropiedades.Text = "Propiedades"
        '
        'DgPropiedades
        '
        Me.DgPropiedades.AllowUserToAddRows = False
        Me.DgPropiedades.AllowUserToDeleteRows = False
        Me.DgPropiedades.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgPropiedades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgPropiedades.Name = "DgPropiedades"
        Me.DgPropiedades.RowHeadersVisible = False
        Me.DgPropiedades.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'TSPropiedades
        '
        Me.TSPropiedades.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_NuevaPropiedad, Me.TSB_BorrarPropiedad})
        Me.TSPropiedades.Name = "TSPropiedades"
        '
        'TSB_NuevaPropiedad
        '
        Me.TSB_NuevaPropiedad.Name = "TSB_NuevaPropiedad"
        Me.TSB_NuevaPropiedad.Text = "Añadir propiedad"
        '
        'TSB_BorrarPropiedad
        '
        Me.TSB_BorrarPropiedad.Name = "TSB_BorrarPropiedad"
        Me.TSB_BorrarPropiedad.Text = "Quitar propiedad"
        '
        'GbEventos
        '
        Me.GbEventos.Controls.Add(Me.DgEventos)
        Me.GbEventos.Controls.Add(Me.TSEventos)
        Me.GbEventos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GbEventos.Name = "GbEventos"
        Me.GbEventos.Text = "Eventos"
        '
        'DgEventos
        '
        Me.DgEventos.AllowUserToAddRows = False
        Me.DgEventos.AllowUserToDeleteRows = False
        Me.DgEventos.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DgEventos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DgEventos.Name = "DgEventos"
        Me.DgEventos.RowHeadersVisible = False
        Me.DgEventos.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        '
        'TSEventos
        '
        Me.TSEventos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_NuevoEvento, Me.TSB_BorrarEvento})
        Me.TSEventos.Name = "TSEventos"
        '
        'TSB_NuevoEvento
        '
        Me.TSB_NuevoEvento.Name = "TSB_NuevoEvento"
        Me.TSB_NuevoEvento.Text = "Añadir evento"
        '
        'TSB_BorrarEvento
        '
        Me.TSB_BorrarEvento.Name = "TSB_BorrarEvento"
        Me.TSB_BorrarEvento.Text = "Quitar evento"
        '
        'FMain
        '
        Me.ClientSize = New System.Drawing.Size(760, 520)
        Me.Controls.Add(Me.SC)
        Me.Controls.Add(Me.TS)
        Me.Name = "FMain"
        Me.Text = "Formulario"
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.SC.Panel1.ResumeLayout(False)
        Me.SC.Panel2.ResumeLayout(False)
        CType(Me.SC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SC.ResumeLayout(False)
        Me.SC2.Panel1.ResumeLayout(False)
        Me.SC2.Panel2.ResumeLayout(False)
        CType(Me.SC2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SC2.ResumeLayout(False)
        Me.GbPropiedades.ResumeLayout(False)
        Me.GbPropiedades.PerformLayout()
        CType(Me.DgPropiedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSPropiedades.ResumeLayout(False)
        Me.TSPropiedades.PerformLayout()
        Me.GbEventos.ResumeLayout(False)
        Me.GbEventos.PerformLayout()
        CType(Me.DgEventos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TSEventos.ResumeLayout(False)
        Me.TSEventos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
