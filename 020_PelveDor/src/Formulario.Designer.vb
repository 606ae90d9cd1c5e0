<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formulario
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
        Me.components = New System.ComponentModel.Container()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.TSB_Iniciar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Propiedades = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Controles = New System.Windows.Forms.ToolStripButton()
        Me.SS = New System.Windows.Forms.StatusStrip()
        Me.TSL_Estado = New System.Windows.Forms.ToolStripStatusLabel()
        Me.CM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMI_Nuevo = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMI_Panel = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMI_Marco = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMI_Etiqueta = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMI_Texto = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMI_Propiedades = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMI_Borrar = New System.Windows.Forms.ToolStripMenuItem()
        Me.TM = New System.Windows.Forms.Timer(Me.components)
        Me.TS.SuspendLayout()
        Me.SS.SuspendLayout()
        Me.CM.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS
        '
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Iniciar, Me.TSB_Propiedades, Me.TSB_Controles})
        Me.TS.Location = New System.Drawing.Point(0, 0)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(300, 25)
        Me.TS.TabIndex = 0
        '
        'TSB_Iniciar
        '
        Me.TSB_Iniciar.CheckOnClick = True
        Me.TSB_Iniciar.Name = "TSB_Iniciar"
        Me.TSB_Iniciar.Text = "Iniciar"
        Me.TSB_Iniciar.ToolTipText = "Calcula los valores cada intervalo; apagado, los controles se mueven con el ratón"
        '
        'TSB_Propiedades
        '
        Me.TSB_Propiedades.Name = "TSB_Propiedades"
        Me.TSB_Propiedades.Text = "Propiedades"
        '
        'TSB_Controles
        '
        Me.TSB_Controles.Name = "TSB_Controles"
        Me.TSB_Controles.Text = "Controles"
        '
        'SS
        '
        Me.SS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSL_Estado})
        Me.SS.Location = New System.Drawing.Point(0, 178)
        Me.SS.Name = "SS"
        Me.SS.Size = New System.Drawing.Size(300, 22)
        Me.SS.TabIndex = 1
        '
        'TSL_Estado
        '
        Me.TSL_Estado.Name = "TSL_Estado"
        Me.TSL_Estado.Text = "Edición"
        '
        'CM
        '
        Me.CM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMI_Nuevo, Me.CMI_Propiedades, Me.CMI_Borrar})
        Me.CM.Name = "CM"
        '
        'CMI_Nuevo
        '
        Me.CMI_Nuevo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMI_Panel, Me.CMI_Marco, Me.CMI_Etiqueta, Me.CMI_Texto})
        Me.CMI_Nuevo.Name = "CMI_Nuevo"
        Me.CMI_Nuevo.Text = "Nuevo control"
        '
        'CMI_Panel
        '
        Me.CMI_Panel.Name = "CMI_Panel"
        Me.CMI_Panel.Text = "PANEL"
        '
        'CMI_Marco
        '
        Me.CMI_Marco.Name = "CMI_Marco"
        Me.CMI_Marco.Text = "MARCO"
        '
        'CMI_Etiqueta
        '
        Me.CMI_Etiqueta.Name = "CMI_Etiqueta"
        Me.CMI_Etiqueta.Text = "ETIQUETA"
        '
        'CMI_Texto
        '
        Me.CMI_Texto.Name = "CMI_Texto"
        Me.CMI_Texto.Text = "TEXTO"
        '
        'CMI_Propiedades
        '
        Me.CMI_Propiedades.Name = "CMI_Propiedades"
        Me.CMI_Propiedades.Text = "Propiedades del control"
        '
        'CMI_Borrar
        '
        Me.CMI_Borrar.Name = "CMI_Borrar"
        Me.CMI_Borrar.Text = "Borrar control"
        '
        'TM
        '
        Me.TM.Interval = 1000
        '
        'Formulario
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(300, 200)
        Me.ContextMenuStrip = Me.CM
        Me.Controls.Add(Me.SS)
        Me.Controls.Add(Me.TS)
        Me.Name = "Formulario"
        Me.Text = "Gadget"
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.SS.ResumeLayout(False)
        Me.SS.PerformLayout()
        Me.CM.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TS As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Iniciar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Propiedades As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Controles As System.Windows.Forms.ToolStripButton
    Friend WithEvents SS As System.Windows.Forms.StatusStrip
    Friend WithEvents TSL_Estado As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CM As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents CMI_Nuevo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMI_Panel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMI_Marco As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMI_Etiqueta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMI_Texto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMI_Propiedades As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CMI_Borrar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TM As System.Windows.Forms.Timer
End Class
