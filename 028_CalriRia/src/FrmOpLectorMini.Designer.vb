<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOpLectorMini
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.LInfo2 = New DevExpress.XtraEditors.LabelControl()
        Me.LOperacion = New DevExpress.XtraEditors.LabelControl()
        Me.LInfo = New DevExpress.XtraEditors.LabelControl()
        Me.TId = New DevExpress.XtraEditors.TextEdit()
        Me.LLog = New DevExpress.XtraEditors.ListBoxControl()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Controls.Add(Me.LInfo2)
        Me.PanelControl1.Controls.Add(Me.LOperacion)
        Me.PanelControl1.Controls.Add(Me.LInfo)
        Me.PanelControl1.Controls.Add(Me.TId)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(427, 125)
        Me.PanelControl1.TabIndex = 2
        '
        'LInfo2
        '
        Me.LInfo2.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LInfo2.Appearance.Options.UseFont = True
        Me.LInfo2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LInfo2.Location = New System.Drawing.Point(5, 98)
        Me.LInfo2.Name = "LInfo2"
        Me.LInfo2.Size = New System.Drawing.Size(32, 13)
        Me.LInfo2.TabIndex = 3
        Me.LInfo2.Text = "Info..."
        '
        'LOperacion
        '
        Me.LOperacion.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LOperacion.Appearance.ForeColor = System.Drawing.Color.Maroon
        Me.LOperacion.Appearance.Options.UseFont = True
        Me.LOperacion.Appearance.Options.UseForeColor = True
        Me.LOperacion.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LOperacion.Location = New System.Drawing.Point(5, 12)
        Me.LOperacion.Name = "LOperacion"
        Me.LOperacion.Size = New System.Drawing.Size(73, 16)
        Me.LOperacion.TabIndex = 2
        Me.LOperacion.Text = "OPERACION"
        '
        'LInfo
        '
        Me.LInfo.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.LInfo.Appearance.Options.UseFont = True
        Me.LInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Horizontal
        Me.LInfo.Location = New System.Drawing.Point(5, 71)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(32, 13)
        Me.LInfo.TabIndex = 1
        Me.LInfo.Text = "Info..."
        '
        'TId
        '
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.EditValue = ""
        Me.TId.Location = New System.Drawing.Point(5, 36)
        Me.TId.Name = "TId"
        Me.TId.Properties.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TId.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold)
        Me.TId.Properties.Appearance.Options.UseBackColor = True
        Me.TId.Properties.Appearance.Options.UseFont = True
        Me.TId.Size = New System.Drawing.Size(417, 26)
        Me.TId.TabIndex = 0
        '
        'LLog
        '
        Me.LLog.Appearance.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold)
        Me.LLog.Appearance.Options.UseFont = True
        Me.LLog.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LLog.Location = New System.Drawing.Point(0, 125)
        Me.LLog.Name = "LLog"
        Me.LLog.Size = New System.Drawing.Size(427, 260)
        Me.LLog.TabIndex = 3
        '
        'FrmOpLectorMini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(427, 385)
        Me.Controls.Add(Me.LLog)
        Me.Controls.Add(Me.PanelControl1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOpLectorMini"
        Me.Text = "STR - LECTOR"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        Me.PanelControl1.PerformLayout()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LInfo2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LOperacion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLog As DevExpress.XtraEditors.ListBoxControl
End Class
