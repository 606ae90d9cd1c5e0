<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSeleccionarCaja
    Inherits DevExpress.XtraEditors.XtraForm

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
        Me.LObs4 = New DevExpress.XtraEditors.LabelControl()
        Me.LObs3 = New DevExpress.XtraEditors.LabelControl()
        Me.LObs2 = New DevExpress.XtraEditors.LabelControl()
        Me.LObs1 = New DevExpress.XtraEditors.LabelControl()
        Me.LF5 = New DevExpress.XtraEditors.LabelControl()
        Me.LF4 = New DevExpress.XtraEditors.LabelControl()
        Me.LF3 = New DevExpress.XtraEditors.LabelControl()
        Me.LF2 = New DevExpress.XtraEditors.LabelControl()
        Me.BCaja4 = New DevExpress.XtraEditors.SimpleButton()
        Me.BCaja3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BCaja2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BCaja1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'LObs4
        '
        Me.LObs4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LObs4.Appearance.Options.UseFont = True
        Me.LObs4.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LObs4.Location = New System.Drawing.Point(745, 270)
        Me.LObs4.Name = "LObs4"
        Me.LObs4.Size = New System.Drawing.Size(204, 74)
        Me.LObs4.TabIndex = 23
        Me.LObs4.Text = "LObs1"
        '
        'LObs3
        '
        Me.LObs3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LObs3.Appearance.Options.UseFont = True
        Me.LObs3.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LObs3.Location = New System.Drawing.Point(506, 270)
        Me.LObs3.Name = "LObs3"
        Me.LObs3.Size = New System.Drawing.Size(204, 74)
        Me.LObs3.TabIndex = 22
        Me.LObs3.Text = "LObs1"
        '
        'LObs2
        '
        Me.LObs2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LObs2.Appearance.Options.UseFont = True
        Me.LObs2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LObs2.Location = New System.Drawing.Point(267, 270)
        Me.LObs2.Name = "LObs2"
        Me.LObs2.Size = New System.Drawing.Size(204, 74)
        Me.LObs2.TabIndex = 21
        Me.LObs2.Text = "LObs1"
        '
        'LObs1
        '
        Me.LObs1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LObs1.Appearance.Options.UseFont = True
        Me.LObs1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LObs1.Location = New System.Drawing.Point(26, 270)
        Me.LObs1.Name = "LObs1"
        Me.LObs1.Size = New System.Drawing.Size(204, 74)
        Me.LObs1.TabIndex = 20
        Me.LObs1.Text = "LObs1"
        '
        'LF5
        '
        Me.LF5.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.LF5.Appearance.Options.UseFont = True
        Me.LF5.Location = New System.Drawing.Point(841, 29)
        Me.LF5.Name = "LF5"
        Me.LF5.Size = New System.Drawing.Size(29, 33)
        Me.LF5.TabIndex = 19
        Me.LF5.Text = "F5"
        '
        'LF4
        '
        Me.LF4.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.LF4.Appearance.Options.UseFont = True
        Me.LF4.Location = New System.Drawing.Point(595, 29)
        Me.LF4.Name = "LF4"
        Me.LF4.Size = New System.Drawing.Size(29, 33)
        Me.LF4.TabIndex = 18
        Me.LF4.Text = "F4"
        '
        'LF3
        '
        Me.LF3.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.LF3.Appearance.Options.UseFont = True
        Me.LF3.Location = New System.Drawing.Point(355, 29)
        Me.LF3.Name = "LF3"
        Me.LF3.Size = New System.Drawing.Size(29, 33)
        Me.LF3.TabIndex = 17
        Me.LF3.Text = "F3"
        '
        'LF2
        '
        Me.LF2.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.LF2.Appearance.Options.UseFont = True
        Me.LF2.Location = New System.Drawing.Point(113, 29)
        Me.LF2.Name = "LF2"
        Me.LF2.Size = New System.Drawing.Size(29, 33)
        Me.LF2.TabIndex = 16
        Me.LF2.Text = "F2"
        '
        'BCaja4
        '
        Me.BCaja4.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BCaja4.Appearance.Options.UseFont = True
        Me.BCaja4.Location = New System.Drawing.Point(745, 87)
        Me.BCaja4.Name = "BCaja4"
        Me.BCaja4.Size = New System.Drawing.Size(204, 162)
        Me.BCaja4.TabIndex = 15
        Me.BCaja4.Text = "SimpleButton4"
        '
        'BCaja3
        '
        Me.BCaja3.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BCaja3.Appearance.Options.UseFont = True
        Me.BCaja3.Location = New System.Drawing.Point(506, 87)
        Me.BCaja3.Name = "BCaja3"
        Me.BCaja3.Size = New System.Drawing.Size(204, 162)
        Me.BCaja3.TabIndex = 14
        Me.BCaja3.Text = "SimpleButton3"
        '
        'BCaja2
        '
        Me.BCaja2.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BCaja2.Appearance.Options.UseFont = True
        Me.BCaja2.Location = New System.Drawing.Point(267, 87)
        Me.BCaja2.Name = "BCaja2"
        Me.BCaja2.Size = New System.Drawing.Size(204, 162)
        Me.BCaja2.TabIndex = 13
        Me.BCaja2.Text = "SimpleButton2"
        '
        'BCaja1
        '
        Me.BCaja1.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.BCaja1.Appearance.Options.UseFont = True
        Me.BCaja1.Location = New System.Drawing.Point(26, 87)
        Me.BCaja1.Name = "BCaja1"
        Me.BCaja1.Size = New System.Drawing.Size(204, 162)
        Me.BCaja1.TabIndex = 12
        Me.BCaja1.Text = "SimpleButton1"
        '
        'FrmSeleccionarCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(975, 373)
        Me.ControlBox = False
        Me.KeyPreview = True
        Me.Controls.Add(Me.LObs4)
        Me.Controls.Add(Me.LObs3)
        Me.Controls.Add(Me.LObs2)
        Me.Controls.Add(Me.LObs1)
        Me.Controls.Add(Me.LF5)
        Me.Controls.Add(Me.LF4)
        Me.Controls.Add(Me.LF3)
        Me.Controls.Add(Me.LF2)
        Me.Controls.Add(Me.BCaja4)
        Me.Controls.Add(Me.BCaja3)
        Me.Controls.Add(Me.BCaja2)
        Me.Controls.Add(Me.BCaja1)
        Me.Name = "FrmSeleccionarCaja"
        Me.Text = "Seleccione caja"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LObs4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LObs3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LObs2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LObs1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LF5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LF4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LF3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LF2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BCaja4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCaja3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCaja2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BCaja1 As DevExpress.XtraEditors.SimpleButton
End Class
