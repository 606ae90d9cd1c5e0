<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmVisor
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
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.StrVisor1 = New StrVisor()
        Me.SuspendLayout()
        '
        'StrVisor1
        '
        Me.StrVisor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.StrVisor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StrVisor1.Location = New System.Drawing.Point(0, 0)
        Me.StrVisor1.Logistica = Nothing
        Me.StrVisor1.MinimumSize = New System.Drawing.Size(849, 272)
        Me.StrVisor1.Name = "StrVisor1"
        Me.StrVisor1.NumeroCajas = 1
        Me.StrVisor1.PesoBrutoVisor = New Decimal(New Integer() {0, 0, 0, 0})
        Me.StrVisor1.PesoManual = False
        Me.StrVisor1.Size = New System.Drawing.Size(855, 272)
        Me.StrVisor1.TabIndex = 0
        Me.StrVisor1.TipoCaja = ""
        Me.StrVisor1.TipoPalet = ""
        '
        'FrmVisor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(855, 271)
        Me.Controls.Add(Me.StrVisor1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVisor"
        Me.Text = "STR - Visor de báscula"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents StrVisor1 As StrVisor
End Class
