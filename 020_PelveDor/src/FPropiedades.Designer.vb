<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPropiedades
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TCodigo = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TTitulo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TMilisegundos = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CoPosicion = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TOrigenX = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TOrigenY = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TAncho = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TAlto = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LColor = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TOpacidad = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.CoBorde = New System.Windows.Forms.ComboBox()
        Me.ChControlBox = New System.Windows.Forms.CheckBox()
        Me.ChIcono = New System.Windows.Forms.CheckBox()
        Me.ChMaximizar = New System.Windows.Forms.CheckBox()
        Me.ChMinimizar = New System.Windows.Forms.CheckBox()
        Me.ChBarraTareas = New System.Windows.Forms.CheckBox()
        Me.ChSiempreVisible = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(540, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = Global.PelveDor.My.Resources.Resources.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Text = "&Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = Global.PelveDor.My.Resources.Resources.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 38)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Código:"
        '
        'TCodigo
        '
        Me.TCodigo.Location = New System.Drawing.Point(110, 35)
        Me.TCodigo.Name = "TCodigo"
        Me.TCodigo.Size = New System.Drawing.Size(100, 20)
        Me.TCodigo.TabIndex = 1
        Me.TCodigo.MaxLength = 12
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Nombre:"
        '
        'TNombre
        '
        Me.TNombre.Location = New System.Drawing.Point(110, 61)
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(260, 20)
        Me.TNombre.TabIndex = 2
        Me.TNombre.MaxLength = 50
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Título:"
        '
        'TTitulo
        '
        Me.TTitulo.Location = New System.Drawing.Point(110, 87)
        Me.TTitulo.Name = "TTitulo"
        Me.TTitulo.Size = New System.Drawing.Size(260, 20)
        Me.TTitulo.TabIndex = 3
        Me.TTitulo.MaxLength = 50
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Milisegundos:"
        '
        'TMilisegundos
        '
        Me.TMilisegundos.Location = New System.Drawing.Point(110, 113)
        Me.TMilisegundos.Name = "TMilisegundos"
        Me.TMilisegundos.Size = New System.Drawing.Size(80, 20)
        Me.TMilisegundos.TabIndex = 4
        Me.TMilisegundos.Text = "1000"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Posición:"
        '
        'CoPosicion
        '
        Me.CoPosicion.Location = New System.Drawing.Point(110, 139)
        Me.CoPosicion.Name = "CoPosicion"
        Me.CoPosicion.Size = New System.Drawing.Size(140, 20)
        Me.CoPosicion.TabIndex = 5
        Me.CoPosicion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoPosicion.Items.AddRange(New Object() {"C Centrada", "M Manual"})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Origen X:"
        '
        'TOrigenX
        '
        Me.TOrigenX.Location = New System.Drawing.Point(110, 165)
        Me.TOrigenX.Name = "TOrigenX"
        Me.TOrigenX.Size = New System.Drawing.Size(60, 20)
        Me.TOrigenX.TabIndex = 6
        Me.TOrigenX.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 194)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Origen Y:"
        '
        'TOrigenY
        '
        Me.TOrigenY.Location = New System.Drawing.Point(110, 191)
        Me.TOrigenY.Name = "TOrigenY"
        Me.TOrigenY.Size = New System.Drawing.Size(60, 20)
        Me.TOrigenY.TabIndex = 7
        Me.TOrigenY.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 220)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Ancho:"
        '
        'TAncho
        '
        Me.TAncho.Location = New System.Drawing.Point(110, 217)
        Me.TAncho.Name = "TAncho"
        Me.TAncho.Size = New System.Drawing.Size(60, 20)
        Me.TAncho.TabIndex = 8
        Me.TAncho.Text = "300"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 246)
        Me.Label9.Name = "Label9"
        Me.Label9.Text = "Alto:"
        '
        'TAlto
        '
        Me.TAlto.Location = New System.Drawing.Point(110, 243)
        Me.TAlto.Name = "TAlto"
        Me.TAlto.Size = New System.Drawing.Size(60, 20)
        Me.TAlto.TabIndex = 9
        Me.TAlto.Text = "200"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 272)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Color:"
        '
        'LColor
        '
        Me.LColor.Location = New System.Drawing.Point(110, 269)
        Me.LColor.Name = "LColor"
        Me.LColor.Size = New System.Drawing.Size(60, 20)
        Me.LColor.TabIndex = 10
        Me.LColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LColor.BackColor = System.Drawing.SystemColors.Control
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 298)
        Me.Label11.Name = "Label11"
        Me.Label11.Text = "Opacidad %:"
        '
        'TOpacidad
        '
        Me.TOpacidad.Location = New System.Drawing.Point(110, 295)
        Me.TOpacidad.Name = "TOpacidad"
        Me.TOpacidad.Size = New System.Drawing.Size(60, 20)
        Me.TOpacidad.TabIndex = 11
        Me.TOpacidad.Text = "100"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 324)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Borde:"
        '
        'CoBorde
        '
        Me.CoBorde.Location = New System.Drawing.Point(110, 321)
        Me.CoBorde.Name = "CoBorde"
        Me.CoBorde.Size = New System.Drawing.Size(200, 20)
        Me.CoBorde.TabIndex = 12
        Me.CoBorde.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBorde.Items.AddRange(New Object() {"0 Redimensionable", "1 Sin borde", "2 Fijo", "3 Fijo 3D", "4 Diálogo", "5 Redimensionable", "6 Herramienta fija", "7 Herramienta redimensionable"})
        '
        'ChControlBox
        '
        Me.ChControlBox.AutoSize = True
        Me.ChControlBox.Location = New System.Drawing.Point(390, 35)
        Me.ChControlBox.Name = "ChControlBox"
        Me.ChControlBox.TabIndex = 13
        Me.ChControlBox.Text = "Cuadro de control"
        Me.ChControlBox.Checked = True
        '
        'ChIcono
        '
        Me.ChIcono.AutoSize = True
        Me.ChIcono.Location = New System.Drawing.Point(390, 61)
        Me.ChIcono.Name = "ChIcono"
        Me.ChIcono.TabIndex = 14
        Me.ChIcono.Text = "Icono"
        '
        'ChMaximizar
        '
        Me.ChMaximizar.AutoSize = True
        Me.ChMaximizar.Location = New System.Drawing.Point(390, 87)
        Me.ChMaximizar.Name = "ChMaximizar"
        Me.ChMaximizar.TabIndex = 15
        Me.ChMaximizar.Text = "Maximizar"
        Me.ChMaximizar.Checked = True
        '
        'ChMinimizar
        '
        Me.ChMinimizar.AutoSize = True
        Me.ChMinimizar.Location = New System.Drawing.Point(390, 113)
        Me.ChMinimizar.Name = "ChMinimizar"
        Me.ChMinimizar.TabIndex = 16
        Me.ChMinimizar.Text = "Minimizar"
        Me.ChMinimizar.Checked = True
        '
        'ChBarraTareas
        '
        Me.ChBarraTareas.AutoSize = True
        Me.ChBarraTareas.Location = New System.Drawing.Point(390, 139)
        Me.ChBarraTareas.Name = "ChBarraTareas"
        Me.ChBarraTareas.TabIndex = 17
        Me.ChBarraTareas.Text = "Barra de tareas"
        Me.ChBarraTareas.Checked = True
        '
        'ChSiempreVisible
        '
        Me.ChSiempreVisible.AutoSize = True
        Me.ChSiempreVisible.Location = New System.Drawing.Point(390, 165)
        Me.ChSiempreVisible.Name = "ChSiempreVisible"
        Me.ChSiempreVisible.TabIndex = 18
        Me.ChSiempreVisible.Text = "Siempre visible"
        '
        'FPropiedades
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(540, 350)
        Me.Controls.Add(Me.ChSiempreVisible)
        Me.Controls.Add(Me.ChBarraTareas)
        Me.Controls.Add(Me.ChMinimizar)
        Me.Controls.Add(Me.ChMaximizar)
        Me.Controls.Add(Me.ChIcono)
        Me.Controls.Add(Me.ChControlBox)
        Me.Controls.Add(Me.CoBorde)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TOpacidad)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LColor)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.TAlto)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TAncho)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TOrigenY)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TOrigenX)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.CoPosicion)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TMilisegundos)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TTitulo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TNombre)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TCodigo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FPropiedades"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propiedades del gadget"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TTitulo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TMilisegundos As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CoPosicion As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TOrigenX As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TOrigenY As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TAncho As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TAlto As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LColor As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TOpacidad As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents CoBorde As System.Windows.Forms.ComboBox
    Friend WithEvents ChControlBox As System.Windows.Forms.CheckBox
    Friend WithEvents ChIcono As System.Windows.Forms.CheckBox
    Friend WithEvents ChMaximizar As System.Windows.Forms.CheckBox
    Friend WithEvents ChMinimizar As System.Windows.Forms.CheckBox
    Friend WithEvents ChBarraTareas As System.Windows.Forms.CheckBox
    Friend WithEvents ChSiempreVisible As System.Windows.Forms.CheckBox
End Class
