Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlbVDifPrecios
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
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Propiedades = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.T_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.ChSolamenteErrores = New System.Windows.Forms.CheckBox()
        Me.ChBorrarCorrectas = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BTarifa = New System.Windows.Forms.Button()
        Me.TTarifa = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChUnListadoPorAgente = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Propiedades, Me.TSB_Aceptar, Me.T_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(492, 25)
        Me.ToolStrip1.TabIndex = 2
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Propiedades
        '
        Me.TSB_Propiedades.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSB_Propiedades.Image = My.Resources.Imagenes.PropertiesHS
        Me.TSB_Propiedades.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Propiedades.Name = "TSB_Propiedades"
        Me.TSB_Propiedades.Size = New System.Drawing.Size(23, 22)
        Me.TSB_Propiedades.Text = "Propiedades"
        Me.TSB_Propiedades.Visible = False
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'T_Cancelar
        '
        Me.T_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.T_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.T_Cancelar.Name = "T_Cancelar"
        Me.T_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.T_Cancelar.Text = "Cancelar"
        '
        'GrDatos
        '
        Me.GrDatos.Controls.Add(Me.ChUnListadoPorAgente)
        Me.GrDatos.Controls.Add(Me.ChSolamenteErrores)
        Me.GrDatos.Controls.Add(Me.ChBorrarCorrectas)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Controls.Add(Me.BTarifa)
        Me.GrDatos.Controls.Add(Me.TTarifa)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Location = New System.Drawing.Point(12, 37)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(468, 156)
        Me.GrDatos.TabIndex = 3
        Me.GrDatos.TabStop = False
        '
        'ChSolamenteErrores
        '
        Me.ChSolamenteErrores.AutoSize = True
        Me.ChSolamenteErrores.Location = New System.Drawing.Point(9, 99)
        Me.ChSolamenteErrores.Name = "ChSolamenteErrores"
        Me.ChSolamenteErrores.Size = New System.Drawing.Size(404, 17)
        Me.ChSolamenteErrores.TabIndex = 35
        Me.ChSolamenteErrores.Text = "Mostrar solamente las líneas claramente erroneas (desviación de precio > 100%)"
        Me.ChSolamenteErrores.UseVisualStyleBackColor = True
        '
        'ChBorrarCorrectas
        '
        Me.ChBorrarCorrectas.AutoSize = True
        Me.ChBorrarCorrectas.Checked = True
        Me.ChBorrarCorrectas.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChBorrarCorrectas.Location = New System.Drawing.Point(9, 76)
        Me.ChBorrarCorrectas.Name = "ChBorrarCorrectas"
        Me.ChBorrarCorrectas.Size = New System.Drawing.Size(333, 17)
        Me.ChBorrarCorrectas.TabIndex = 34
        Me.ChBorrarCorrectas.Text = "No mostrar las líneas que tengan la tarifa correctamente aplicada"
        Me.ChBorrarCorrectas.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(6, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(288, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "(Dejar en blanco para comparar cada albarán con su tarifa)."
        '
        'BTarifa
        '
        Me.BTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifa.Location = New System.Drawing.Point(239, 19)
        Me.BTarifa.Name = "BTarifa"
        Me.BTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifa.Size = New System.Drawing.Size(33, 21)
        Me.BTarifa.TabIndex = 32
        Me.BTarifa.TabStop = False
        Me.BTarifa.Text = "..."
        Me.BTarifa.UseVisualStyleBackColor = False
        '
        'TTarifa
        '
        Me.TTarifa.AcceptsReturn = True
        Me.TTarifa.BackColor = System.Drawing.SystemColors.Window
        Me.TTarifa.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTarifa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTarifa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTarifa.Location = New System.Drawing.Point(146, 19)
        Me.TTarifa.MaxLength = 0
        Me.TTarifa.Name = "TTarifa"
        Me.TTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTarifa.Size = New System.Drawing.Size(91, 20)
        Me.TTarifa.TabIndex = 30
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(134, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Tarifa con la que comparar"
        '
        'ChUnListadoPorAgente
        '
        Me.ChUnListadoPorAgente.AutoSize = True
        Me.ChUnListadoPorAgente.Location = New System.Drawing.Point(9, 122)
        Me.ChUnListadoPorAgente.Name = "ChUnListadoPorAgente"
        Me.ChUnListadoPorAgente.Size = New System.Drawing.Size(189, 17)
        Me.ChUnListadoPorAgente.TabIndex = 36
        Me.ChUnListadoPorAgente.Text = "Sacar un listado para cada agente"
        Me.ChUnListadoPorAgente.UseVisualStyleBackColor = True
        '
        'FAlbVDifPrecios
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 205)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FAlbVDifPrecios"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Diferencias de precios con tarifas"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Propiedades As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents T_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents BTarifa As System.Windows.Forms.Button
    Public WithEvents TTarifa As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChSolamenteErrores As System.Windows.Forms.CheckBox
    Friend WithEvents ChBorrarCorrectas As System.Windows.Forms.CheckBox
    Friend WithEvents ChUnListadoPorAgente As System.Windows.Forms.CheckBox
End Class
End Namespace
