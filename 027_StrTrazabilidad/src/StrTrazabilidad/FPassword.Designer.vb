Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPassword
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

    Friend WithEvents PictUsuario As System.Windows.Forms.PictureBox
    Public WithEvents TPassWord As System.Windows.Forms.TextBox
    Public WithEvents CoUsuario As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LVersion As System.Windows.Forms.Label
    Public WithEvents LAplicacion As System.Windows.Forms.Label
    Public WithEvents ImageSalir As PictureBox
    Public WithEvents LSalir As Label
    Friend WithEvents BEntrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanlUsuario As DevExpress.XtraEditors.PanelControl

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPassword))
        Me.PictUsuario = New System.Windows.Forms.PictureBox()
        Me.LVersion = New System.Windows.Forms.Label()
        Me.LAplicacion = New System.Windows.Forms.Label()
        Me.CoUsuario = New System.Windows.Forms.ComboBox()
        Me.TPassWord = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ImageSalir = New System.Windows.Forms.PictureBox()
        Me.LSalir = New System.Windows.Forms.Label()
        Me.PanlUsuario = New DevExpress.XtraEditors.PanelControl()
        Me.BEntrar = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PictUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImageSalir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PanlUsuario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanlUsuario.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictUsuario
        '
        Me.PictUsuario.BackColor = System.Drawing.Color.Transparent
        Me.PictUsuario.Image = CType(resources.GetObject("PictUsuario.Image"), System.Drawing.Image)
        Me.PictUsuario.Location = New System.Drawing.Point(20, 72)
        Me.PictUsuario.Name = "PictUsuario"
        Me.PictUsuario.Size = New System.Drawing.Size(41, 33)
        Me.PictUsuario.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictUsuario.TabIndex = 0
        Me.PictUsuario.TabStop = False
        '
        'LVersion
        '
        Me.LVersion.BackColor = System.Drawing.Color.White
        Me.LVersion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVersion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LVersion.Location = New System.Drawing.Point(20, 35)
        Me.LVersion.Name = "LVersion"
        Me.LVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LVersion.Size = New System.Drawing.Size(281, 18)
        Me.LVersion.TabIndex = 22
        Me.LVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LAplicacion
        '
        Me.LAplicacion.BackColor = System.Drawing.Color.White
        Me.LAplicacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAplicacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAplicacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAplicacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LAplicacion.Location = New System.Drawing.Point(20, 13)
        Me.LAplicacion.Name = "LAplicacion"
        Me.LAplicacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAplicacion.Size = New System.Drawing.Size(281, 18)
        Me.LAplicacion.TabIndex = 21
        Me.LAplicacion.Text = "STR - Sistema de Trazabilidad y Gestión"
        Me.LAplicacion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CoUsuario
        '
        Me.CoUsuario.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CoUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoUsuario.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoUsuario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoUsuario.Location = New System.Drawing.Point(142, 64)
        Me.CoUsuario.Name = "CoUsuario"
        Me.CoUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoUsuario.Size = New System.Drawing.Size(159, 24)
        Me.CoUsuario.TabIndex = 16
        '
        'TPassWord
        '
        Me.TPassWord.AcceptsReturn = True
        Me.TPassWord.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPassWord.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPassWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPassWord.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPassWord.Location = New System.Drawing.Point(142, 89)
        Me.TPassWord.MaxLength = 0
        Me.TPassWord.Name = "TPassWord"
        Me.TPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.TPassWord.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPassWord.Size = New System.Drawing.Size(159, 22)
        Me.TPassWord.TabIndex = 19
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(64, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(69, 17)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "&Password"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(64, 68)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(57, 17)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "&Usuario"
        '
        'ImageSalir
        '
        Me.ImageSalir.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImageSalir.Image = CType(resources.GetObject("ImageSalir.Image"), System.Drawing.Image)
        Me.ImageSalir.Location = New System.Drawing.Point(304, 8)
        Me.ImageSalir.Name = "ImageSalir"
        Me.ImageSalir.Size = New System.Drawing.Size(20, 20)
        Me.ImageSalir.TabIndex = 20
        Me.ImageSalir.TabStop = False
        '
        'LSalir
        '
        Me.LSalir.AutoSize = True
        Me.LSalir.BackColor = System.Drawing.Color.Transparent
        Me.LSalir.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSalir.ForeColor = System.Drawing.Color.Red
        Me.LSalir.Location = New System.Drawing.Point(237, 12)
        Me.LSalir.Name = "LSalir"
        Me.LSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSalir.Size = New System.Drawing.Size(62, 13)
        Me.LSalir.TabIndex = 19
        Me.LSalir.Text = "(F11) Cerrar"
        Me.LSalir.Visible = False
        '
        'PanlUsuario
        '
        Me.PanlUsuario.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanlUsuario.Controls.Add(Me.LAplicacion)
        Me.PanlUsuario.Controls.Add(Me.CoUsuario)
        Me.PanlUsuario.Controls.Add(Me.TPassWord)
        Me.PanlUsuario.Controls.Add(Me.LVersion)
        Me.PanlUsuario.Controls.Add(Me.PictUsuario)
        Me.PanlUsuario.Controls.Add(Me.Label2)
        Me.PanlUsuario.Controls.Add(Me.Label1)
        Me.PanlUsuario.Location = New System.Drawing.Point(8, 36)
        Me.PanlUsuario.Name = "PanlUsuario"
        Me.PanlUsuario.Size = New System.Drawing.Size(317, 130)
        Me.PanlUsuario.TabIndex = 23
        '
        'BEntrar
        '
        Me.BEntrar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.BEntrar.Appearance.Options.UseFont = True
        Me.BEntrar.Location = New System.Drawing.Point(95, 174)
        Me.BEntrar.Name = "BEntrar"
        Me.BEntrar.Size = New System.Drawing.Size(143, 32)
        Me.BEntrar.TabIndex = 24
        Me.BEntrar.Text = "(F3) Entrar"
        '
        'FPassword
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(337, 216)
        Me.ControlBox = False
        Me.Controls.Add(Me.BEntrar)
        Me.Controls.Add(Me.PanlUsuario)
        Me.Controls.Add(Me.ImageSalir)
        Me.Controls.Add(Me.LSalir)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FPassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Usuario"
        CType(Me.PictUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImageSalir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanlUsuario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanlUsuario.ResumeLayout(False)
        Me.PanlUsuario.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
