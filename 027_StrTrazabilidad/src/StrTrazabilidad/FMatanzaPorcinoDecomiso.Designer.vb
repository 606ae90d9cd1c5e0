Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMatanzaPorcinoDecomiso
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
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LOreo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LNeto = New System.Windows.Forms.Label()
        Me.LBruto = New System.Windows.Forms.Label()
        Me.LTara = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LNombreArticulo = New System.Windows.Forms.Label()
        Me.LCodArticulo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LId = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ChCheck9 = New DevExpress.XtraEditors.CheckButton()
        Me.ChCheck8 = New DevExpress.XtraEditors.CheckButton()
        Me.ChCheck7 = New DevExpress.XtraEditors.CheckButton()
        Me.ChCheck6 = New DevExpress.XtraEditors.CheckButton()
        Me.ChCheck5 = New DevExpress.XtraEditors.CheckButton()
        Me.ChCheck4 = New DevExpress.XtraEditors.CheckButton()
        Me.ChCheck3 = New DevExpress.XtraEditors.CheckButton()
        Me.ChCheck2 = New DevExpress.XtraEditors.CheckButton()
        Me.ChCheck1 = New DevExpress.XtraEditors.CheckButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TObsDecomiso = New System.Windows.Forms.TextBox()
        Me.TPesoDecomiso = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.BRepetirEtiquetas = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.GrDatos.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.Label8)
        Me.GrDatos.Controls.Add(Me.LOreo)
        Me.GrDatos.Controls.Add(Me.Label6)
        Me.GrDatos.Controls.Add(Me.Label2)
        Me.GrDatos.Controls.Add(Me.Label4)
        Me.GrDatos.Controls.Add(Me.LNeto)
        Me.GrDatos.Controls.Add(Me.LBruto)
        Me.GrDatos.Controls.Add(Me.LTara)
        Me.GrDatos.Controls.Add(Me.Label7)
        Me.GrDatos.Controls.Add(Me.LNombreArticulo)
        Me.GrDatos.Controls.Add(Me.LCodArticulo)
        Me.GrDatos.Controls.Add(Me.Label3)
        Me.GrDatos.Controls.Add(Me.LId)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrDatos.Location = New System.Drawing.Point(12, 12)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(537, 141)
        Me.GrDatos.TabIndex = 0
        Me.GrDatos.TabStop = False
        Me.GrDatos.Text = "Datos de la canal"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Navy
        Me.Label8.Location = New System.Drawing.Point(25, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(34, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Oreo"
        '
        'LOreo
        '
        Me.LOreo.Location = New System.Drawing.Point(93, 117)
        Me.LOreo.Name = "LOreo"
        Me.LOreo.Size = New System.Drawing.Size(50, 13)
        Me.LOreo.TabIndex = 13
        Me.LOreo.Text = "0.00"
        Me.LOreo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Navy
        Me.Label6.Location = New System.Drawing.Point(205, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Neto"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(25, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Bruto"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(25, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(33, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Tara"
        '
        'LNeto
        '
        Me.LNeto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LNeto.Font = New System.Drawing.Font("Microsoft Sans Serif", 16!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNeto.Location = New System.Drawing.Point(245, 90)
        Me.LNeto.Name = "LNeto"
        Me.LNeto.Size = New System.Drawing.Size(120, 38)
        Me.LNeto.TabIndex = 9
        Me.LNeto.Text = "0.00"
        Me.LNeto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LBruto
        '
        Me.LBruto.Location = New System.Drawing.Point(93, 104)
        Me.LBruto.Name = "LBruto"
        Me.LBruto.Size = New System.Drawing.Size(50, 13)
        Me.LBruto.TabIndex = 8
        Me.LBruto.Text = "0.00"
        Me.LBruto.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LTara
        '
        Me.LTara.Location = New System.Drawing.Point(93, 90)
        Me.LTara.Name = "LTara"
        Me.LTara.Size = New System.Drawing.Size(50, 13)
        Me.LTara.TabIndex = 7
        Me.LTara.Text = "0.00"
        Me.LTara.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Navy
        Me.Label7.Location = New System.Drawing.Point(371, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "kg"
        '
        'LNombreArticulo
        '
        Me.LNombreArticulo.AutoSize = True
        Me.LNombreArticulo.Location = New System.Drawing.Point(180, 59)
        Me.LNombreArticulo.Name = "LNombreArticulo"
        Me.LNombreArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LNombreArticulo.TabIndex = 5
        Me.LNombreArticulo.Text = "Nombre"
        '
        'LCodArticulo
        '
        Me.LCodArticulo.AutoSize = True
        Me.LCodArticulo.Location = New System.Drawing.Point(99, 59)
        Me.LCodArticulo.Name = "LCodArticulo"
        Me.LCodArticulo.Size = New System.Drawing.Size(46, 13)
        Me.LCodArticulo.TabIndex = 4
        Me.LCodArticulo.Text = "Código"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(25, 59)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Artículo"
        '
        'LId
        '
        Me.LId.AutoSize = True
        Me.LId.Location = New System.Drawing.Point(99, 29)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(20, 13)
        Me.LId.TabIndex = 2
        Me.LId.Text = "ID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(25, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ID"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.ChCheck9)
        Me.GroupBox1.Controls.Add(Me.ChCheck8)
        Me.GroupBox1.Controls.Add(Me.ChCheck7)
        Me.GroupBox1.Controls.Add(Me.ChCheck6)
        Me.GroupBox1.Controls.Add(Me.ChCheck5)
        Me.GroupBox1.Controls.Add(Me.ChCheck4)
        Me.GroupBox1.Controls.Add(Me.ChCheck3)
        Me.GroupBox1.Controls.Add(Me.ChCheck2)
        Me.GroupBox1.Controls.Add(Me.ChCheck1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TObsDecomiso)
        Me.GroupBox1.Controls.Add(Me.TPesoDecomiso)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 159)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(537, 265)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos de la canal"
        '
        'ChCheck9
        '
        Me.ChCheck9.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCheck9.AppearancePressed.Options.UseBackColor = True
        Me.ChCheck9.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChCheck9.Location = New System.Drawing.Point(389, 107)
        Me.ChCheck9.Name = "ChCheck9"
        Me.ChCheck9.Size = New System.Drawing.Size(138, 38)
        Me.ChCheck9.TabIndex = 25
        '
        'ChCheck8
        '
        Me.ChCheck8.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCheck8.AppearancePressed.Options.UseBackColor = True
        Me.ChCheck8.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChCheck8.Location = New System.Drawing.Point(389, 63)
        Me.ChCheck8.Name = "ChCheck8"
        Me.ChCheck8.Size = New System.Drawing.Size(138, 38)
        Me.ChCheck8.TabIndex = 24
        '
        'ChCheck7
        '
        Me.ChCheck7.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCheck7.AppearancePressed.Options.UseBackColor = True
        Me.ChCheck7.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChCheck7.Location = New System.Drawing.Point(389, 19)
        Me.ChCheck7.Name = "ChCheck7"
        Me.ChCheck7.Size = New System.Drawing.Size(138, 38)
        Me.ChCheck7.TabIndex = 23
        '
        'ChCheck6
        '
        Me.ChCheck6.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCheck6.AppearancePressed.Options.UseBackColor = True
        Me.ChCheck6.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChCheck6.Location = New System.Drawing.Point(208, 107)
        Me.ChCheck6.Name = "ChCheck6"
        Me.ChCheck6.Size = New System.Drawing.Size(138, 38)
        Me.ChCheck6.TabIndex = 22
        '
        'ChCheck5
        '
        Me.ChCheck5.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCheck5.AppearancePressed.Options.UseBackColor = True
        Me.ChCheck5.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChCheck5.Location = New System.Drawing.Point(208, 63)
        Me.ChCheck5.Name = "ChCheck5"
        Me.ChCheck5.Size = New System.Drawing.Size(138, 38)
        Me.ChCheck5.TabIndex = 21
        '
        'ChCheck4
        '
        Me.ChCheck4.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCheck4.AppearancePressed.Options.UseBackColor = True
        Me.ChCheck4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChCheck4.Location = New System.Drawing.Point(208, 19)
        Me.ChCheck4.Name = "ChCheck4"
        Me.ChCheck4.Size = New System.Drawing.Size(138, 38)
        Me.ChCheck4.TabIndex = 20
        '
        'ChCheck3
        '
        Me.ChCheck3.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCheck3.AppearancePressed.Options.UseBackColor = True
        Me.ChCheck3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChCheck3.Location = New System.Drawing.Point(28, 108)
        Me.ChCheck3.Name = "ChCheck3"
        Me.ChCheck3.Size = New System.Drawing.Size(138, 38)
        Me.ChCheck3.TabIndex = 19
        '
        'ChCheck2
        '
        Me.ChCheck2.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCheck2.AppearancePressed.Options.UseBackColor = True
        Me.ChCheck2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChCheck2.Location = New System.Drawing.Point(28, 64)
        Me.ChCheck2.Name = "ChCheck2"
        Me.ChCheck2.Size = New System.Drawing.Size(138, 38)
        Me.ChCheck2.TabIndex = 18
        '
        'ChCheck1
        '
        Me.ChCheck1.AppearancePressed.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ChCheck1.AppearancePressed.Options.UseBackColor = True
        Me.ChCheck1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.ChCheck1.Location = New System.Drawing.Point(28, 20)
        Me.ChCheck1.Name = "ChCheck1"
        Me.ChCheck1.Size = New System.Drawing.Size(138, 38)
        Me.ChCheck1.TabIndex = 17
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(285, 181)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "kg"
        '
        'TObsDecomiso
        '
        Me.TObsDecomiso.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObsDecomiso.Location = New System.Drawing.Point(156, 206)
        Me.TObsDecomiso.Multiline = True
        Me.TObsDecomiso.Name = "TObsDecomiso"
        Me.TObsDecomiso.Size = New System.Drawing.Size(371, 52)
        Me.TObsDecomiso.TabIndex = 5
        '
        'TPesoDecomiso
        '
        Me.TPesoDecomiso.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPesoDecomiso.Location = New System.Drawing.Point(156, 171)
        Me.TPesoDecomiso.Name = "TPesoDecomiso"
        Me.TPesoDecomiso.Size = New System.Drawing.Size(123, 29)
        Me.TPesoDecomiso.TabIndex = 4
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(25, 206)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(78, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Observación"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.ForeColor = System.Drawing.Color.Navy
        Me.Label18.Location = New System.Drawing.Point(25, 181)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(106, 13)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Peso decomisado"
        '
        'BRepetirEtiquetas
        '
        Me.BRepetirEtiquetas.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRepetirEtiquetas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BRepetirEtiquetas.Image = Global.My.Resources.Imagenes.Aceptar_16
        Me.BRepetirEtiquetas.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BRepetirEtiquetas.Location = New System.Drawing.Point(187, 430)
        Me.BRepetirEtiquetas.Name = "BRepetirEtiquetas"
        Me.BRepetirEtiquetas.Size = New System.Drawing.Size(103, 39)
        Me.BRepetirEtiquetas.TabIndex = 5
        Me.BRepetirEtiquetas.Text = "(F3) &Aceptar"
        Me.BRepetirEtiquetas.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BRepetirEtiquetas.UseVisualStyleBackColor = True
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCancelar.Image = Global.My.Resources.Imagenes.Cancelar
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCancelar.Location = New System.Drawing.Point(319, 430)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(89, 39)
        Me.BCancelar.TabIndex = 6
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCancelar.UseVisualStyleBackColor = True
        '
        'FMatanzaPorcinoDecomiso
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(561, 481)
        Me.ControlBox = False
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BRepetirEtiquetas)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrDatos)
        Me.KeyPreview = True
        Me.Name = "FMatanzaPorcinoDecomiso"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registro de incidencias y decomiso"
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents LNeto As System.Windows.Forms.Label
    Friend WithEvents LBruto As System.Windows.Forms.Label
    Friend WithEvents LTara As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LNombreArticulo As System.Windows.Forms.Label
    Friend WithEvents LCodArticulo As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LId As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TObsDecomiso As System.Windows.Forms.TextBox
    Friend WithEvents TPesoDecomiso As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BRepetirEtiquetas As Button
    Friend WithEvents BCancelar As Button
    Friend WithEvents Label6 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents LOreo As Label
    Friend WithEvents ChCheck9 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChCheck8 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChCheck7 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChCheck6 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChCheck5 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChCheck4 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChCheck3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChCheck2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ChCheck1 As DevExpress.XtraEditors.CheckButton
End Class
End Namespace
