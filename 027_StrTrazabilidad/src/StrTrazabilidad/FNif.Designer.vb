Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FNif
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.TCif = New System.Windows.Forms.TextBox
        Me.LInfo = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CoDoc = New System.Windows.Forms.ComboBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton
        Me.LCif = New System.Windows.Forms.Label
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "&Código"
        '
        'TCif
        '
        Me.TCif.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCif.Location = New System.Drawing.Point(122, 90)
        Me.TCif.Name = "TCif"
        Me.TCif.Size = New System.Drawing.Size(154, 23)
        Me.TCif.TabIndex = 2
        '
        'LInfo
        '
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.Location = New System.Drawing.Point(44, 166)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(267, 63)
        Me.LInfo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(41, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "&Documento"
        '
        'CoDoc
        '
        Me.CoDoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoDoc.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoDoc.FormattingEnabled = True
        Me.CoDoc.Location = New System.Drawing.Point(122, 58)
        Me.CoDoc.Name = "CoDoc"
        Me.CoDoc.Size = New System.Drawing.Size(154, 24)
        Me.CoDoc.TabIndex = 5
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(360, 25)
        Me.ToolStrip1.TabIndex = 6
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'LCif
        '
        Me.LCif.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCif.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCif.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LCif.Location = New System.Drawing.Point(44, 122)
        Me.LCif.Name = "LCif"
        Me.LCif.Size = New System.Drawing.Size(267, 42)
        Me.LCif.TabIndex = 7
        Me.LCif.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FNif
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 243)
        Me.ControlBox = False
        Me.Controls.Add(Me.LCif)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.CoDoc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.TCif)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FNif"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Comprobación de NIF / CIF"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TCif As System.Windows.Forms.TextBox
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CoDoc As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LCif As System.Windows.Forms.Label
End Class
End Namespace
