<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FConfiguracion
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
        Me.GrNexus = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ChForzarEjercicio = New System.Windows.Forms.CheckBox()
        Me.TMilisegundos = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChReferenciaProveedor = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TArtDefecto = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TVersionA3 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ChContable = New System.Windows.Forms.CheckBox()
        Me.GrBBDD = New System.Windows.Forms.GroupBox()
        Me.ChSolicitarPassword = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LConexion = New System.Windows.Forms.Label()
        Me.TServidor = New System.Windows.Forms.TextBox()
        Me.BProbar = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TBaseDatos = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TPassword = New System.Windows.Forms.TextBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GrNexus.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrBBDD.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrNexus
        '
        Me.GrNexus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrNexus.Controls.Add(Me.GroupBox2)
        Me.GrNexus.Controls.Add(Me.GroupBox3)
        Me.GrNexus.Controls.Add(Me.GroupBox1)
        Me.GrNexus.Controls.Add(Me.GrBBDD)
        Me.GrNexus.Location = New System.Drawing.Point(12, 43)
        Me.GrNexus.Name = "GrNexus"
        Me.GrNexus.Size = New System.Drawing.Size(644, 431)
        Me.GrNexus.TabIndex = 5
        Me.GrNexus.TabStop = False
        Me.GrNexus.Text = "C O N F I G U R A C I O N"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.ChForzarEjercicio)
        Me.GroupBox2.Controls.Add(Me.TMilisegundos)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 356)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(632, 65)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Opciones de escaneo y usabilidad"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(403, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(206, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Milisegundos (a cero, requiere pulsar Intro)"
        '
        'ChForzarEjercicio
        '
        Me.ChForzarEjercicio.AutoSize = True
        Me.ChForzarEjercicio.Location = New System.Drawing.Point(18, 20)
        Me.ChForzarEjercicio.Name = "ChForzarEjercicio"
        Me.ChForzarEjercicio.Size = New System.Drawing.Size(290, 17)
        Me.ChForzarEjercicio.TabIndex = 6
        Me.ChForzarEjercicio.Text = "Forzar fecha para que el ejercicio coincida con el actual"
        Me.ChForzarEjercicio.UseVisualStyleBackColor = True
        '
        'TMilisegundos
        '
        Me.TMilisegundos.Location = New System.Drawing.Point(314, 40)
        Me.TMilisegundos.Name = "TMilisegundos"
        Me.TMilisegundos.Size = New System.Drawing.Size(83, 20)
        Me.TMilisegundos.TabIndex = 7
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(15, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(270, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Tiempo para pasar automáticamente al siguiente campo"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ChReferenciaProveedor)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.TArtDefecto)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 283)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(632, 67)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Artículo por defecto asociado a cada proveedor"
        '
        'ChReferenciaProveedor
        '
        Me.ChReferenciaProveedor.AutoSize = True
        Me.ChReferenciaProveedor.Location = New System.Drawing.Point(18, 42)
        Me.ChReferenciaProveedor.Name = "ChReferenciaProveedor"
        Me.ChReferenciaProveedor.Size = New System.Drawing.Size(399, 17)
        Me.ChReferenciaProveedor.TabIndex = 6
        Me.ChReferenciaProveedor.Text = "Tomar la primera referencia de la ficha del proveedor como artículo por defecto"
        Me.ChReferenciaProveedor.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(15, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(293, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Campo donde se indica el artículo por defecto del proveedor"
        '
        'TArtDefecto
        '
        Me.TArtDefecto.Location = New System.Drawing.Point(314, 17)
        Me.TArtDefecto.Name = "TArtDefecto"
        Me.TArtDefecto.Size = New System.Drawing.Size(83, 20)
        Me.TArtDefecto.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(403, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(118, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "(Por ejemplo: PARAM1)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TVersionA3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TEmpresa)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ChContable)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 230)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(632, 47)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Opciones de A3-OCR"
        '
        'TVersionA3
        '
        Me.TVersionA3.Location = New System.Drawing.Point(362, 19)
        Me.TVersionA3.Name = "TVersionA3"
        Me.TVersionA3.Size = New System.Drawing.Size(55, 20)
        Me.TVersionA3.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(314, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Versión"
        '
        'TEmpresa
        '
        Me.TEmpresa.Location = New System.Drawing.Point(127, 19)
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.Size = New System.Drawing.Size(174, 20)
        Me.TEmpresa.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Empresa por defecto"
        '
        'ChContable
        '
        Me.ChContable.AutoSize = True
        Me.ChContable.Location = New System.Drawing.Point(455, 21)
        Me.ChContable.Name = "ChContable"
        Me.ChContable.Size = New System.Drawing.Size(154, 17)
        Me.ChContable.TabIndex = 2
        Me.ChContable.Text = "Generar facturas contables"
        Me.ChContable.UseVisualStyleBackColor = True
        '
        'GrBBDD
        '
        Me.GrBBDD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrBBDD.Controls.Add(Me.ChSolicitarPassword)
        Me.GrBBDD.Controls.Add(Me.Label1)
        Me.GrBBDD.Controls.Add(Me.LConexion)
        Me.GrBBDD.Controls.Add(Me.TServidor)
        Me.GrBBDD.Controls.Add(Me.BProbar)
        Me.GrBBDD.Controls.Add(Me.Label2)
        Me.GrBBDD.Controls.Add(Me.Label10)
        Me.GrBBDD.Controls.Add(Me.TBaseDatos)
        Me.GrBBDD.Controls.Add(Me.Label9)
        Me.GrBBDD.Controls.Add(Me.Label4)
        Me.GrBBDD.Controls.Add(Me.TUsuario)
        Me.GrBBDD.Controls.Add(Me.Label5)
        Me.GrBBDD.Controls.Add(Me.Label6)
        Me.GrBBDD.Controls.Add(Me.TPassword)
        Me.GrBBDD.Location = New System.Drawing.Point(6, 19)
        Me.GrBBDD.Name = "GrBBDD"
        Me.GrBBDD.Size = New System.Drawing.Size(632, 205)
        Me.GrBBDD.TabIndex = 1
        Me.GrBBDD.TabStop = False
        Me.GrBBDD.Text = "Conexión con la base de datos de sistema (A3ERP$SISTEMA      NEXUS$SISTEMA)"
        '
        'ChSolicitarPassword
        '
        Me.ChSolicitarPassword.AutoSize = True
        Me.ChSolicitarPassword.Location = New System.Drawing.Point(310, 89)
        Me.ChSolicitarPassword.Name = "ChSolicitarPassword"
        Me.ChSolicitarPassword.Size = New System.Drawing.Size(175, 17)
        Me.ChSolicitarPassword.TabIndex = 17
        Me.ChSolicitarPassword.Text = "Solicitar contraseña al conectar"
        Me.ChSolicitarPassword.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Servidor SQL"
        '
        'LConexion
        '
        Me.LConexion.AutoSize = True
        Me.LConexion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LConexion.Location = New System.Drawing.Point(314, 172)
        Me.LConexion.Name = "LConexion"
        Me.LConexion.Size = New System.Drawing.Size(10, 13)
        Me.LConexion.TabIndex = 16
        Me.LConexion.Text = "."
        '
        'TServidor
        '
        Me.TServidor.Location = New System.Drawing.Point(104, 24)
        Me.TServidor.Name = "TServidor"
        Me.TServidor.Size = New System.Drawing.Size(197, 20)
        Me.TServidor.TabIndex = 3
        '
        'BProbar
        '
        Me.BProbar.Location = New System.Drawing.Point(104, 162)
        Me.BProbar.Name = "BProbar"
        Me.BProbar.Size = New System.Drawing.Size(197, 32)
        Me.BProbar.TabIndex = 15
        Me.BProbar.TabStop = False
        Me.BProbar.Text = "Probar conexión con la base de datos"
        Me.BProbar.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Base de datos"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(15, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(245, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "No tiene porqué coincidir con el usuario de Nexus."
        '
        'TBaseDatos
        '
        Me.TBaseDatos.Location = New System.Drawing.Point(104, 45)
        Me.TBaseDatos.Name = "TBaseDatos"
        Me.TBaseDatos.Size = New System.Drawing.Size(197, 20)
        Me.TBaseDatos.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(15, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(572, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "El 'usuario SQL' debe tener al menos permisos de inicio de sesión en SQL y de lect" & _
    "ura sobre la base de datos de Nexus."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Usuario SQL"
        '
        'TUsuario
        '
        Me.TUsuario.Location = New System.Drawing.Point(104, 66)
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.Size = New System.Drawing.Size(197, 20)
        Me.TUsuario.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Contraseña"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(307, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(231, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "(Dejar en blanco para autentificación Windows)"
        '
        'TPassword
        '
        Me.TPassword.Location = New System.Drawing.Point(104, 87)
        Me.TPassword.Name = "TPassword"
        Me.TPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TPassword.Size = New System.Drawing.Size(197, 20)
        Me.TPassword.TabIndex = 10
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(668, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(127, 22)
        Me.TSB_Aceptar.Text = "(F3) &Grabar y cerrar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'FConfiguracion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(668, 485)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GrNexus)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FConfiguracion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Configuración de Docus OCR"
        Me.GrNexus.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrBBDD.ResumeLayout(False)
        Me.GrBBDD.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrNexus As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TBaseDatos As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TServidor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChContable As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BProbar As System.Windows.Forms.Button
    Friend WithEvents LConexion As System.Windows.Forms.Label
    Friend WithEvents GrBBDD As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TArtDefecto As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ChForzarEjercicio As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TMilisegundos As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ChReferenciaProveedor As System.Windows.Forms.CheckBox
    Friend WithEvents ChSolicitarPassword As System.Windows.Forms.CheckBox
    Friend WithEvents TVersionA3 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
