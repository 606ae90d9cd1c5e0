<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FSQLManager
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Ejecutar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSql As System.Windows.Forms.TextBox
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Grid As System.Windows.Forms.DataGridView
    Friend WithEvents LResultado As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Ejecutar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.TSql = New System.Windows.Forms.TextBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.Grid = New System.Windows.Forms.DataGridView()
        Me.LResultado = New System.Windows.Forms.Label()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Ejecutar, Me.TSB_Cerrar})
        Me.ToolStrip1.Name = "ToolStrip1"
        '
        'TSB_Ejecutar
        '
        Me.TSB_Ejecutar.Name = "TSB_Ejecutar"
        Me.TSB_Ejecutar.Text = "(F5) Ejecutar"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Text = "&Cerrar"
        '
        'TSql
        '
        Me.TSql.Dock = System.Windows.Forms.DockStyle.Top
        Me.TSql.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.TSql.Multiline = True
        Me.TSql.Name = "TSql"
        Me.TSql.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TSql.Size = New System.Drawing.Size(700, 140)
        Me.TSql.TabIndex = 0
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(700, 5)
        '
        'Grid
        '
        Me.Grid.AllowUserToAddRows = False
        Me.Grid.AllowUserToDeleteRows = False
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.Name = "Grid"
        Me.Grid.ReadOnly = True
        Me.Grid.TabIndex = 1
        '
        'LResultado
        '
        Me.LResultado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LResultado.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LResultado.Name = "LResultado"
        Me.LResultado.Size = New System.Drawing.Size(700, 22)
        '
        'FSQLManager
        '
        Me.ClientSize = New System.Drawing.Size(700, 480)
        Me.Controls.Add(Me.Grid)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.TSql)
        Me.Controls.Add(Me.LResultado)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FSQLManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SQL Manager"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
