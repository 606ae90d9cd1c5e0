<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GrdMails = New System.Windows.Forms.DataGridView()
        Me.PanelBotones = New System.Windows.Forms.Panel()
        Me.LResultado = New System.Windows.Forms.Label()
        Me.BActualizar = New System.Windows.Forms.Button()
        Me.BEjecutar = New System.Windows.Forms.Button()
        CType(Me.GrdMails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelBotones.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrdMails
        '
        Me.GrdMails.AllowUserToAddRows = False
        Me.GrdMails.AllowUserToDeleteRows = False
        Me.GrdMails.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.GrdMails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdMails.Location = New System.Drawing.Point(0, 0)
        Me.GrdMails.MultiSelect = False
        Me.GrdMails.Name = "GrdMails"
        Me.GrdMails.ReadOnly = True
        Me.GrdMails.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GrdMails.Size = New System.Drawing.Size(784, 321)
        Me.GrdMails.TabIndex = 0
        '
        'PanelBotones
        '
        Me.PanelBotones.Controls.Add(Me.LResultado)
        Me.PanelBotones.Controls.Add(Me.BActualizar)
        Me.PanelBotones.Controls.Add(Me.BEjecutar)
        Me.PanelBotones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBotones.Location = New System.Drawing.Point(0, 321)
        Me.PanelBotones.Name = "PanelBotones"
        Me.PanelBotones.Size = New System.Drawing.Size(784, 40)
        Me.PanelBotones.TabIndex = 1
        '
        'LResultado
        '
        Me.LResultado.AutoSize = True
        Me.LResultado.Location = New System.Drawing.Point(220, 13)
        Me.LResultado.Name = "LResultado"
        Me.LResultado.Size = New System.Drawing.Size(0, 13)
        Me.LResultado.TabIndex = 2
        '
        'BActualizar
        '
        Me.BActualizar.Location = New System.Drawing.Point(114, 8)
        Me.BActualizar.Name = "BActualizar"
        Me.BActualizar.Size = New System.Drawing.Size(96, 24)
        Me.BActualizar.TabIndex = 1
        Me.BActualizar.Text = "Actualizar"
        Me.BActualizar.UseVisualStyleBackColor = True
        '
        'BEjecutar
        '
        Me.BEjecutar.Location = New System.Drawing.Point(8, 8)
        Me.BEjecutar.Name = "BEjecutar"
        Me.BEjecutar.Size = New System.Drawing.Size(96, 24)
        Me.BEjecutar.TabIndex = 0
        Me.BEjecutar.Text = "Ejecutar"
        Me.BEjecutar.UseVisualStyleBackColor = True
        '
        'FMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 361)
        Me.Controls.Add(Me.GrdMails)
        Me.Controls.Add(Me.PanelBotones)
        Me.Name = "FMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "StrMail - Envío automático de emails"
        CType(Me.GrdMails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelBotones.ResumeLayout(False)
        Me.PanelBotones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrdMails As System.Windows.Forms.DataGridView
    Friend WithEvents PanelBotones As System.Windows.Forms.Panel
    Friend WithEvents LResultado As System.Windows.Forms.Label
    Friend WithEvents BActualizar As System.Windows.Forms.Button
    Friend WithEvents BEjecutar As System.Windows.Forms.Button
End Class
