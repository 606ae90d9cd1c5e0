<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FInfo
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LActual = New System.Windows.Forms.Label()
        Me.ListaLog = New System.Windows.Forms.ListBox()
        Me.PanelInferior = New System.Windows.Forms.Panel()
        Me.LTimer = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.Temporizador = New System.Windows.Forms.Timer(Me.components)
        Me.PanelInferior.SuspendLayout()
        Me.SuspendLayout()
        '
        'LActual
        '
        Me.LActual.Dock = System.Windows.Forms.DockStyle.Top
        Me.LActual.Location = New System.Drawing.Point(0, 0)
        Me.LActual.Name = "LActual"
        Me.LActual.Size = New System.Drawing.Size(584, 24)
        Me.LActual.TabIndex = 0
        Me.LActual.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ListaLog
        '
        Me.ListaLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListaLog.HorizontalScrollbar = True
        Me.ListaLog.Location = New System.Drawing.Point(0, 24)
        Me.ListaLog.Name = "ListaLog"
        Me.ListaLog.Size = New System.Drawing.Size(584, 301)
        Me.ListaLog.TabIndex = 1
        '
        'PanelInferior
        '
        Me.PanelInferior.Controls.Add(Me.LTimer)
        Me.PanelInferior.Controls.Add(Me.BCerrar)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 325)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(584, 36)
        Me.PanelInferior.TabIndex = 2
        '
        'LTimer
        '
        Me.LTimer.Location = New System.Drawing.Point(8, 8)
        Me.LTimer.Name = "LTimer"
        Me.LTimer.Size = New System.Drawing.Size(60, 20)
        Me.LTimer.TabIndex = 0
        Me.LTimer.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Location = New System.Drawing.Point(496, 6)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(80, 24)
        Me.BCerrar.TabIndex = 1
        Me.BCerrar.Text = "Cerrar"
        '
        'Temporizador
        '
        Me.Temporizador.Interval = 1000
        '
        'FInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.ListaLog)
        Me.Controls.Add(Me.LActual)
        Me.Controls.Add(Me.PanelInferior)
        Me.Name = "FInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StrSincro - Proceso"
        Me.PanelInferior.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LActual As System.Windows.Forms.Label
    Friend WithEvents ListaLog As System.Windows.Forms.ListBox
    Friend WithEvents PanelInferior As System.Windows.Forms.Panel
    Friend WithEvents LTimer As System.Windows.Forms.Label
    Friend WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents Temporizador As System.Windows.Forms.Timer
End Class
