<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmUsuarioPassword
    Inherits DevExpress.XtraEditors.XtraForm

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    'No lo modifique con el editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUsuarioPassword))
        Me.BEntrar = New DevExpress.XtraEditors.SimpleButton()
        Me.PanlUsuario = New DevExpress.XtraEditors.PanelControl()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.LAplicacion = New System.Windows.Forms.Label()
        Me.TPassWord = New System.Windows.Forms.TextBox()
        Me.LVersion = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageSalir = New System.Windows.Forms.PictureBox()
        Me.LSalir = New System.Windows.Forms.Label()
        Me.PictUsuario = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanlUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanlUsuario.SuspendLayout()
        CType(Me.ImageSalir, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BEntrar
        '
        Me.BEntrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BEntrar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BEntrar.Appearance.Options.UseFont = True
        Me.BEntrar.Location = New System.Drawing.Point(106, 170)
        Me.BEntrar.Name = "BEntrar"
        Me.BEntrar.Size = New System.Drawing.Size(143, 32)
        Me.BEntrar.TabIndex = 1
        Me.BEntrar.Text = "(F3) Entrar"
        '
        'PanlUsuario
        '
        Me.PanlUsuario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanlUsuario.Controls.Add(Me.PictUsuario)
        Me.PanlUsuario.Controls.Add(Me.TUsuario)
        Me.PanlUsuario.Controls.Add(Me.LAplicacion)
        Me.PanlUsuario.Controls.Add(Me.TPassWord)
        Me.PanlUsuario.Controls.Add(Me.LVersion)
        Me.PanlUsuario.Controls.Add(Me.Label2)
        Me.PanlUsuario.Controls.Add(Me.Label1)
        Me.PanlUsuario.Location = New System.Drawing.Point(17, 26)
        Me.PanlUsuario.Name = "PanlUsuario"
        Me.PanlUsuario.Size = New System.Drawing.Size(314, 134)
        Me.PanlUsuario.TabIndex = 0
        '
        'TUsuario
        '
        Me.TUsuario.AcceptsReturn = True
        Me.TUsuario.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TUsuario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TUsuario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TUsuario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuario.Location = New System.Drawing.Point(142, 67)
        Me.TUsuario.MaxLength = 0
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUsuario.Size = New System.Drawing.Size(159, 22)
        Me.TUsuario.TabIndex = 3
        '
        'LAplicacion
        '
        Me.LAplicacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LAplicacion.BackColor = System.Drawing.Color.White
        Me.LAplicacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAplicacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAplicacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAplicacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LAplicacion.Location = New System.Drawing.Point(20, 13)
        Me.LAplicacion.Name = "LAplicacion"
        Me.LAplicacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAplicacion.Size = New System.Drawing.Size(281, 18)
        Me.LAplicacion.TabIndex = 0
        Me.LAplicacion.Text = "STR - Sistema de Trazabilidad y Gestión"
        Me.LAplicacion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TPassWord
        '
        Me.TPassWord.AcceptsReturn = True
        Me.TPassWord.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPassWord.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPassWord.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPassWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPassWord.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPassWord.Location = New System.Drawing.Point(142, 93)
        Me.TPassWord.MaxLength = 0
        Me.TPassWord.Name = "TPassWord"
        Me.TPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.TPassWord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPassWord.Size = New System.Drawing.Size(159, 22)
        Me.TPassWord.TabIndex = 5
        '
        'LVersion
        '
        Me.LVersion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVersion.BackColor = System.Drawing.Color.White
        Me.LVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LVersion.Location = New System.Drawing.Point(20, 35)
        Me.LVersion.Name = "LVersion"
        Me.LVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LVersion.Size = New System.Drawing.Size(281, 18)
        Me.LVersion.TabIndex = 1
        Me.LVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(64, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "&Password"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(64, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "&Usuario"
        '
        'ImageSalir
        '
        Me.ImageSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImageSalir.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImageSalir.Image = CType(resources.GetObject("ImageSalir.Image"), System.Drawing.Image)
        Me.ImageSalir.Location = New System.Drawing.Point(310, 0)
        Me.ImageSalir.Name = "ImageSalir"
        Me.ImageSalir.Size = New System.Drawing.Size(20, 20)
        Me.ImageSalir.TabIndex = 26
        Me.ImageSalir.TabStop = False
        '
        'LSalir
        '
        Me.LSalir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LSalir.AutoSize = True
        Me.LSalir.BackColor = System.Drawing.Color.Transparent
        Me.LSalir.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSalir.ForeColor = System.Drawing.Color.Red
        Me.LSalir.Location = New System.Drawing.Point(243, 4)
        Me.LSalir.Name = "LSalir"
        Me.LSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSalir.Size = New System.Drawing.Size(67, 13)
        Me.LSalir.TabIndex = 2
        Me.LSalir.Text = "(F11) Cerrar"
        Me.LSalir.Visible = False
        '
        'PictUsuario
        '
        Me.PictUsuario.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.PictUsuario.Location = New System.Drawing.Point(24, 75)
        Me.PictUsuario.Name = "PictUsuario"
        Me.PictUsuario.Size = New System.Drawing.Size(32, 32)
        Me.PictUsuario.TabIndex = 6
        '
        'FrmUsuarioPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 213)
        Me.ControlBox = False
        Me.Controls.Add(Me.BEntrar)
        Me.Controls.Add(Me.PanlUsuario)
        Me.Controls.Add(Me.ImageSalir)
        Me.Controls.Add(Me.LSalir)
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(350, 230)
        Me.Name = "FrmUsuarioPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Identificación"
        CType(Me.PanlUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanlUsuario.ResumeLayout(False)
        Me.PanlUsuario.PerformLayout()
        CType(Me.ImageSalir, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BEntrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanlUsuario As DevExpress.XtraEditors.PanelControl
    Public WithEvents LAplicacion As Label
    Public WithEvents TPassWord As TextBox
    Public WithEvents LVersion As Label
    Public WithEvents Label2 As Label
    Public WithEvents Label1 As Label
    Public WithEvents ImageSalir As PictureBox
    Public WithEvents LSalir As Label
    Public WithEvents TUsuario As TextBox
    Friend WithEvents PictUsuario As DevExpress.XtraEditors.LabelControl
End Class
