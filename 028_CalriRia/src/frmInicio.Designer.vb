<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInicio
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
        Me.LApp = New DevExpress.XtraEditors.LabelControl()
        Me.LVersion = New DevExpress.XtraEditors.LabelControl()
        Me.LInfo = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'LApp
        '
        Me.LApp.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LApp.Appearance.Options.UseFont = True
        Me.LApp.Appearance.Options.UseTextOptions = True
        Me.LApp.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LApp.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LApp.Location = New System.Drawing.Point(12, 19)
        Me.LApp.Name = "LApp"
        Me.LApp.Size = New System.Drawing.Size(290, 19)
        Me.LApp.TabIndex = 0
        Me.LApp.Text = "STR  Trazabilidad"
        '
        'LVersion
        '
        Me.LVersion.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LVersion.Appearance.Options.UseFont = True
        Me.LVersion.Appearance.Options.UseTextOptions = True
        Me.LVersion.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LVersion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LVersion.Location = New System.Drawing.Point(12, 47)
        Me.LVersion.Name = "LVersion"
        Me.LVersion.Size = New System.Drawing.Size(290, 19)
        Me.LVersion.TabIndex = 1
        Me.LVersion.Text = "Versión"
        '
        'LInfo
        '
        Me.LInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.LInfo.Appearance.Options.UseFont = True
        Me.LInfo.Appearance.Options.UseTextOptions = True
        Me.LInfo.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.LInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.LInfo.Location = New System.Drawing.Point(12, 72)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(290, 19)
        Me.LInfo.TabIndex = 2
        Me.LInfo.Text = "..."
        '
        'frmInicio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(314, 113)
        Me.ControlBox = False
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.LVersion)
        Me.Controls.Add(Me.LApp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmInicio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "STR"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LApp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LInfo As DevExpress.XtraEditors.LabelControl
End Class
