Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FClonarFechasPeriodo
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.THasta = New System.Windows.Forms.TextBox()
        Me.BHasta = New System.Windows.Forms.Button()
        Me.FrDesde = New System.Windows.Forms.GroupBox()
        Me.BDesde = New System.Windows.Forms.Button()
        Me.TDesde = New System.Windows.Forms.TextBox()
        Me.CoPeriodo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1.SuspendLayout()
        Me.FrDesde.SuspendLayout()
        Me.SuspendLayout()
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Location = New System.Drawing.Point(140, 151)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 35)
        Me.BCancelar.TabIndex = 15
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Location = New System.Drawing.Point(36, 151)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(81, 35)
        Me.BAceptar.TabIndex = 14
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.THasta)
        Me.Frame1.Controls.Add(Me.BHasta)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(16, 94)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(221, 45)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Hasta"
        '
        'THasta
        '
        Me.THasta.AcceptsReturn = True
        Me.THasta.BackColor = System.Drawing.SystemColors.Window
        Me.THasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.THasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.THasta.Location = New System.Drawing.Point(19, 17)
        Me.THasta.MaxLength = 0
        Me.THasta.Name = "THasta"
        Me.THasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.THasta.Size = New System.Drawing.Size(157, 20)
        Me.THasta.TabIndex = 7
        '
        'BHasta
        '
        Me.BHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BHasta.Location = New System.Drawing.Point(179, 17)
        Me.BHasta.Name = "BHasta"
        Me.BHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BHasta.Size = New System.Drawing.Size(33, 21)
        Me.BHasta.TabIndex = 6
        Me.BHasta.Text = "..."
        Me.BHasta.UseVisualStyleBackColor = False
        '
        'FrDesde
        '
        Me.FrDesde.BackColor = System.Drawing.SystemColors.Control
        Me.FrDesde.Controls.Add(Me.BDesde)
        Me.FrDesde.Controls.Add(Me.TDesde)
        Me.FrDesde.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrDesde.Location = New System.Drawing.Point(16, 46)
        Me.FrDesde.Name = "FrDesde"
        Me.FrDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDesde.Size = New System.Drawing.Size(221, 45)
        Me.FrDesde.TabIndex = 12
        Me.FrDesde.TabStop = False
        Me.FrDesde.Text = "Desde"
        '
        'BDesde
        '
        Me.BDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDesde.Location = New System.Drawing.Point(179, 17)
        Me.BDesde.Name = "BDesde"
        Me.BDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDesde.Size = New System.Drawing.Size(33, 21)
        Me.BDesde.TabIndex = 4
        Me.BDesde.Text = "..."
        Me.BDesde.UseVisualStyleBackColor = False
        '
        'TDesde
        '
        Me.TDesde.AcceptsReturn = True
        Me.TDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDesde.Location = New System.Drawing.Point(19, 17)
        Me.TDesde.MaxLength = 0
        Me.TDesde.Name = "TDesde"
        Me.TDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDesde.Size = New System.Drawing.Size(157, 20)
        Me.TDesde.TabIndex = 3
        '
        'CoPeriodo
        '
        Me.CoPeriodo.BackColor = System.Drawing.SystemColors.Window
        Me.CoPeriodo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoPeriodo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPeriodo.Enabled = False
        Me.CoPeriodo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoPeriodo.Location = New System.Drawing.Point(72, 12)
        Me.CoPeriodo.Name = "CoPeriodo"
        Me.CoPeriodo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoPeriodo.Size = New System.Drawing.Size(149, 21)
        Me.CoPeriodo.TabIndex = 10
        Me.CoPeriodo.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(25, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Repetir"
        Me.Label1.Visible = False
        '
        'FClonarFechasPeriodo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(256, 198)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.FrDesde)
        Me.Controls.Add(Me.CoPeriodo)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FClonarFechasPeriodo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Seleccione periodo"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrDesde.ResumeLayout(False)
        Me.FrDesde.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents THasta As System.Windows.Forms.TextBox
    Public WithEvents BHasta As System.Windows.Forms.Button
    Public WithEvents FrDesde As System.Windows.Forms.GroupBox
    Public WithEvents BDesde As System.Windows.Forms.Button
    Public WithEvents TDesde As System.Windows.Forms.TextBox
    Public WithEvents CoPeriodo As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
