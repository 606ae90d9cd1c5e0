Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTpvArticuloNuevo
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
        Me.GrCodigo = New System.Windows.Forms.GroupBox()
        Me.BCancelar1 = New System.Windows.Forms.Button()
        Me.TEan = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.CoIva = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BGrabar = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TEanImporte = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TEanFabricante = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TTipoTercero = New System.Windows.Forms.TextBox()
        Me.BPrecioPVP = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TPrecioPvp = New System.Windows.Forms.TextBox()
        Me.LFamilia = New System.Windows.Forms.Label()
        Me.BFamilia = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TFamilia = New System.Windows.Forms.TextBox()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.GrCodigo.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrCodigo
        '
        Me.GrCodigo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrCodigo.Controls.Add(Me.BCancelar1)
        Me.GrCodigo.Controls.Add(Me.TEan)
        Me.GrCodigo.Controls.Add(Me.Label1)
        Me.GrCodigo.Location = New System.Drawing.Point(18, 18)
        Me.GrCodigo.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrCodigo.Name = "GrCodigo"
        Me.GrCodigo.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrCodigo.Size = New System.Drawing.Size(721, 91)
        Me.GrCodigo.TabIndex = 0
        Me.GrCodigo.TabStop = False
        Me.GrCodigo.Text = "CODIGO DE BARRAS"
        '
        'BCancelar1
        '
        Me.BCancelar1.Location = New System.Drawing.Point(552, 26)
        Me.BCancelar1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BCancelar1.Name = "BCancelar1"
        Me.BCancelar1.Size = New System.Drawing.Size(160, 55)
        Me.BCancelar1.TabIndex = 2
        Me.BCancelar1.Text = "Cancelar y cerrar"
        Me.BCancelar1.UseVisualStyleBackColor = True
        '
        'TEan
        '
        Me.TEan.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEan.Location = New System.Drawing.Point(266, 26)
        Me.TEan.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TEan.Name = "TEan"
        Me.TEan.Size = New System.Drawing.Size(268, 26)
        Me.TEan.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 29)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(250, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Código de barras EAN13 de venta"
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.CoIva)
        Me.GrDatos.Controls.Add(Me.Label8)
        Me.GrDatos.Controls.Add(Me.BCancelar)
        Me.GrDatos.Controls.Add(Me.BGrabar)
        Me.GrDatos.Controls.Add(Me.Label7)
        Me.GrDatos.Controls.Add(Me.TEanImporte)
        Me.GrDatos.Controls.Add(Me.Label6)
        Me.GrDatos.Controls.Add(Me.TEanFabricante)
        Me.GrDatos.Controls.Add(Me.Label4)
        Me.GrDatos.Controls.Add(Me.TTipoTercero)
        Me.GrDatos.Controls.Add(Me.BPrecioPVP)
        Me.GrDatos.Controls.Add(Me.Label5)
        Me.GrDatos.Controls.Add(Me.TPrecioPvp)
        Me.GrDatos.Controls.Add(Me.LFamilia)
        Me.GrDatos.Controls.Add(Me.BFamilia)
        Me.GrDatos.Controls.Add(Me.Label3)
        Me.GrDatos.Controls.Add(Me.TFamilia)
        Me.GrDatos.Controls.Add(Me.TNombre)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Location = New System.Drawing.Point(18, 131)
        Me.GrDatos.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.GrDatos.Size = New System.Drawing.Size(721, 396)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.TabStop = False
        Me.GrDatos.Text = "DATOS"
        Me.GrDatos.Visible = False
        '
        'CoIva
        '
        Me.CoIva.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoIva.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoIva.FormattingEnabled = True
        Me.CoIva.Location = New System.Drawing.Point(159, 257)
        Me.CoIva.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.CoIva.Name = "CoIva"
        Me.CoIva.Size = New System.Drawing.Size(331, 28)
        Me.CoIva.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(101, 260)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 20)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "&Iva"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.Location = New System.Drawing.Point(552, 331)
        Me.BCancelar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(160, 55)
        Me.BCancelar.TabIndex = 18
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.UseVisualStyleBackColor = True
        '
        'BGrabar
        '
        Me.BGrabar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGrabar.Location = New System.Drawing.Point(364, 331)
        Me.BGrabar.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(160, 55)
        Me.BGrabar.TabIndex = 17
        Me.BGrabar.Text = "&GRABAR"
        Me.BGrabar.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(4, 216)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(147, 20)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Prefij&o EAN importe"
        '
        'TEanImporte
        '
        Me.TEanImporte.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEanImporte.Location = New System.Drawing.Point(159, 213)
        Me.TEanImporte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TEanImporte.Name = "TEanImporte"
        Me.TEanImporte.Size = New System.Drawing.Size(331, 26)
        Me.TEanImporte.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 171)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(122, 20)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "&EAN Fabricante"
        '
        'TEanFabricante
        '
        Me.TEanFabricante.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TEanFabricante.Location = New System.Drawing.Point(159, 168)
        Me.TEanFabricante.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TEanFabricante.Name = "TEanFabricante"
        Me.TEanFabricante.Size = New System.Drawing.Size(331, 26)
        Me.TEanFabricante.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 303)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(89, 20)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Tipo cliente"
        '
        'TTipoTercero
        '
        Me.TTipoTercero.Enabled = False
        Me.TTipoTercero.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTipoTercero.Location = New System.Drawing.Point(160, 303)
        Me.TTipoTercero.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TTipoTercero.Name = "TTipoTercero"
        Me.TTipoTercero.Size = New System.Drawing.Size(116, 26)
        Me.TTipoTercero.TabIndex = 16
        '
        'BPrecioPVP
        '
        Me.BPrecioPVP.Location = New System.Drawing.Point(283, 117)
        Me.BPrecioPVP.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BPrecioPVP.Name = "BPrecioPVP"
        Me.BPrecioPVP.Size = New System.Drawing.Size(66, 35)
        Me.BPrecioPVP.TabIndex = 8
        Me.BPrecioPVP.TabStop = False
        Me.BPrecioPVP.Text = "..."
        Me.BPrecioPVP.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(43, 124)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 20)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "&Precio PVP"
        '
        'TPrecioPvp
        '
        Me.TPrecioPvp.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPrecioPvp.Location = New System.Drawing.Point(159, 121)
        Me.TPrecioPvp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TPrecioPvp.Name = "TPrecioPvp"
        Me.TPrecioPvp.Size = New System.Drawing.Size(116, 26)
        Me.TPrecioPvp.TabIndex = 7
        Me.TPrecioPvp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LFamilia
        '
        Me.LFamilia.AutoSize = True
        Me.LFamilia.Location = New System.Drawing.Point(357, 79)
        Me.LFamilia.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LFamilia.Name = "LFamilia"
        Me.LFamilia.Size = New System.Drawing.Size(115, 20)
        Me.LFamilia.TabIndex = 5
        Me.LFamilia.Text = "NombreFamilia"
        '
        'BFamilia
        '
        Me.BFamilia.Location = New System.Drawing.Point(283, 72)
        Me.BFamilia.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.BFamilia.Name = "BFamilia"
        Me.BFamilia.Size = New System.Drawing.Size(66, 35)
        Me.BFamilia.TabIndex = 4
        Me.BFamilia.TabStop = False
        Me.BFamilia.Text = "..."
        Me.BFamilia.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(72, 79)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 20)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "&Familia"
        '
        'TFamilia
        '
        Me.TFamilia.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFamilia.Location = New System.Drawing.Point(159, 76)
        Me.TFamilia.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.Size = New System.Drawing.Size(116, 26)
        Me.TFamilia.TabIndex = 3
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNombre.Location = New System.Drawing.Point(159, 32)
        Me.TNombre.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(512, 26)
        Me.TNombre.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(66, 35)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 20)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "&Nombre"
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LInfo.AutoSize = True
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.ForeColor = System.Drawing.Color.Maroon
        Me.LInfo.Location = New System.Drawing.Point(27, 532)
        Me.LInfo.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(19, 20)
        Me.LInfo.TabIndex = 2
        Me.LInfo.Text = ".."
        '
        'FTpvArticuloNuevo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(757, 571)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.GrCodigo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "FTpvArticuloNuevo"
        Me.Text = "Nuevo artículo de TPV"
        Me.GrCodigo.ResumeLayout(False)
        Me.GrCodigo.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GrCodigo As GroupBox
    Friend WithEvents TEan As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GrDatos As GroupBox
    Friend WithEvents LFamilia As Label
    Friend WithEvents BFamilia As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents TFamilia As TextBox
    Friend WithEvents TNombre As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents BPrecioPVP As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents TPrecioPvp As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TEanFabricante As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TTipoTercero As TextBox
    Friend WithEvents BGrabar As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents TEanImporte As TextBox
    Friend WithEvents BCancelar As Button
    Friend WithEvents BCancelar1 As Button
    Friend WithEvents LInfo As Label
    Friend WithEvents CoIva As ComboBox
    Friend WithEvents Label8 As Label
End Class
End Namespace
