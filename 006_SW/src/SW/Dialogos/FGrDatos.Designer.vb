Namespace SW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FGrDatos
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.Barra = New System.Windows.Forms.ToolStrip()
        Me.TSB_Seleccionar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.Estado = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Barra
        '
        Me.Barra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Seleccionar, Me.TSB_Grabar, Me.TSB_Copiar, Me.TSB_Imprimir, Me.TSB_Cerrar})
        Me.Barra.Name = "Barra"
        Me.TSB_Seleccionar.Text = "Seleccionar"
        Me.TSB_Grabar.Text = "Grabar"
        Me.TSB_Copiar.Text = "Copiar"
        Me.TSB_Imprimir.Text = "Imprimir"
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        '
        'Estado
        '
        Me.Estado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo})
        Me.Estado.Name = "Estado"
        '
        'FGrDatos
        '
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Estado)
        Me.Controls.Add(Me.Barra)
        Me.KeyPreview = True
        Me.Name = "FGrDatos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents Barra As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Seleccionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Grabar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Estado As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
