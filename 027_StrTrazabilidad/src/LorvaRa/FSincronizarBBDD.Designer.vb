Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FSincronizarBBDD
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents BLanzarProceso As System.Windows.Forms.Button
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents ListInfo As System.Windows.Forms.ListBox
    Friend WithEvents LabelInfo As System.Windows.Forms.Label
    Friend WithEvents BEjecutar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LVSql As System.Windows.Forms.ListView
    Friend WithEvents ColumnTipo As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnDescripcion As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnSql As System.Windows.Forms.ColumnHeader
    Friend WithEvents ChConfirmar As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TServidor As System.Windows.Forms.TextBox
    Friend WithEvents TBaseDatos As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BBorrarSql As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FSincronizarBBDD))
        Me.LInfo = New System.Windows.Forms.Label()
        Me.BLanzarProceso = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.ListInfo = New System.Windows.Forms.ListBox()
        Me.LabelInfo = New System.Windows.Forms.Label()
        Me.BEjecutar = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LVSql = New System.Windows.Forms.ListView()
        Me.ColumnTipo = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnDescripcion = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnSql = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ChConfirmar = New System.Windows.Forms.CheckBox()
        Me.BBorrarSql = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TServidor = New System.Windows.Forms.TextBox()
        Me.TBaseDatos = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TPassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LInfo
        '
        Me.LInfo.Location = New System.Drawing.Point(4, 92)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(568, 36)
        Me.LInfo.TabIndex = 0
        Me.LInfo.Text = "Este proceso comprobará la estructura de su base de datos y la modificará en caso" &
    " de que sea necesario. Debe disponer de acceso a internet"
        '
        'BLanzarProceso
        '
        Me.BLanzarProceso.BackColor = System.Drawing.SystemColors.Control
        Me.BLanzarProceso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BLanzarProceso.Image = CType(resources.GetObject("BLanzarProceso.Image"), System.Drawing.Image)
        Me.BLanzarProceso.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BLanzarProceso.Location = New System.Drawing.Point(4, 40)
        Me.BLanzarProceso.Name = "BLanzarProceso"
        Me.BLanzarProceso.Size = New System.Drawing.Size(120, 44)
        Me.BLanzarProceso.TabIndex = 1
        Me.BLanzarProceso.Text = "1.- Lanzar proceso"
        Me.BLanzarProceso.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BLanzarProceso.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(492, 40)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(80, 44)
        Me.BCerrar.TabIndex = 5
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'ListInfo
        '
        Me.ListInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListInfo.Location = New System.Drawing.Point(4, 131)
        Me.ListInfo.Name = "ListInfo"
        Me.ListInfo.Size = New System.Drawing.Size(568, 145)
        Me.ListInfo.TabIndex = 6
        '
        'LabelInfo
        '
        Me.LabelInfo.AutoSize = True
        Me.LabelInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelInfo.Location = New System.Drawing.Point(112, 284)
        Me.LabelInfo.Name = "LabelInfo"
        Me.LabelInfo.Size = New System.Drawing.Size(16, 13)
        Me.LabelInfo.TabIndex = 7
        Me.LabelInfo.Text = "..."
        '
        'BEjecutar
        '
        Me.BEjecutar.BackColor = System.Drawing.SystemColors.Control
        Me.BEjecutar.Enabled = False
        Me.BEjecutar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEjecutar.Image = CType(resources.GetObject("BEjecutar.Image"), System.Drawing.Image)
        Me.BEjecutar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEjecutar.Location = New System.Drawing.Point(132, 40)
        Me.BEjecutar.Name = "BEjecutar"
        Me.BEjecutar.Size = New System.Drawing.Size(184, 44)
        Me.BEjecutar.TabIndex = 9
        Me.BEjecutar.Text = "2.- Ejecutar instrucciones SQL"
        Me.BEjecutar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEjecutar.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 284)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Instrucciones SQL"
        '
        'LVSql
        '
        Me.LVSql.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVSql.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnTipo, Me.ColumnDescripcion, Me.ColumnSql})
        Me.LVSql.FullRowSelect = True
        Me.LVSql.GridLines = True
        Me.LVSql.HideSelection = False
        Me.LVSql.Location = New System.Drawing.Point(4, 308)
        Me.LVSql.Name = "LVSql"
        Me.LVSql.Size = New System.Drawing.Size(568, 184)
        Me.LVSql.TabIndex = 11
        Me.LVSql.UseCompatibleStateImageBehavior = False
        Me.LVSql.View = System.Windows.Forms.View.Details
        '
        'ColumnTipo
        '
        Me.ColumnTipo.Text = "Tipo"
        '
        'ColumnDescripcion
        '
        Me.ColumnDescripcion.Text = "Descripción"
        Me.ColumnDescripcion.Width = 150
        '
        'ColumnSql
        '
        Me.ColumnSql.Text = "SQL"
        Me.ColumnSql.Width = 300
        '
        'ChConfirmar
        '
        Me.ChConfirmar.Enabled = False
        Me.ChConfirmar.Location = New System.Drawing.Point(320, 64)
        Me.ChConfirmar.Name = "ChConfirmar"
        Me.ChConfirmar.Size = New System.Drawing.Size(140, 20)
        Me.ChConfirmar.TabIndex = 12
        Me.ChConfirmar.Text = "Confirmar cada SQL"
        '
        'BBorrarSql
        '
        Me.BBorrarSql.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrarSql.Enabled = False
        Me.BBorrarSql.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BBorrarSql.Image = CType(resources.GetObject("BBorrarSql.Image"), System.Drawing.Image)
        Me.BBorrarSql.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BBorrarSql.Location = New System.Drawing.Point(360, 280)
        Me.BBorrarSql.Name = "BBorrarSql"
        Me.BBorrarSql.Size = New System.Drawing.Size(212, 24)
        Me.BBorrarSql.TabIndex = 13
        Me.BBorrarSql.Text = "Borrar instrucciones seleccionadas"
        Me.BBorrarSql.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BBorrarSql.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Servidor"
        '
        'TServidor
        '
        Me.TServidor.Location = New System.Drawing.Point(56, 6)
        Me.TServidor.Name = "TServidor"
        Me.TServidor.Size = New System.Drawing.Size(100, 20)
        Me.TServidor.TabIndex = 15
        '
        'TBaseDatos
        '
        Me.TBaseDatos.Location = New System.Drawing.Point(245, 6)
        Me.TBaseDatos.Name = "TBaseDatos"
        Me.TBaseDatos.Size = New System.Drawing.Size(64, 20)
        Me.TBaseDatos.TabIndex = 17
        Me.TBaseDatos.Text = "SCIC"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(164, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Base de datos"
        '
        'TUsuario
        '
        Me.TUsuario.Location = New System.Drawing.Point(362, 6)
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.Size = New System.Drawing.Size(64, 20)
        Me.TUsuario.TabIndex = 19
        Me.TUsuario.Text = "STR"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(315, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Usuario"
        '
        'TPassword
        '
        Me.TPassword.Location = New System.Drawing.Point(500, 6)
        Me.TPassword.Name = "TPassword"
        Me.TPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TPassword.Size = New System.Drawing.Size(64, 20)
        Me.TPassword.TabIndex = 21
        Me.TPassword.Text = "<password>"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(433, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Contraseña"
        '
        'FSincronizarBBDD
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(576, 494)
        Me.Controls.Add(Me.TPassword)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TUsuario)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TBaseDatos)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TServidor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.BBorrarSql)
        Me.Controls.Add(Me.ChConfirmar)
        Me.Controls.Add(Me.LVSql)
        Me.Controls.Add(Me.BEjecutar)
        Me.Controls.Add(Me.ListInfo)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.BLanzarProceso)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LabelInfo)
        Me.MinimizeBox = False
        Me.Name = "FSincronizarBBDD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sincronizar estructura de BBDD"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
