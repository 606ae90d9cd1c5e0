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
        Me.LV = New System.Windows.Forms.ListView()
        Me.LInfoListado = New System.Windows.Forms.Label()
        Me.Barra = New System.Windows.Forms.ToolStrip()
        Me.TSB_Seleccionar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Editar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Borrar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Buscar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Imprimir = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.Estado = New System.Windows.Forms.StatusStrip()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.SuspendLayout()
        '
        'Barra
        '
        Me.Barra.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Seleccionar, Me.TSB_Nuevo, Me.TSB_Editar, Me.TSB_Borrar, Me.TSB_Buscar, Me.TSB_Copiar, Me.TSB_Imprimir, Me.TSB_Cerrar})
        Me.Barra.Name = "Barra"
        Me.TSB_Seleccionar.Text = "Seleccionar"
        Me.TSB_Nuevo.Text = "Nuevo"
        Me.TSB_Editar.Text = "Editar"
        Me.TSB_Borrar.Text = "Borrar"
        Me.TSB_Buscar.Text = "Buscar (F3)"
        Me.TSB_Copiar.Text = "Copiar"
        Me.TSB_Imprimir.Text = "Imprimir"
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'LInfoListado
        '
        Me.LInfoListado.Dock = System.Windows.Forms.DockStyle.Top
        Me.LInfoListado.Name = "LInfoListado"
        Me.LInfoListado.Padding = New System.Windows.Forms.Padding(4)
        Me.LInfoListado.Size = New System.Drawing.Size(760, 24)
        Me.LInfoListado.Visible = False
        '
        'LV
        '
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'Estado
        '
        Me.Estado.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LInfo})
        Me.Estado.Name = "Estado"
        '
        'FGrDatos
        '
        Me.ClientSize = New System.Drawing.Size(760, 480)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.LInfoListado)
        Me.Controls.Add(Me.Estado)
        Me.Controls.Add(Me.Barra)
        Me.KeyPreview = True
        Me.Name = "FGrDatos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Public WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents LInfoListado As System.Windows.Forms.Label
    Friend WithEvents Barra As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Seleccionar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Editar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Borrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Buscar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Imprimir As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Estado As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
End Class
End Namespace
