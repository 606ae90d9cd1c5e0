<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSeleccionarLote
    Inherits DevExpress.XtraEditors.XtraForm

    'Form remplaza a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSeleccionarLote))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LCliente = New System.Windows.Forms.Label()
        Me.BCliente = New System.Windows.Forms.Button()
        Me.TCliente = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GrSalida = New System.Windows.Forms.GroupBox()
        Me.BOrigen = New System.Windows.Forms.Button()
        Me.TOrigen = New System.Windows.Forms.TextBox()
        Me.LOrigen = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.GrEntrada = New System.Windows.Forms.GroupBox()
        Me.BOperario = New System.Windows.Forms.Button()
        Me.TOperario = New System.Windows.Forms.TextBox()
        Me.LOperario = New System.Windows.Forms.Label()
        Me.GrComun = New System.Windows.Forms.GroupBox()
        Me.BMarca = New System.Windows.Forms.Button()
        Me.TMarca = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BSerie = New System.Windows.Forms.Button()
        Me.TSerie = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BLote2 = New System.Windows.Forms.Button()
        Me.BLote = New System.Windows.Forms.Button()
        Me.TLote2 = New System.Windows.Forms.TextBox()
        Me.LLote2 = New System.Windows.Forms.Label()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.LLote = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GrSalida.SuspendLayout()
        Me.GrEntrada.SuspendLayout()
        Me.GrComun.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.LCliente)
        Me.GroupBox1.Controls.Add(Me.BCliente)
        Me.GroupBox1.Controls.Add(Me.TCliente)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(40, 311)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(473, 76)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "CLIENTE PREVISTO (OPCIONAL)"
        '
        'LCliente
        '
        Me.LCliente.AutoSize = True
        Me.LCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCliente.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LCliente.Location = New System.Drawing.Point(210, 48)
        Me.LCliente.Name = "LCliente"
        Me.LCliente.Size = New System.Drawing.Size(24, 20)
        Me.LCliente.TabIndex = 3
        Me.LCliente.Text = "..."
        '
        'BCliente
        '
        Me.BCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCliente.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BCliente.Location = New System.Drawing.Point(367, 19)
        Me.BCliente.Name = "BCliente"
        Me.BCliente.Size = New System.Drawing.Size(46, 26)
        Me.BCliente.TabIndex = 2
        Me.BCliente.TabStop = False
        Me.BCliente.Text = "..."
        Me.BCliente.UseVisualStyleBackColor = True
        '
        'TCliente
        '
        Me.TCliente.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCliente.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TCliente.Location = New System.Drawing.Point(214, 19)
        Me.TCliente.Name = "TCliente"
        Me.TCliente.Size = New System.Drawing.Size(147, 26)
        Me.TCliente.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label2.Location = New System.Drawing.Point(53, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(130, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "F10 - CLIENTE"
        '
        'GrSalida
        '
        Me.GrSalida.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrSalida.Controls.Add(Me.BOrigen)
        Me.GrSalida.Controls.Add(Me.TOrigen)
        Me.GrSalida.Controls.Add(Me.LOrigen)
        Me.GrSalida.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrSalida.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrSalida.Location = New System.Drawing.Point(40, 183)
        Me.GrSalida.Name = "GrSalida"
        Me.GrSalida.Size = New System.Drawing.Size(473, 58)
        Me.GrSalida.TabIndex = 7
        Me.GrSalida.TabStop = False
        Me.GrSalida.Text = "ORIGEN"
        '
        'BOrigen
        '
        Me.BOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BOrigen.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BOrigen.Location = New System.Drawing.Point(367, 19)
        Me.BOrigen.Name = "BOrigen"
        Me.BOrigen.Size = New System.Drawing.Size(46, 26)
        Me.BOrigen.TabIndex = 2
        Me.BOrigen.TabStop = False
        Me.BOrigen.Text = "..."
        Me.BOrigen.UseVisualStyleBackColor = True
        '
        'TOrigen
        '
        Me.TOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOrigen.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TOrigen.Location = New System.Drawing.Point(214, 19)
        Me.TOrigen.Name = "TOrigen"
        Me.TOrigen.Size = New System.Drawing.Size(147, 26)
        Me.TOrigen.TabIndex = 1
        '
        'LOrigen
        '
        Me.LOrigen.AutoSize = True
        Me.LOrigen.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOrigen.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LOrigen.Location = New System.Drawing.Point(53, 22)
        Me.LOrigen.Name = "LOrigen"
        Me.LOrigen.Size = New System.Drawing.Size(116, 20)
        Me.LOrigen.TabIndex = 0
        Me.LOrigen.Text = "F8 - ORIGEN"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(304, 412)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(125, 47)
        Me.BCancelar.TabIndex = 10
        Me.BCancelar.TabStop = False
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = Global.CalriRia.My.Resources.Resources.Aceptar_16
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BAceptar.Location = New System.Drawing.Point(129, 412)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(140, 47)
        Me.BAceptar.TabIndex = 9
        Me.BAceptar.TabStop = False
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'GrEntrada
        '
        Me.GrEntrada.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrEntrada.Controls.Add(Me.BOperario)
        Me.GrEntrada.Controls.Add(Me.TOperario)
        Me.GrEntrada.Controls.Add(Me.LOperario)
        Me.GrEntrada.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrEntrada.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrEntrada.Location = New System.Drawing.Point(40, 247)
        Me.GrEntrada.Name = "GrEntrada"
        Me.GrEntrada.Size = New System.Drawing.Size(473, 58)
        Me.GrEntrada.TabIndex = 8
        Me.GrEntrada.TabStop = False
        Me.GrEntrada.Text = "GRUPO DE OPERARIOS"
        '
        'BOperario
        '
        Me.BOperario.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BOperario.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BOperario.Location = New System.Drawing.Point(367, 19)
        Me.BOperario.Name = "BOperario"
        Me.BOperario.Size = New System.Drawing.Size(46, 26)
        Me.BOperario.TabIndex = 2
        Me.BOperario.TabStop = False
        Me.BOperario.Text = "..."
        Me.BOperario.UseVisualStyleBackColor = True
        '
        'TOperario
        '
        Me.TOperario.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOperario.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TOperario.Location = New System.Drawing.Point(214, 19)
        Me.TOperario.Name = "TOperario"
        Me.TOperario.Size = New System.Drawing.Size(147, 26)
        Me.TOperario.TabIndex = 1
        '
        'LOperario
        '
        Me.LOperario.AutoSize = True
        Me.LOperario.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LOperario.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LOperario.Location = New System.Drawing.Point(53, 22)
        Me.LOperario.Name = "LOperario"
        Me.LOperario.Size = New System.Drawing.Size(151, 20)
        Me.LOperario.TabIndex = 0
        Me.LOperario.Text = "F9 - OPERARIOS"
        '
        'GrComun
        '
        Me.GrComun.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrComun.Controls.Add(Me.BMarca)
        Me.GrComun.Controls.Add(Me.TMarca)
        Me.GrComun.Controls.Add(Me.Label3)
        Me.GrComun.Controls.Add(Me.BSerie)
        Me.GrComun.Controls.Add(Me.TSerie)
        Me.GrComun.Controls.Add(Me.Label1)
        Me.GrComun.Controls.Add(Me.BLote2)
        Me.GrComun.Controls.Add(Me.BLote)
        Me.GrComun.Controls.Add(Me.TLote2)
        Me.GrComun.Controls.Add(Me.LLote2)
        Me.GrComun.Controls.Add(Me.TLote)
        Me.GrComun.Controls.Add(Me.LLote)
        Me.GrComun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrComun.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GrComun.Location = New System.Drawing.Point(40, 15)
        Me.GrComun.Name = "GrComun"
        Me.GrComun.Size = New System.Drawing.Size(473, 162)
        Me.GrComun.TabIndex = 6
        Me.GrComun.TabStop = False
        Me.GrComun.Text = "LOTE DE TRANSFORMACION"
        '
        'BMarca
        '
        Me.BMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BMarca.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BMarca.Location = New System.Drawing.Point(367, 123)
        Me.BMarca.Name = "BMarca"
        Me.BMarca.Size = New System.Drawing.Size(46, 26)
        Me.BMarca.TabIndex = 11
        Me.BMarca.TabStop = False
        Me.BMarca.Text = "..."
        Me.BMarca.UseVisualStyleBackColor = True
        '
        'TMarca
        '
        Me.TMarca.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TMarca.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TMarca.Location = New System.Drawing.Point(214, 123)
        Me.TMarca.Name = "TMarca"
        Me.TMarca.Size = New System.Drawing.Size(147, 26)
        Me.TMarca.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(53, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 20)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "MARCA"
        '
        'BSerie
        '
        Me.BSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSerie.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BSerie.Location = New System.Drawing.Point(367, 91)
        Me.BSerie.Name = "BSerie"
        Me.BSerie.Size = New System.Drawing.Size(46, 26)
        Me.BSerie.TabIndex = 8
        Me.BSerie.TabStop = False
        Me.BSerie.Text = "..."
        Me.BSerie.UseVisualStyleBackColor = True
        '
        'TSerie
        '
        Me.TSerie.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSerie.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TSerie.Location = New System.Drawing.Point(214, 91)
        Me.TSerie.Name = "TSerie"
        Me.TSerie.Size = New System.Drawing.Size(147, 26)
        Me.TSerie.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(53, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 20)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "F7 - SERIE"
        '
        'BLote2
        '
        Me.BLote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BLote2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BLote2.Location = New System.Drawing.Point(367, 59)
        Me.BLote2.Name = "BLote2"
        Me.BLote2.Size = New System.Drawing.Size(46, 26)
        Me.BLote2.TabIndex = 5
        Me.BLote2.TabStop = False
        Me.BLote2.Text = "..."
        Me.BLote2.UseVisualStyleBackColor = True
        '
        'BLote
        '
        Me.BLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BLote.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.BLote.Location = New System.Drawing.Point(367, 27)
        Me.BLote.Name = "BLote"
        Me.BLote.Size = New System.Drawing.Size(46, 26)
        Me.BLote.TabIndex = 2
        Me.BLote.TabStop = False
        Me.BLote.Text = "..."
        Me.BLote.UseVisualStyleBackColor = True
        '
        'TLote2
        '
        Me.TLote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TLote2.Location = New System.Drawing.Point(214, 59)
        Me.TLote2.Name = "TLote2"
        Me.TLote2.Size = New System.Drawing.Size(147, 26)
        Me.TLote2.TabIndex = 4
        '
        'LLote2
        '
        Me.LLote2.AutoSize = True
        Me.LLote2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLote2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LLote2.Location = New System.Drawing.Point(53, 62)
        Me.LLote2.Name = "LLote2"
        Me.LLote2.Size = New System.Drawing.Size(101, 20)
        Me.LLote2.TabIndex = 3
        Me.LLote2.Text = "F6 - LOTE2"
        '
        'TLote
        '
        Me.TLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.TLote.Location = New System.Drawing.Point(214, 27)
        Me.TLote.Name = "TLote"
        Me.TLote.Size = New System.Drawing.Size(147, 26)
        Me.TLote.TabIndex = 1
        '
        'LLote
        '
        Me.LLote.AutoSize = True
        Me.LLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LLote.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.LLote.Location = New System.Drawing.Point(53, 30)
        Me.LLote.Name = "LLote"
        Me.LLote.Size = New System.Drawing.Size(91, 20)
        Me.LLote.TabIndex = 0
        Me.LLote.Text = "F5 - LOTE"
        '
        'FrmSeleccionarLote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 497)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrSalida)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.GrEntrada)
        Me.Controls.Add(Me.GrComun)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSeleccionarLote"
        Me.Text = "Seleccionar LOTE"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrSalida.ResumeLayout(False)
        Me.GrSalida.PerformLayout()
        Me.GrEntrada.ResumeLayout(False)
        Me.GrEntrada.PerformLayout()
        Me.GrComun.ResumeLayout(False)
        Me.GrComun.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents LCliente As System.Windows.Forms.Label
    Friend WithEvents BCliente As System.Windows.Forms.Button
    Friend WithEvents TCliente As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GrSalida As System.Windows.Forms.GroupBox
    Friend WithEvents BOrigen As System.Windows.Forms.Button
    Friend WithEvents TOrigen As System.Windows.Forms.TextBox
    Friend WithEvents LOrigen As System.Windows.Forms.Label
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents GrEntrada As System.Windows.Forms.GroupBox
    Friend WithEvents BOperario As System.Windows.Forms.Button
    Friend WithEvents TOperario As System.Windows.Forms.TextBox
    Friend WithEvents LOperario As System.Windows.Forms.Label
    Friend WithEvents GrComun As System.Windows.Forms.GroupBox
    Friend WithEvents BMarca As System.Windows.Forms.Button
    Friend WithEvents TMarca As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BSerie As System.Windows.Forms.Button
    Friend WithEvents TSerie As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BLote2 As System.Windows.Forms.Button
    Friend WithEvents BLote As System.Windows.Forms.Button
    Friend WithEvents TLote2 As System.Windows.Forms.TextBox
    Friend WithEvents LLote2 As System.Windows.Forms.Label
    Friend WithEvents TLote As System.Windows.Forms.TextBox
    Friend WithEvents LLote As System.Windows.Forms.Label
End Class
