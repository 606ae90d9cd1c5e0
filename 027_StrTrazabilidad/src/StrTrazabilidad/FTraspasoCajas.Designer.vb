Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTraspasoCajas
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.CoConcepto = New System.Windows.Forms.ComboBox
        Me.TReferencia = New System.Windows.Forms.TextBox
        Me.BCancelar = New System.Windows.Forms.Button
        Me.BGrabar = New System.Windows.Forms.Button
        Me.TImporte = New System.Windows.Forms.TextBox
        Me.BCaja_1 = New System.Windows.Forms.Button
        Me.TCaja_1 = New System.Windows.Forms.TextBox
        Me.BCaja_0 = New System.Windows.Forms.Button
        Me.TCaja_0 = New System.Windows.Forms.TextBox
        Me.l_l_5 = New System.Windows.Forms.Label
        Me.LUsuario = New System.Windows.Forms.Label
        Me.l_l_4 = New System.Windows.Forms.Label
        Me.l_l_3 = New System.Windows.Forms.Label
        Me.l_l_2 = New System.Windows.Forms.Label
        Me.LCaja_1 = New System.Windows.Forms.Label
        Me.l_l_1 = New System.Windows.Forms.Label
        Me.LCaja_0 = New System.Windows.Forms.Label
        Me.l_l_0 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'CoConcepto
        '
        Me.CoConcepto.BackColor = System.Drawing.SystemColors.Window
        Me.CoConcepto.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoConcepto.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoConcepto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoConcepto.Location = New System.Drawing.Point(92, 136)
        Me.CoConcepto.Name = "CoConcepto"
        Me.CoConcepto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoConcepto.Size = New System.Drawing.Size(241, 21)
        Me.CoConcepto.TabIndex = 33
        '
        'TReferencia
        '
        Me.TReferencia.AcceptsReturn = True
        Me.TReferencia.BackColor = System.Drawing.SystemColors.Window
        Me.TReferencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TReferencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TReferencia.Location = New System.Drawing.Point(92, 163)
        Me.TReferencia.MaxLength = 0
        Me.TReferencia.Name = "TReferencia"
        Me.TReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TReferencia.Size = New System.Drawing.Size(241, 20)
        Me.TReferencia.TabIndex = 32
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Location = New System.Drawing.Point(408, 67)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 33)
        Me.BCancelar.TabIndex = 29
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BGrabar
        '
        Me.BGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.BGrabar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrabar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGrabar.Location = New System.Drawing.Point(408, 23)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrabar.Size = New System.Drawing.Size(81, 37)
        Me.BGrabar.TabIndex = 28
        Me.BGrabar.Text = "&Grabar y cerrar"
        Me.BGrabar.UseVisualStyleBackColor = False
        '
        'TImporte
        '
        Me.TImporte.AcceptsReturn = True
        Me.TImporte.BackColor = System.Drawing.SystemColors.Window
        Me.TImporte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TImporte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TImporte.Location = New System.Drawing.Point(92, 107)
        Me.TImporte.MaxLength = 0
        Me.TImporte.Name = "TImporte"
        Me.TImporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TImporte.Size = New System.Drawing.Size(241, 20)
        Me.TImporte.TabIndex = 27
        '
        'BCaja_1
        '
        Me.BCaja_1.BackColor = System.Drawing.SystemColors.Control
        Me.BCaja_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCaja_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCaja_1.Location = New System.Drawing.Point(140, 79)
        Me.BCaja_1.Name = "BCaja_1"
        Me.BCaja_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCaja_1.Size = New System.Drawing.Size(29, 25)
        Me.BCaja_1.TabIndex = 24
        Me.BCaja_1.Text = "..."
        Me.BCaja_1.UseVisualStyleBackColor = False
        '
        'TCaja_1
        '
        Me.TCaja_1.AcceptsReturn = True
        Me.TCaja_1.BackColor = System.Drawing.SystemColors.Window
        Me.TCaja_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCaja_1.Enabled = False
        Me.TCaja_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCaja_1.Location = New System.Drawing.Point(92, 79)
        Me.TCaja_1.MaxLength = 0
        Me.TCaja_1.Name = "TCaja_1"
        Me.TCaja_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCaja_1.Size = New System.Drawing.Size(45, 20)
        Me.TCaja_1.TabIndex = 23
        '
        'BCaja_0
        '
        Me.BCaja_0.BackColor = System.Drawing.SystemColors.Control
        Me.BCaja_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCaja_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCaja_0.Location = New System.Drawing.Point(140, 51)
        Me.BCaja_0.Name = "BCaja_0"
        Me.BCaja_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCaja_0.Size = New System.Drawing.Size(29, 25)
        Me.BCaja_0.TabIndex = 20
        Me.BCaja_0.Text = "..."
        Me.BCaja_0.UseVisualStyleBackColor = False
        '
        'TCaja_0
        '
        Me.TCaja_0.AcceptsReturn = True
        Me.TCaja_0.BackColor = System.Drawing.SystemColors.Window
        Me.TCaja_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCaja_0.Enabled = False
        Me.TCaja_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCaja_0.Location = New System.Drawing.Point(92, 51)
        Me.TCaja_0.MaxLength = 0
        Me.TCaja_0.Name = "TCaja_0"
        Me.TCaja_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCaja_0.Size = New System.Drawing.Size(45, 20)
        Me.TCaja_0.TabIndex = 19
        '
        'l_l_5
        '
        Me.l_l_5.AutoSize = True
        Me.l_l_5.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_l_5.Location = New System.Drawing.Point(12, 19)
        Me.l_l_5.Name = "l_l_5"
        Me.l_l_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_5.Size = New System.Drawing.Size(56, 13)
        Me.l_l_5.TabIndex = 35
        Me.l_l_5.Text = "USUARIO"
        '
        'LUsuario
        '
        Me.LUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.LUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.LUsuario.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LUsuario.Location = New System.Drawing.Point(92, 15)
        Me.LUsuario.Name = "LUsuario"
        Me.LUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LUsuario.Size = New System.Drawing.Size(189, 21)
        Me.LUsuario.TabIndex = 34
        '
        'l_l_4
        '
        Me.l_l_4.AutoSize = True
        Me.l_l_4.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_l_4.Location = New System.Drawing.Point(12, 167)
        Me.l_l_4.Name = "l_l_4"
        Me.l_l_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_4.Size = New System.Drawing.Size(75, 13)
        Me.l_l_4.TabIndex = 31
        Me.l_l_4.Text = "REFERENCIA"
        '
        'l_l_3
        '
        Me.l_l_3.AutoSize = True
        Me.l_l_3.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_l_3.Location = New System.Drawing.Point(12, 140)
        Me.l_l_3.Name = "l_l_3"
        Me.l_l_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_3.Size = New System.Drawing.Size(66, 13)
        Me.l_l_3.TabIndex = 30
        Me.l_l_3.Text = "CONCEPTO"
        '
        'l_l_2
        '
        Me.l_l_2.AutoSize = True
        Me.l_l_2.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_l_2.Location = New System.Drawing.Point(12, 111)
        Me.l_l_2.Name = "l_l_2"
        Me.l_l_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_2.Size = New System.Drawing.Size(56, 13)
        Me.l_l_2.TabIndex = 26
        Me.l_l_2.Text = "IMPORTE"
        '
        'LCaja_1
        '
        Me.LCaja_1.BackColor = System.Drawing.SystemColors.Control
        Me.LCaja_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCaja_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCaja_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCaja_1.Location = New System.Drawing.Point(172, 79)
        Me.LCaja_1.Name = "LCaja_1"
        Me.LCaja_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCaja_1.Size = New System.Drawing.Size(229, 25)
        Me.LCaja_1.TabIndex = 25
        '
        'l_l_1
        '
        Me.l_l_1.AutoSize = True
        Me.l_l_1.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_l_1.Location = New System.Drawing.Point(12, 83)
        Me.l_l_1.Name = "l_l_1"
        Me.l_l_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_1.Size = New System.Drawing.Size(84, 13)
        Me.l_l_1.TabIndex = 22
        Me.l_l_1.Text = "CAJA DESTINO"
        '
        'LCaja_0
        '
        Me.LCaja_0.BackColor = System.Drawing.SystemColors.Control
        Me.LCaja_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCaja_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCaja_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCaja_0.Location = New System.Drawing.Point(172, 51)
        Me.LCaja_0.Name = "LCaja_0"
        Me.LCaja_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCaja_0.Size = New System.Drawing.Size(229, 25)
        Me.LCaja_0.TabIndex = 21
        '
        'l_l_0
        '
        Me.l_l_0.AutoSize = True
        Me.l_l_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.l_l_0.Location = New System.Drawing.Point(12, 55)
        Me.l_l_0.Name = "l_l_0"
        Me.l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_0.Size = New System.Drawing.Size(78, 13)
        Me.l_l_0.TabIndex = 18
        Me.l_l_0.Text = "CAJA ORIGEN"
        '
        'FTraspasoCajas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 198)
        Me.Controls.Add(Me.CoConcepto)
        Me.Controls.Add(Me.TReferencia)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BGrabar)
        Me.Controls.Add(Me.TImporte)
        Me.Controls.Add(Me.BCaja_1)
        Me.Controls.Add(Me.TCaja_1)
        Me.Controls.Add(Me.BCaja_0)
        Me.Controls.Add(Me.TCaja_0)
        Me.Controls.Add(Me.l_l_5)
        Me.Controls.Add(Me.LUsuario)
        Me.Controls.Add(Me.l_l_4)
        Me.Controls.Add(Me.l_l_3)
        Me.Controls.Add(Me.l_l_2)
        Me.Controls.Add(Me.LCaja_1)
        Me.Controls.Add(Me.l_l_1)
        Me.Controls.Add(Me.LCaja_0)
        Me.Controls.Add(Me.l_l_0)
        Me.Name = "FTraspasoCajas"
        Me.Text = "Traspasos entre cajas"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents CoConcepto As System.Windows.Forms.ComboBox
    Public WithEvents TReferencia As System.Windows.Forms.TextBox
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BGrabar As System.Windows.Forms.Button
    Public WithEvents TImporte As System.Windows.Forms.TextBox
    Public WithEvents BCaja_1 As System.Windows.Forms.Button
    Public WithEvents TCaja_1 As System.Windows.Forms.TextBox
    Public WithEvents BCaja_0 As System.Windows.Forms.Button
    Public WithEvents TCaja_0 As System.Windows.Forms.TextBox
    Public WithEvents l_l_5 As System.Windows.Forms.Label
    Public WithEvents LUsuario As System.Windows.Forms.Label
    Public WithEvents l_l_4 As System.Windows.Forms.Label
    Public WithEvents l_l_3 As System.Windows.Forms.Label
    Public WithEvents l_l_2 As System.Windows.Forms.Label
    Public WithEvents LCaja_1 As System.Windows.Forms.Label
    Public WithEvents l_l_1 As System.Windows.Forms.Label
    Public WithEvents LCaja_0 As System.Windows.Forms.Label
    Public WithEvents l_l_0 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
End Namespace
