Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMatVIncidencias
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
        Me.GrAnimal = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LCrotal2 = New System.Windows.Forms.Label()
        Me.LCrotal = New System.Windows.Forms.Label()
        Me.LLinea = New System.Windows.Forms.Label()
        Me.LId = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GrIncidencia = New System.Windows.Forms.GroupBox()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TNetoDecomisado = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TDescripcion = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BIncidencia = New System.Windows.Forms.Button()
        Me.TIncidencia = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BNeto = New System.Windows.Forms.Button()
        Me.GrAnimal.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.GrIncidencia.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrAnimal
        '
        Me.GrAnimal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrAnimal.Controls.Add(Me.Label3)
        Me.GrAnimal.Controls.Add(Me.Label2)
        Me.GrAnimal.Controls.Add(Me.LCrotal2)
        Me.GrAnimal.Controls.Add(Me.LCrotal)
        Me.GrAnimal.Controls.Add(Me.LLinea)
        Me.GrAnimal.Controls.Add(Me.LId)
        Me.GrAnimal.Controls.Add(Me.Label1)
        Me.GrAnimal.Location = New System.Drawing.Point(12, 38)
        Me.GrAnimal.Name = "GrAnimal"
        Me.GrAnimal.Size = New System.Drawing.Size(522, 100)
        Me.GrAnimal.TabIndex = 0
        Me.GrAnimal.TabStop = False
        Me.GrAnimal.Text = "Datos del animal"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(57, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 32
        Me.Label3.Text = "Crotal2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(57, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Crotal"
        '
        'LCrotal2
        '
        Me.LCrotal2.BackColor = System.Drawing.SystemColors.Control
        Me.LCrotal2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCrotal2.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCrotal2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCrotal2.Location = New System.Drawing.Point(114, 71)
        Me.LCrotal2.Name = "LCrotal2"
        Me.LCrotal2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCrotal2.Size = New System.Drawing.Size(130, 21)
        Me.LCrotal2.TabIndex = 30
        '
        'LCrotal
        '
        Me.LCrotal.BackColor = System.Drawing.SystemColors.Control
        Me.LCrotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCrotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCrotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCrotal.Location = New System.Drawing.Point(114, 47)
        Me.LCrotal.Name = "LCrotal"
        Me.LCrotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCrotal.Size = New System.Drawing.Size(130, 21)
        Me.LCrotal.TabIndex = 29
        '
        'LLinea
        '
        Me.LLinea.BackColor = System.Drawing.SystemColors.Control
        Me.LLinea.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLinea.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLinea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLinea.Location = New System.Drawing.Point(197, 23)
        Me.LLinea.Name = "LLinea"
        Me.LLinea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLinea.Size = New System.Drawing.Size(47, 21)
        Me.LLinea.TabIndex = 28
        '
        'LId
        '
        Me.LId.BackColor = System.Drawing.SystemColors.Control
        Me.LId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LId.Cursor = System.Windows.Forms.Cursors.Default
        Me.LId.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LId.Location = New System.Drawing.Point(114, 23)
        Me.LId.Name = "LId"
        Me.LId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LId.Size = New System.Drawing.Size(77, 21)
        Me.LId.TabIndex = 27
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(57, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(51, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Id partida"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Grabar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(546, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = Global.My.Resources.Imagenes.saveHS
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(83, 22)
        Me.TSB_Grabar.Text = "(F3) &Grabar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = Global.My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'GrIncidencia
        '
        Me.GrIncidencia.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrIncidencia.Controls.Add(Me.BNeto)
        Me.GrIncidencia.Controls.Add(Me.TObservacion)
        Me.GrIncidencia.Controls.Add(Me.Label7)
        Me.GrIncidencia.Controls.Add(Me.TNetoDecomisado)
        Me.GrIncidencia.Controls.Add(Me.Label6)
        Me.GrIncidencia.Controls.Add(Me.TDescripcion)
        Me.GrIncidencia.Controls.Add(Me.Label5)
        Me.GrIncidencia.Controls.Add(Me.BIncidencia)
        Me.GrIncidencia.Controls.Add(Me.TIncidencia)
        Me.GrIncidencia.Controls.Add(Me.Label4)
        Me.GrIncidencia.Location = New System.Drawing.Point(12, 144)
        Me.GrIncidencia.Name = "GrIncidencia"
        Me.GrIncidencia.Size = New System.Drawing.Size(522, 246)
        Me.GrIncidencia.TabIndex = 2
        Me.GrIncidencia.TabStop = False
        Me.GrIncidencia.Text = "Datos de la incidencia"
        '
        'TObservacion
        '
        Me.TObservacion.AcceptsReturn = True
        Me.TObservacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservacion.BackColor = System.Drawing.SystemColors.Window
        Me.TObservacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TObservacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TObservacion.Location = New System.Drawing.Point(141, 127)
        Me.TObservacion.MaxLength = 0
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TObservacion.Size = New System.Drawing.Size(375, 113)
        Me.TObservacion.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label7.Location = New System.Drawing.Point(33, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "OBSERVACION"
        '
        'TNetoDecomisado
        '
        Me.TNetoDecomisado.AcceptsReturn = True
        Me.TNetoDecomisado.BackColor = System.Drawing.SystemColors.Window
        Me.TNetoDecomisado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNetoDecomisado.Font = New System.Drawing.Font("Times New Roman", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNetoDecomisado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNetoDecomisado.Location = New System.Drawing.Point(141, 83)
        Me.TNetoDecomisado.MaxLength = 0
        Me.TNetoDecomisado.Name = "TNetoDecomisado"
        Me.TNetoDecomisado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNetoDecomisado.Size = New System.Drawing.Size(158, 38)
        Me.TNetoDecomisado.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(31, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "KG DECOMISADOS"
        '
        'TDescripcion
        '
        Me.TDescripcion.AcceptsReturn = True
        Me.TDescripcion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDescripcion.BackColor = System.Drawing.SystemColors.Window
        Me.TDescripcion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDescripcion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDescripcion.Location = New System.Drawing.Point(141, 57)
        Me.TDescripcion.MaxLength = 0
        Me.TDescripcion.Name = "TDescripcion"
        Me.TDescripcion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDescripcion.Size = New System.Drawing.Size(375, 20)
        Me.TDescripcion.TabIndex = 31
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(33, 60)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(80, 13)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "DESCRIPCION"
        '
        'BIncidencia
        '
        Me.BIncidencia.BackColor = System.Drawing.SystemColors.Control
        Me.BIncidencia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BIncidencia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BIncidencia.Location = New System.Drawing.Point(223, 30)
        Me.BIncidencia.Name = "BIncidencia"
        Me.BIncidencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BIncidencia.Size = New System.Drawing.Size(47, 21)
        Me.BIncidencia.TabIndex = 29
        Me.BIncidencia.Text = "..."
        Me.BIncidencia.UseVisualStyleBackColor = False
        '
        'TIncidencia
        '
        Me.TIncidencia.AcceptsReturn = True
        Me.TIncidencia.BackColor = System.Drawing.SystemColors.Window
        Me.TIncidencia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIncidencia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIncidencia.Location = New System.Drawing.Point(141, 31)
        Me.TIncidencia.MaxLength = 0
        Me.TIncidencia.Name = "TIncidencia"
        Me.TIncidencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIncidencia.Size = New System.Drawing.Size(81, 20)
        Me.TIncidencia.TabIndex = 28
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(33, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "INCIDENCIA"
        '
        'BNeto
        '
        Me.BNeto.BackColor = System.Drawing.SystemColors.Control
        Me.BNeto.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNeto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNeto.Location = New System.Drawing.Point(305, 83)
        Me.BNeto.Name = "BNeto"
        Me.BNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNeto.Size = New System.Drawing.Size(46, 38)
        Me.BNeto.TabIndex = 36
        Me.BNeto.Text = "..."
        Me.BNeto.UseVisualStyleBackColor = False
        '
        'FMatVIncidencias
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(546, 402)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrIncidencia)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrAnimal)
        Me.KeyPreview = True
        Me.Name = "FMatVIncidencias"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registro de incidencias en matanza"
        Me.GrAnimal.ResumeLayout(False)
        Me.GrAnimal.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrIncidencia.ResumeLayout(False)
        Me.GrIncidencia.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrAnimal As GroupBox
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Grabar As ToolStripButton
    Friend WithEvents TSB_Cancelar As ToolStripButton
    Friend WithEvents GrIncidencia As GroupBox
    Public WithEvents Label3 As Label
    Public WithEvents Label2 As Label
    Public WithEvents LCrotal2 As Label
    Public WithEvents LCrotal As Label
    Public WithEvents LLinea As Label
    Public WithEvents LId As Label
    Public WithEvents Label1 As Label
    Public WithEvents Label4 As Label
    Public WithEvents TNetoDecomisado As TextBox
    Public WithEvents Label6 As Label
    Public WithEvents TDescripcion As TextBox
    Public WithEvents Label5 As Label
    Public WithEvents BIncidencia As Button
    Public WithEvents TIncidencia As TextBox
    Public WithEvents TObservacion As TextBox
    Public WithEvents Label7 As Label
    Public WithEvents BNeto As Button
End Class
End Namespace
