Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTarifasIncrementos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.BFecha = New System.Windows.Forms.Button()
        Me.FrTipo = New System.Windows.Forms.GroupBox()
        Me.OTipoIncremento_1 = New System.Windows.Forms.RadioButton()
        Me.OTipoIncremento_0 = New System.Windows.Forms.RadioButton()
        Me.ChOfertas = New System.Windows.Forms.CheckBox()
        Me.BGrabar = New System.Windows.Forms.Button()
        Me.TPrecio = New System.Windows.Forms.TextBox()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.BTarifa = New System.Windows.Forms.Button()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.TTarifa = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TContrato = New System.Windows.Forms.TextBox()
        Me.BContrato = New System.Windows.Forms.Button()
        Me.LContrato = New System.Windows.Forms.Label()
        Me.FrTipo.SuspendLayout()
        Me.SuspendLayout()
        '
        'TFecha
        '
        Me.TFecha.AcceptsReturn = True
        Me.TFecha.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha.Location = New System.Drawing.Point(79, 16)
        Me.TFecha.MaxLength = 0
        Me.TFecha.Name = "TFecha"
        Me.TFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha.Size = New System.Drawing.Size(93, 20)
        Me.TFecha.TabIndex = 30
        '
        'BFecha
        '
        Me.BFecha.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha.Location = New System.Drawing.Point(173, 15)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha.Size = New System.Drawing.Size(33, 21)
        Me.BFecha.TabIndex = 29
        Me.BFecha.Text = "..."
        Me.BFecha.UseVisualStyleBackColor = False
        '
        'FrTipo
        '
        Me.FrTipo.BackColor = System.Drawing.SystemColors.Control
        Me.FrTipo.Controls.Add(Me.OTipoIncremento_1)
        Me.FrTipo.Controls.Add(Me.OTipoIncremento_0)
        Me.FrTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrTipo.Location = New System.Drawing.Point(74, 190)
        Me.FrTipo.Name = "FrTipo"
        Me.FrTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTipo.Size = New System.Drawing.Size(209, 57)
        Me.FrTipo.TabIndex = 28
        Me.FrTipo.TabStop = False
        '
        'OTipoIncremento_1
        '
        Me.OTipoIncremento_1.AutoSize = True
        Me.OTipoIncremento_1.BackColor = System.Drawing.SystemColors.Control
        Me.OTipoIncremento_1.Checked = True
        Me.OTipoIncremento_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoIncremento_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoIncremento_1.Location = New System.Drawing.Point(28, 32)
        Me.OTipoIncremento_1.Name = "OTipoIncremento_1"
        Me.OTipoIncremento_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoIncremento_1.Size = New System.Drawing.Size(107, 17)
        Me.OTipoIncremento_1.TabIndex = 13
        Me.OTipoIncremento_1.TabStop = True
        Me.OTipoIncremento_1.Text = "Incrementar en %"
        Me.OTipoIncremento_1.UseVisualStyleBackColor = False
        '
        'OTipoIncremento_0
        '
        Me.OTipoIncremento_0.AutoSize = True
        Me.OTipoIncremento_0.BackColor = System.Drawing.SystemColors.Control
        Me.OTipoIncremento_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipoIncremento_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipoIncremento_0.Location = New System.Drawing.Point(28, 12)
        Me.OTipoIncremento_0.Name = "OTipoIncremento_0"
        Me.OTipoIncremento_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipoIncremento_0.Size = New System.Drawing.Size(134, 17)
        Me.OTipoIncremento_0.TabIndex = 12
        Me.OTipoIncremento_0.TabStop = True
        Me.OTipoIncremento_0.Text = "Incrementar importe fijo"
        Me.OTipoIncremento_0.UseVisualStyleBackColor = False
        '
        'ChOfertas
        '
        Me.ChOfertas.AutoSize = True
        Me.ChOfertas.BackColor = System.Drawing.SystemColors.Control
        Me.ChOfertas.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChOfertas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChOfertas.Location = New System.Drawing.Point(79, 144)
        Me.ChOfertas.Name = "ChOfertas"
        Me.ChOfertas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChOfertas.Size = New System.Drawing.Size(163, 17)
        Me.ChOfertas.TabIndex = 26
        Me.ChOfertas.Text = "Actualizar también las ofertas"
        Me.ChOfertas.UseVisualStyleBackColor = False
        '
        'BGrabar
        '
        Me.BGrabar.BackColor = System.Drawing.SystemColors.Control
        Me.BGrabar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrabar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGrabar.Image = Global.My.Resources.Imagenes.services
        Me.BGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BGrabar.Location = New System.Drawing.Point(221, 262)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrabar.Size = New System.Drawing.Size(95, 32)
        Me.BGrabar.TabIndex = 25
        Me.BGrabar.Text = "Procesar"
        Me.BGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BGrabar.UseVisualStyleBackColor = False
        '
        'TPrecio
        '
        Me.TPrecio.AcceptsReturn = True
        Me.TPrecio.BackColor = System.Drawing.SystemColors.Window
        Me.TPrecio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPrecio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPrecio.Location = New System.Drawing.Point(120, 268)
        Me.TPrecio.MaxLength = 0
        Me.TPrecio.Name = "TPrecio"
        Me.TPrecio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPrecio.Size = New System.Drawing.Size(61, 20)
        Me.TPrecio.TabIndex = 24
        '
        'BArticulo
        '
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(289, 69)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 21)
        Me.BArticulo.TabIndex = 22
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        '
        'BTarifa
        '
        Me.BTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifa.Location = New System.Drawing.Point(289, 42)
        Me.BTarifa.Name = "BTarifa"
        Me.BTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifa.Size = New System.Drawing.Size(33, 21)
        Me.BTarifa.TabIndex = 21
        Me.BTarifa.Text = "..."
        Me.BTarifa.UseVisualStyleBackColor = False
        '
        'TArticulo
        '
        Me.TArticulo.AcceptsReturn = True
        Me.TArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticulo.Location = New System.Drawing.Point(79, 69)
        Me.TArticulo.MaxLength = 0
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticulo.Size = New System.Drawing.Size(209, 20)
        Me.TArticulo.TabIndex = 20
        '
        'TTarifa
        '
        Me.TTarifa.AcceptsReturn = True
        Me.TTarifa.BackColor = System.Drawing.SystemColors.Window
        Me.TTarifa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTarifa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTarifa.Location = New System.Drawing.Point(79, 43)
        Me.TTarifa.MaxLength = 0
        Me.TTarifa.Name = "TTarifa"
        Me.TTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTarifa.Size = New System.Drawing.Size(209, 20)
        Me.TTarifa.TabIndex = 18
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(12, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "Fecha"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(76, 164)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(190, 13)
        Me.Label4.TabIndex = 27
        Me.Label4.Text = "Ojo. Se mantendrán las fechas de baja"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(7, 271)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Incremento de precio"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Artículos"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Tarifas"
        '
        'TContrato
        '
        Me.TContrato.AcceptsReturn = True
        Me.TContrato.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TContrato.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TContrato.Enabled = False
        Me.TContrato.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TContrato.Location = New System.Drawing.Point(79, 95)
        Me.TContrato.MaxLength = 0
        Me.TContrato.Name = "TContrato"
        Me.TContrato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TContrato.Size = New System.Drawing.Size(93, 20)
        Me.TContrato.TabIndex = 33
        '
        'BContrato
        '
        Me.BContrato.BackColor = System.Drawing.SystemColors.Control
        Me.BContrato.Cursor = System.Windows.Forms.Cursors.Default
        Me.BContrato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BContrato.Location = New System.Drawing.Point(173, 94)
        Me.BContrato.Name = "BContrato"
        Me.BContrato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BContrato.Size = New System.Drawing.Size(33, 21)
        Me.BContrato.TabIndex = 32
        Me.BContrato.Text = "..."
        Me.BContrato.UseVisualStyleBackColor = False
        '
        'LContrato
        '
        Me.LContrato.AutoSize = True
        Me.LContrato.BackColor = System.Drawing.SystemColors.Control
        Me.LContrato.Cursor = System.Windows.Forms.Cursors.Default
        Me.LContrato.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LContrato.Location = New System.Drawing.Point(12, 99)
        Me.LContrato.Name = "LContrato"
        Me.LContrato.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LContrato.Size = New System.Drawing.Size(47, 13)
        Me.LContrato.TabIndex = 34
        Me.LContrato.Text = "Contrato"
        '
        'FTarifasIncrementos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(337, 319)
        Me.Controls.Add(Me.TContrato)
        Me.Controls.Add(Me.BContrato)
        Me.Controls.Add(Me.LContrato)
        Me.Controls.Add(Me.TFecha)
        Me.Controls.Add(Me.BFecha)
        Me.Controls.Add(Me.FrTipo)
        Me.Controls.Add(Me.ChOfertas)
        Me.Controls.Add(Me.BGrabar)
        Me.Controls.Add(Me.TPrecio)
        Me.Controls.Add(Me.BArticulo)
        Me.Controls.Add(Me.BTarifa)
        Me.Controls.Add(Me.TArticulo)
        Me.Controls.Add(Me.TTarifa)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FTarifasIncrementos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Incrementos de tarifas"
        Me.FrTipo.ResumeLayout(False)
        Me.FrTipo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents TFecha As System.Windows.Forms.TextBox
    Public WithEvents BFecha As System.Windows.Forms.Button
    Public WithEvents FrTipo As System.Windows.Forms.GroupBox
    Public WithEvents OTipoIncremento_1 As System.Windows.Forms.RadioButton
    Public WithEvents OTipoIncremento_0 As System.Windows.Forms.RadioButton
    Public WithEvents ChOfertas As System.Windows.Forms.CheckBox
    Public WithEvents BGrabar As System.Windows.Forms.Button
    Public WithEvents TPrecio As System.Windows.Forms.TextBox
    Public WithEvents BArticulo As System.Windows.Forms.Button
    Public WithEvents BTarifa As System.Windows.Forms.Button
    Public WithEvents TArticulo As System.Windows.Forms.TextBox
    Public WithEvents TTarifa As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents TContrato As System.Windows.Forms.TextBox
    Public WithEvents BContrato As System.Windows.Forms.Button
    Public WithEvents LContrato As System.Windows.Forms.Label
End Class
End Namespace
