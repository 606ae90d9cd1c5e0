Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FParteCambiarCampo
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
        Me.TLote2 = New System.Windows.Forms.TextBox()
        Me.ChLote2 = New System.Windows.Forms.CheckBox()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.ChNrsDes = New System.Windows.Forms.CheckBox()
        Me.TNrsDes = New System.Windows.Forms.TextBox()
        Me.ChNrsMat = New System.Windows.Forms.CheckBox()
        Me.TNrsMat = New System.Windows.Forms.TextBox()
        Me.ChPaisDes = New System.Windows.Forms.CheckBox()
        Me.TPaisDes = New System.Windows.Forms.TextBox()
        Me.ChPaisMat = New System.Windows.Forms.CheckBox()
        Me.TPaisMat = New System.Windows.Forms.TextBox()
        Me.ChPaisCri = New System.Windows.Forms.CheckBox()
        Me.TPaisCri = New System.Windows.Forms.TextBox()
        Me.ChPaisOri = New System.Windows.Forms.CheckBox()
        Me.TPaisOri = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'TLote2
        '
        Me.TLote2.AcceptsReturn = True
        Me.TLote2.BackColor = System.Drawing.SystemColors.Window
        Me.TLote2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote2.Location = New System.Drawing.Point(108, 173)
        Me.TLote2.MaxLength = 0
        Me.TLote2.Name = "TLote2"
        Me.TLote2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote2.Size = New System.Drawing.Size(229, 20)
        Me.TLote2.TabIndex = 30
        Me.TLote2.Tag = "LOTE2"
        '
        'ChLote2
        '
        Me.ChLote2.AutoSize = True
        Me.ChLote2.BackColor = System.Drawing.SystemColors.Control
        Me.ChLote2.Checked = True
        Me.ChLote2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChLote2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChLote2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChLote2.Location = New System.Drawing.Point(8, 173)
        Me.ChLote2.Name = "ChLote2"
        Me.ChLote2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChLote2.Size = New System.Drawing.Size(53, 17)
        Me.ChLote2.TabIndex = 29
        Me.ChLote2.Text = "Lote2"
        Me.ChLote2.UseVisualStyleBackColor = False
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Location = New System.Drawing.Point(208, 241)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 33)
        Me.BCancelar.TabIndex = 32
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Location = New System.Drawing.Point(92, 241)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(81, 33)
        Me.BAceptar.TabIndex = 31
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'ChNrsDes
        '
        Me.ChNrsDes.AutoSize = True
        Me.ChNrsDes.BackColor = System.Drawing.SystemColors.Control
        Me.ChNrsDes.Checked = True
        Me.ChNrsDes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChNrsDes.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChNrsDes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChNrsDes.Location = New System.Drawing.Point(8, 149)
        Me.ChNrsDes.Name = "ChNrsDes"
        Me.ChNrsDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChNrsDes.Size = New System.Drawing.Size(95, 17)
        Me.ChNrsDes.TabIndex = 27
        Me.ChNrsDes.Text = "NRS despiece"
        Me.ChNrsDes.UseVisualStyleBackColor = False
        '
        'TNrsDes
        '
        Me.TNrsDes.AcceptsReturn = True
        Me.TNrsDes.BackColor = System.Drawing.SystemColors.Window
        Me.TNrsDes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNrsDes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNrsDes.Location = New System.Drawing.Point(108, 149)
        Me.TNrsDes.MaxLength = 0
        Me.TNrsDes.Name = "TNrsDes"
        Me.TNrsDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNrsDes.Size = New System.Drawing.Size(229, 20)
        Me.TNrsDes.TabIndex = 28
        Me.TNrsDes.Tag = "NRS_SALA"
        '
        'ChNrsMat
        '
        Me.ChNrsMat.AutoSize = True
        Me.ChNrsMat.BackColor = System.Drawing.SystemColors.Control
        Me.ChNrsMat.Checked = True
        Me.ChNrsMat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChNrsMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChNrsMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChNrsMat.Location = New System.Drawing.Point(8, 125)
        Me.ChNrsMat.Name = "ChNrsMat"
        Me.ChNrsMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChNrsMat.Size = New System.Drawing.Size(96, 17)
        Me.ChNrsMat.TabIndex = 25
        Me.ChNrsMat.Text = "NRS matadero"
        Me.ChNrsMat.UseVisualStyleBackColor = False
        '
        'TNrsMat
        '
        Me.TNrsMat.AcceptsReturn = True
        Me.TNrsMat.BackColor = System.Drawing.SystemColors.Window
        Me.TNrsMat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNrsMat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNrsMat.Location = New System.Drawing.Point(108, 125)
        Me.TNrsMat.MaxLength = 0
        Me.TNrsMat.Name = "TNrsMat"
        Me.TNrsMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNrsMat.Size = New System.Drawing.Size(229, 20)
        Me.TNrsMat.TabIndex = 26
        Me.TNrsMat.Tag = "NRS_MATADERO"
        '
        'ChPaisDes
        '
        Me.ChPaisDes.AutoSize = True
        Me.ChPaisDes.BackColor = System.Drawing.SystemColors.Control
        Me.ChPaisDes.Checked = True
        Me.ChPaisDes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPaisDes.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPaisDes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPaisDes.Location = New System.Drawing.Point(8, 101)
        Me.ChPaisDes.Name = "ChPaisDes"
        Me.ChPaisDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPaisDes.Size = New System.Drawing.Size(92, 17)
        Me.ChPaisDes.TabIndex = 23
        Me.ChPaisDes.Text = "Pais despiece"
        Me.ChPaisDes.UseVisualStyleBackColor = False
        '
        'TPaisDes
        '
        Me.TPaisDes.AcceptsReturn = True
        Me.TPaisDes.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisDes.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisDes.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisDes.Location = New System.Drawing.Point(108, 101)
        Me.TPaisDes.MaxLength = 0
        Me.TPaisDes.Name = "TPaisDes"
        Me.TPaisDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisDes.Size = New System.Drawing.Size(229, 20)
        Me.TPaisDes.TabIndex = 24
        Me.TPaisDes.Tag = "PAIS_DESPIECE"
        '
        'ChPaisMat
        '
        Me.ChPaisMat.AutoSize = True
        Me.ChPaisMat.BackColor = System.Drawing.SystemColors.Control
        Me.ChPaisMat.Checked = True
        Me.ChPaisMat.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPaisMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPaisMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPaisMat.Location = New System.Drawing.Point(8, 77)
        Me.ChPaisMat.Name = "ChPaisMat"
        Me.ChPaisMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPaisMat.Size = New System.Drawing.Size(90, 17)
        Me.ChPaisMat.TabIndex = 21
        Me.ChPaisMat.Text = "Pais sacrificio"
        Me.ChPaisMat.UseVisualStyleBackColor = False
        '
        'TPaisMat
        '
        Me.TPaisMat.AcceptsReturn = True
        Me.TPaisMat.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisMat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisMat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisMat.Location = New System.Drawing.Point(108, 77)
        Me.TPaisMat.MaxLength = 0
        Me.TPaisMat.Name = "TPaisMat"
        Me.TPaisMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisMat.Size = New System.Drawing.Size(229, 20)
        Me.TPaisMat.TabIndex = 22
        Me.TPaisMat.Tag = "PAIS_MATANZA"
        '
        'ChPaisCri
        '
        Me.ChPaisCri.AutoSize = True
        Me.ChPaisCri.BackColor = System.Drawing.SystemColors.Control
        Me.ChPaisCri.Checked = True
        Me.ChPaisCri.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPaisCri.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPaisCri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPaisCri.Location = New System.Drawing.Point(8, 53)
        Me.ChPaisCri.Name = "ChPaisCri"
        Me.ChPaisCri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPaisCri.Size = New System.Drawing.Size(83, 17)
        Me.ChPaisCri.TabIndex = 19
        Me.ChPaisCri.Text = "Pais crianza"
        Me.ChPaisCri.UseVisualStyleBackColor = False
        '
        'TPaisCri
        '
        Me.TPaisCri.AcceptsReturn = True
        Me.TPaisCri.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisCri.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisCri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisCri.Location = New System.Drawing.Point(108, 53)
        Me.TPaisCri.MaxLength = 0
        Me.TPaisCri.Name = "TPaisCri"
        Me.TPaisCri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisCri.Size = New System.Drawing.Size(229, 20)
        Me.TPaisCri.TabIndex = 20
        Me.TPaisCri.Tag = "PAIS_CRIANZA"
        '
        'ChPaisOri
        '
        Me.ChPaisOri.AutoSize = True
        Me.ChPaisOri.BackColor = System.Drawing.SystemColors.Control
        Me.ChPaisOri.Checked = True
        Me.ChPaisOri.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChPaisOri.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChPaisOri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChPaisOri.Location = New System.Drawing.Point(8, 29)
        Me.ChPaisOri.Name = "ChPaisOri"
        Me.ChPaisOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChPaisOri.Size = New System.Drawing.Size(78, 17)
        Me.ChPaisOri.TabIndex = 17
        Me.ChPaisOri.Text = "Pais origen"
        Me.ChPaisOri.UseVisualStyleBackColor = False
        '
        'TPaisOri
        '
        Me.TPaisOri.AcceptsReturn = True
        Me.TPaisOri.BackColor = System.Drawing.SystemColors.Window
        Me.TPaisOri.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPaisOri.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPaisOri.Location = New System.Drawing.Point(108, 29)
        Me.TPaisOri.MaxLength = 0
        Me.TPaisOri.Name = "TPaisOri"
        Me.TPaisOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPaisOri.Size = New System.Drawing.Size(229, 20)
        Me.TPaisOri.TabIndex = 18
        Me.TPaisOri.Tag = "PAIS_ORIGEN"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(136, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(201, 17)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "NULL para asignar un valor nulo"
        '
        'FParteCambiarCampo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(354, 286)
        Me.Controls.Add(Me.TLote2)
        Me.Controls.Add(Me.ChLote2)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.ChNrsDes)
        Me.Controls.Add(Me.TNrsDes)
        Me.Controls.Add(Me.ChNrsMat)
        Me.Controls.Add(Me.TNrsMat)
        Me.Controls.Add(Me.ChPaisDes)
        Me.Controls.Add(Me.TPaisDes)
        Me.Controls.Add(Me.ChPaisMat)
        Me.Controls.Add(Me.TPaisMat)
        Me.Controls.Add(Me.ChPaisCri)
        Me.Controls.Add(Me.TPaisCri)
        Me.Controls.Add(Me.ChPaisOri)
        Me.Controls.Add(Me.TPaisOri)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FParteCambiarCampo"
        Me.Text = "Cambiar campos"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents TLote2 As TextBox
    Public WithEvents ChLote2 As CheckBox
    Public WithEvents BCancelar As Button
    Public WithEvents BAceptar As Button
    Public WithEvents ChNrsDes As CheckBox
    Public WithEvents TNrsDes As TextBox
    Public WithEvents ChNrsMat As CheckBox
    Public WithEvents TNrsMat As TextBox
    Public WithEvents ChPaisDes As CheckBox
    Public WithEvents TPaisDes As TextBox
    Public WithEvents ChPaisMat As CheckBox
    Public WithEvents TPaisMat As TextBox
    Public WithEvents ChPaisCri As CheckBox
    Public WithEvents TPaisCri As TextBox
    Public WithEvents ChPaisOri As CheckBox
    Public WithEvents TPaisOri As TextBox
    Public WithEvents Label1 As Label
End Class
End Namespace
