<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMain
    Inherits System.Windows.Forms.Form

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.TSB_Conectar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Nuevo = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Propiedades = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Disenar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Ejecutar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Clonar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Traspasar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Controles = New System.Windows.Forms.ToolStripButton()
        Me.LV = New System.Windows.Forms.ListView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.SS = New System.Windows.Forms.StatusStrip()
        Me.TSL_Conexion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TS.SuspendLayout()
        Me.SS.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS
        '
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Conectar, Me.TSB_Nuevo, Me.TSB_Propiedades, Me.TSB_Disenar, Me.TSB_Ejecutar, Me.TSB_Clonar, Me.TSB_Traspasar, Me.TSB_Controles})
        Me.TS.Location = New System.Drawing.Point(0, 0)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(900, 25)
        Me.TS.TabIndex = 0
        '
        'TSB_Conectar
        '
        Me.TSB_Conectar.Name = "TSB_Conectar"
        Me.TSB_Conectar.Text = "Conectar"
        '
        'TSB_Nuevo
        '
        Me.TSB_Nuevo.Name = "TSB_Nuevo"
        Me.TSB_Nuevo.Text = "Nuevo"
        '
        'TSB_Propiedades
        '
        Me.TSB_Propiedades.Name = "TSB_Propiedades"
        Me.TSB_Propiedades.Text = "Propiedades"
        '
        'TSB_Disenar
        '
        Me.TSB_Disenar.Name = "TSB_Disenar"
        Me.TSB_Disenar.Text = "Diseñar"
        '
        'TSB_Ejecutar
        '
        Me.TSB_Ejecutar.Name = "TSB_Ejecutar"
        Me.TSB_Ejecutar.Text = "Mostrar"
        '
        'TSB_Clonar
        '
        Me.TSB_Clonar.Name = "TSB_Clonar"
        Me.TSB_Clonar.Text = "Clonar"
        '
        'TSB_Traspasar
        '
        Me.TSB_Traspasar.Name = "TSB_Traspasar"
        Me.TSB_Traspasar.Text = "Traspasar"
        '
        'TSB_Controles
        '
        Me.TSB_Controles.Name = "TSB_Controles"
        Me.TSB_Controles.Text = "Controles"
        '
        'LV
        '
        Me.LV.Dock = System.Windows.Forms.DockStyle.Left
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 25)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(320, 553)
        Me.LV.TabIndex = 1
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(320, 25)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 553)
        Me.Splitter1.TabIndex = 2
        '
        'SS
        '
        Me.SS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_Conexion})
        Me.SS.Location = New System.Drawing.Point(0, 578)
        Me.SS.Name = "SS"
        Me.SS.Size = New System.Drawing.Size(900, 22)
        Me.SS.TabIndex = 3
        '
        'TSL_Conexion
        '
        Me.TSL_Conexion.Name = "TSL_Conexion"
        Me.TSL_Conexion.Text = "Sin conexión"
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 600)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.SS)
        Me.Controls.Add(Me.TS)
        Me.IsMdiContainer = True
        Me.Name = "FMain"
        Me.Text = "PelveDor - Gadgets"
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.SS.ResumeLayout(False)
        Me.SS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TS As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Conectar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Nuevo As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Propiedades As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Disenar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Ejecutar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Clonar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Traspasar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Controles As System.Windows.Forms.ToolStripButton
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents SS As System.Windows.Forms.StatusStrip
    Friend WithEvents TSL_Conexion As System.Windows.Forms.ToolStripStatusLabel
End Class
