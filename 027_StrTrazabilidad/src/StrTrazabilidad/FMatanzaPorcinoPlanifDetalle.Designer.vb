Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMatanzaPorcinoPlanifDetalle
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.GrDatosPrincipales = New System.Windows.Forms.GroupBox()
        Me.LProveedor = New System.Windows.Forms.Label()
        Me.TDetalle = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TLinea = New System.Windows.Forms.TextBox()
        Me.TFecha = New System.Windows.Forms.TextBox()
        Me.TProveedor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LTipoTercero = New System.Windows.Forms.Label()
        Me.BTipoTercero = New System.Windows.Forms.Button()
        Me.LCentro = New System.Windows.Forms.Label()
        Me.LTercero = New System.Windows.Forms.Label()
        Me.BCentro = New System.Windows.Forms.Button()
        Me.BTercero = New System.Windows.Forms.Button()
        Me.TCentro = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TTercero = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TUdsReal = New System.Windows.Forms.TextBox()
        Me.TUdsPrev = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TRemo = New System.Windows.Forms.TextBox()
        Me.TGuia = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.GrDatosPrincipales.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(555, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(88, 22)
        Me.TSB_Aceptar.Text = "(F3) Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(69, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'GrDatosPrincipales
        '
        Me.GrDatosPrincipales.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrDatosPrincipales.Controls.Add(Me.LProveedor)
        Me.GrDatosPrincipales.Controls.Add(Me.TDetalle)
        Me.GrDatosPrincipales.Controls.Add(Me.Label2)
        Me.GrDatosPrincipales.Controls.Add(Me.TLinea)
        Me.GrDatosPrincipales.Controls.Add(Me.TFecha)
        Me.GrDatosPrincipales.Controls.Add(Me.TProveedor)
        Me.GrDatosPrincipales.Controls.Add(Me.Label5)
        Me.GrDatosPrincipales.Controls.Add(Me.Label3)
        Me.GrDatosPrincipales.Controls.Add(Me.Label1)
        Me.GrDatosPrincipales.Location = New System.Drawing.Point(9, 35)
        Me.GrDatosPrincipales.Name = "GrDatosPrincipales"
        Me.GrDatosPrincipales.Size = New System.Drawing.Size(534, 100)
        Me.GrDatosPrincipales.TabIndex = 2
        Me.GrDatosPrincipales.TabStop = False
        Me.GrDatosPrincipales.Text = "Identificador de partida"
        '
        'LProveedor
        '
        Me.LProveedor.AutoSize = True
        Me.LProveedor.Location = New System.Drawing.Point(231, 28)
        Me.LProveedor.Name = "LProveedor"
        Me.LProveedor.Size = New System.Drawing.Size(16, 13)
        Me.LProveedor.TabIndex = 17
        Me.LProveedor.Text = "..."
        '
        'TDetalle
        '
        Me.TDetalle.Enabled = False
        Me.TDetalle.Location = New System.Drawing.Point(293, 67)
        Me.TDetalle.Name = "TDetalle"
        Me.TDetalle.Size = New System.Drawing.Size(100, 20)
        Me.TDetalle.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(231, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 13)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Detalle"
        '
        'TLinea
        '
        Me.TLinea.Enabled = False
        Me.TLinea.Location = New System.Drawing.Point(101, 70)
        Me.TLinea.Name = "TLinea"
        Me.TLinea.Size = New System.Drawing.Size(100, 20)
        Me.TLinea.TabIndex = 14
        '
        'TFecha
        '
        Me.TFecha.Enabled = False
        Me.TFecha.Location = New System.Drawing.Point(101, 49)
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Size = New System.Drawing.Size(100, 20)
        Me.TFecha.TabIndex = 13
        '
        'TProveedor
        '
        Me.TProveedor.Enabled = False
        Me.TProveedor.Location = New System.Drawing.Point(101, 28)
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.Size = New System.Drawing.Size(100, 20)
        Me.TProveedor.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Línea"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(22, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Fecha"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Proveedor"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.LTipoTercero)
        Me.GroupBox1.Controls.Add(Me.BTipoTercero)
        Me.GroupBox1.Controls.Add(Me.LCentro)
        Me.GroupBox1.Controls.Add(Me.LTercero)
        Me.GroupBox1.Controls.Add(Me.BCentro)
        Me.GroupBox1.Controls.Add(Me.BTercero)
        Me.GroupBox1.Controls.Add(Me.TCentro)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TTercero)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 141)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(531, 69)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Origen"
        '
        'LTipoTercero
        '
        Me.LTipoTercero.AutoSize = True
        Me.LTipoTercero.Location = New System.Drawing.Point(238, 23)
        Me.LTipoTercero.Name = "LTipoTercero"
        Me.LTipoTercero.Size = New System.Drawing.Size(16, 13)
        Me.LTipoTercero.TabIndex = 20
        Me.LTipoTercero.Text = "..."
        '
        'BTipoTercero
        '
        Me.BTipoTercero.Location = New System.Drawing.Point(260, 19)
        Me.BTipoTercero.Name = "BTipoTercero"
        Me.BTipoTercero.Size = New System.Drawing.Size(33, 20)
        Me.BTipoTercero.TabIndex = 19
        Me.BTipoTercero.Text = "..."
        Me.BTipoTercero.UseVisualStyleBackColor = True
        '
        'LCentro
        '
        Me.LCentro.AutoSize = True
        Me.LCentro.Location = New System.Drawing.Point(238, 43)
        Me.LCentro.Name = "LCentro"
        Me.LCentro.Size = New System.Drawing.Size(16, 13)
        Me.LCentro.TabIndex = 17
        Me.LCentro.Text = "..."
        '
        'LTercero
        '
        Me.LTercero.AutoSize = True
        Me.LTercero.Location = New System.Drawing.Point(302, 22)
        Me.LTercero.Name = "LTercero"
        Me.LTercero.Size = New System.Drawing.Size(16, 13)
        Me.LTercero.TabIndex = 16
        Me.LTercero.Text = "..."
        '
        'BCentro
        '
        Me.BCentro.Location = New System.Drawing.Point(199, 40)
        Me.BCentro.Name = "BCentro"
        Me.BCentro.Size = New System.Drawing.Size(33, 20)
        Me.BCentro.TabIndex = 15
        Me.BCentro.Text = "..."
        Me.BCentro.UseVisualStyleBackColor = True
        '
        'BTercero
        '
        Me.BTercero.Location = New System.Drawing.Point(199, 19)
        Me.BTercero.Name = "BTercero"
        Me.BTercero.Size = New System.Drawing.Size(33, 20)
        Me.BTercero.TabIndex = 12
        Me.BTercero.Text = "..."
        Me.BTercero.UseVisualStyleBackColor = True
        '
        'TCentro
        '
        Me.TCentro.Location = New System.Drawing.Point(98, 40)
        Me.TCentro.Name = "TCentro"
        Me.TCentro.Size = New System.Drawing.Size(100, 20)
        Me.TCentro.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(20, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Centro"
        '
        'TTercero
        '
        Me.TTercero.Location = New System.Drawing.Point(98, 19)
        Me.TTercero.Name = "TTercero"
        Me.TTercero.Size = New System.Drawing.Size(100, 20)
        Me.TTercero.TabIndex = 11
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(20, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Tercero"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TUdsReal)
        Me.GroupBox2.Controls.Add(Me.TUdsPrev)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.TRemo)
        Me.GroupBox2.Controls.Add(Me.TGuia)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 216)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(531, 152)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Datos"
        '
        'TUdsReal
        '
        Me.TUdsReal.Location = New System.Drawing.Point(98, 87)
        Me.TUdsReal.Name = "TUdsReal"
        Me.TUdsReal.Size = New System.Drawing.Size(100, 20)
        Me.TUdsReal.TabIndex = 21
        '
        'TUdsPrev
        '
        Me.TUdsPrev.Location = New System.Drawing.Point(98, 66)
        Me.TUdsPrev.Name = "TUdsPrev"
        Me.TUdsPrev.Size = New System.Drawing.Size(100, 20)
        Me.TUdsPrev.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(19, 90)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Uds reales"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 69)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(71, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Uds previstas"
        '
        'TRemo
        '
        Me.TRemo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRemo.Location = New System.Drawing.Point(98, 40)
        Me.TRemo.Name = "TRemo"
        Me.TRemo.Size = New System.Drawing.Size(427, 20)
        Me.TRemo.TabIndex = 17
        '
        'TGuia
        '
        Me.TGuia.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TGuia.Location = New System.Drawing.Point(98, 19)
        Me.TGuia.Name = "TGuia"
        Me.TGuia.Size = New System.Drawing.Size(427, 20)
        Me.TGuia.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(35, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Remo"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Guía"
        '
        'FMatanzaPorcinoPlanifDetalle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(555, 380)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrDatosPrincipales)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FMatanzaPorcinoPlanifDetalle"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Detalle de planificación"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrDatosPrincipales.ResumeLayout(False)
        Me.GrDatosPrincipales.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents TSB_Aceptar As ToolStripButton
    Friend WithEvents TSB_Cancelar As ToolStripButton
    Friend WithEvents GrDatosPrincipales As GroupBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents LProveedor As Label
    Friend WithEvents TDetalle As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TLinea As TextBox
    Friend WithEvents TFecha As TextBox
    Friend WithEvents TProveedor As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents BCentro As Button
    Friend WithEvents BTercero As Button
    Friend WithEvents TCentro As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents TTercero As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents TUdsReal As TextBox
    Friend WithEvents TUdsPrev As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents TRemo As TextBox
    Friend WithEvents TGuia As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents LCentro As Label
    Friend WithEvents LTercero As Label
    Friend WithEvents LTipoTercero As Label
    Friend WithEvents BTipoTercero As Button
End Class
End Namespace
