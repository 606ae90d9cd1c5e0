Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FNexusCartera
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TDatos = New System.Windows.Forms.TextBox()
        Me.BGenerar = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(302, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Los datos a pegar en la lista deben estar en el orden siguiente:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(705, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Fecha factura, CodTercero, CodMoneda,TipoContable, Serie, Número, EsCompra (0-1)," &
    "DocPago,Referencia, Fecha de vencimiento, Importe,Banco"
        '
        'TDatos
        '
        Me.TDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TDatos.Location = New System.Drawing.Point(15, 108)
        Me.TDatos.MaxLength = 0
        Me.TDatos.Multiline = True
        Me.TDatos.Name = "TDatos"
        Me.TDatos.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TDatos.Size = New System.Drawing.Size(726, 382)
        Me.TDatos.TabIndex = 2
        '
        'BGenerar
        '
        Me.BGenerar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGenerar.Location = New System.Drawing.Point(596, 496)
        Me.BGenerar.Name = "BGenerar"
        Me.BGenerar.Size = New System.Drawing.Size(145, 36)
        Me.BGenerar.TabIndex = 3
        Me.BGenerar.Text = "Generar cartera"
        Me.BGenerar.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(15, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(145, 36)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "Reemplazar texto"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'LInfo
        '
        Me.LInfo.AutoSize = True
        Me.LInfo.Location = New System.Drawing.Point(12, 508)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(13, 13)
        Me.LInfo.TabIndex = 5
        Me.LInfo.Text = ".."
        '
        'FNexusCartera
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(753, 544)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.BGenerar)
        Me.Controls.Add(Me.TDatos)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FNexusCartera"
        Me.Text = "Generación de vencimientos en cartera (Nexus)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TDatos As System.Windows.Forms.TextBox
    Friend WithEvents BGenerar As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LInfo As System.Windows.Forms.Label
End Class
End Namespace
