<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMain
    Inherits DevExpress.XtraEditors.XtraForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BConfiguracion = New DevExpress.XtraEditors.SimpleButton()
        Me.BPlantillas = New DevExpress.XtraEditors.SimpleButton()
        Me.BProceso = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BConfiguracion)
        Me.PanelTop.Controls.Add(Me.BPlantillas)
        Me.PanelTop.Controls.Add(Me.BProceso)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(1100, 40)
        Me.PanelTop.TabIndex = 0
        '
        'BProceso
        '
        Me.BProceso.Location = New System.Drawing.Point(5, 5)
        Me.BProceso.Name = "BProceso"
        Me.BProceso.Size = New System.Drawing.Size(120, 30)
        Me.BProceso.TabIndex = 0
        Me.BProceso.Text = "Documentos"
        '
        'BPlantillas
        '
        Me.BPlantillas.Location = New System.Drawing.Point(130, 5)
        Me.BPlantillas.Name = "BPlantillas"
        Me.BPlantillas.Size = New System.Drawing.Size(120, 30)
        Me.BPlantillas.TabIndex = 1
        Me.BPlantillas.Text = "Plantillas"
        '
        'BConfiguracion
        '
        Me.BConfiguracion.Location = New System.Drawing.Point(255, 5)
        Me.BConfiguracion.Name = "BConfiguracion"
        Me.BConfiguracion.Size = New System.Drawing.Size(120, 30)
        Me.BConfiguracion.TabIndex = 2
        Me.BConfiguracion.Text = "Configuración"
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1100, 600)
        Me.Controls.Add(Me.PanelTop)
        Me.IsMdiContainer = True
        Me.Name = "FMain"
        Me.Text = "StrTextExtractor"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BProceso As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BPlantillas As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BConfiguracion As DevExpress.XtraEditors.SimpleButton
End Class
