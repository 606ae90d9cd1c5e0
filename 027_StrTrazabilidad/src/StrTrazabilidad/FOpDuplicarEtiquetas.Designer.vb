Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOpDuplicarEtiquetas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Public WithEvents FrModificar As GroupBox
    Public WithEvents BFecha As Button
    Public WithEvents TFecha As TextBox
    Public WithEvents Label1 As Label
    Public WithEvents Frame1 As GroupBox
    Public WithEvents CoNumeroEtiquetas As ComboBox
    Public WithEvents FrId As GroupBox
    Public WithEvents Tid As TextBox
    Public WithEvents LInfo As Label
    Friend WithEvents BCerrar As Button
    Friend WithEvents PictureBox9 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents StrEtiquetado1 As CalriRia.StrEtiquetado
    Friend WithEvents PictureBox3 As PictureBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FOpDuplicarEtiquetas))
        Me.FrModificar = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BFecha = New System.Windows.Forms.Button()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.CoNumeroEtiquetas = New System.Windows.Forms.ComboBox()
        Me.FrId = New System.Windows.Forms.GroupBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Tid = New System.Windows.Forms.TextBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.StrEtiquetado1 = New CalriRia.StrEtiquetado()
        Me.FrModificar.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrId.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrModificar
        '
        Me.FrModificar.BackColor = System.Drawing.SystemColors.Control
        Me.FrModificar.Controls.Add(Me.PictureBox1)
        Me.FrModificar.Controls.Add(Me.BFecha)
        Me.FrModificar.Controls.Add(Me.TFecha)
        Me.FrModificar.Controls.Add(Me.Label1)
        Me.FrModificar.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrModificar.Location = New System.Drawing.Point(16, 212)
        Me.FrModificar.Name = "FrModificar"
        Me.FrModificar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrModificar.Size = New System.Drawing.Size(304, 65)
        Me.FrModificar.TabIndex = 15
        Me.FrModificar.TabStop = False
        Me.FrModificar.Text = "MODIFICAR DATOS:"
        Me.FrModificar.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 18
        Me.PictureBox1.TabStop = False
        '
        'BFecha
        '
        Me.BFecha.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha.Location = New System.Drawing.Point(251, 20)
        Me.BFecha.Name = "BFecha"
        Me.BFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha.Size = New System.Drawing.Size(41, 29)
        Me.BFecha.TabIndex = 14
        Me.BFecha.Text = "..."
        Me.BFecha.UseVisualStyleBackColor = False
        '
        'TFecha
        '
        Me.TFecha.AcceptsReturn = True
        Me.TFecha.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TFecha.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha.Location = New System.Drawing.Point(94, 20)
        Me.TFecha.MaxLength = 0
        Me.TFecha.Name = "TFecha"
        Me.TFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha.Size = New System.Drawing.Size(151, 29)
        Me.TFecha.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(40, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(53, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "FECHA"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.PictureBox2)
        Me.Frame1.Controls.Add(Me.CoNumeroEtiquetas)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(16, 100)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(305, 77)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Numero de etiquetas"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 32)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 19
        Me.PictureBox2.TabStop = False
        '
        'CoNumeroEtiquetas
        '
        Me.CoNumeroEtiquetas.BackColor = System.Drawing.SystemColors.Window
        Me.CoNumeroEtiquetas.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoNumeroEtiquetas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoNumeroEtiquetas.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoNumeroEtiquetas.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoNumeroEtiquetas.Location = New System.Drawing.Point(40, 28)
        Me.CoNumeroEtiquetas.Name = "CoNumeroEtiquetas"
        Me.CoNumeroEtiquetas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoNumeroEtiquetas.Size = New System.Drawing.Size(252, 32)
        Me.CoNumeroEtiquetas.TabIndex = 6
        '
        'FrId
        '
        Me.FrId.BackColor = System.Drawing.SystemColors.Control
        Me.FrId.Controls.Add(Me.PictureBox3)
        Me.FrId.Controls.Add(Me.Tid)
        Me.FrId.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrId.Location = New System.Drawing.Point(16, 16)
        Me.FrId.Name = "FrId"
        Me.FrId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrId.Size = New System.Drawing.Size(305, 77)
        Me.FrId.TabIndex = 12
        Me.FrId.TabStop = False
        Me.FrId.Text = "ID"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(12, 36)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 19
        Me.PictureBox3.TabStop = False
        '
        'Tid
        '
        Me.Tid.AcceptsReturn = True
        Me.Tid.BackColor = System.Drawing.SystemColors.Window
        Me.Tid.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Tid.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tid.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Tid.Location = New System.Drawing.Point(40, 32)
        Me.Tid.MaxLength = 0
        Me.Tid.Name = "Tid"
        Me.Tid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Tid.Size = New System.Drawing.Size(252, 29)
        Me.Tid.TabIndex = 1
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfo.Location = New System.Drawing.Point(16, 180)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(304, 29)
        Me.LInfo.TabIndex = 14
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(427, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(146, 44)
        Me.BCerrar.TabIndex = 27
        Me.BCerrar.Text = "Cerrar pantalla"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(397, 16)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 28
        Me.PictureBox9.TabStop = False
        '
        'StrEtiquetado1
        '
        Me.StrEtiquetado1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StrEtiquetado1.Caption = "F10-Etiqueta"
        Me.StrEtiquetado1.CodigoEtiqueta = "..."
        Me.StrEtiquetado1.Etiquetadora = 0
        Me.StrEtiquetado1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StrEtiquetado1.Location = New System.Drawing.Point(330, 218)
        Me.StrEtiquetado1.MinimumSize = New System.Drawing.Size(245, 38)
        Me.StrEtiquetado1.Name = "StrEtiquetado1"
        Me.StrEtiquetado1.Size = New System.Drawing.Size(245, 60)
        Me.StrEtiquetado1.TabIndex = 100
        '
        'FOpDuplicarEtiquetas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(581, 290)
        Me.Controls.Add(Me.StrEtiquetado1)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.FrModificar)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.FrId)
        Me.Controls.Add(Me.LInfo)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FOpDuplicarEtiquetas"
        Me.Text = "Duplicar Etiquetas"
        Me.FrModificar.ResumeLayout(False)
        Me.FrModificar.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrId.ResumeLayout(False)
        Me.FrId.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
