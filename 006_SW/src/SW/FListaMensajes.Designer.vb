Namespace SW
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FListaMensajes
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.TSB_Copiar = New System.Windows.Forms.ToolStripButton
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton
        Me.Lista = New System.Windows.Forms.ListBox
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Copiar, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(467, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Copiar
        '
        Me.TSB_Copiar.Image = My.Resources.Resources.Copy_16x16
        Me.TSB_Copiar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Copiar.Name = "TSB_Copiar"
        Me.TSB_Copiar.Size = New System.Drawing.Size(86, 22)
        Me.TSB_Copiar.Text = "Copiar lista"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Resources.Close_16x16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(82, 22)
        Me.TSB_Cerrar.Text = "(F3) Cerrar"
        '
        'Lista
        '
        Me.Lista.BackColor = System.Drawing.SystemColors.Window
        Me.Lista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lista.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lista.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lista.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Lista.HorizontalScrollbar = True
        Me.Lista.ItemHeight = 16
        Me.Lista.Location = New System.Drawing.Point(0, 25)
        Me.Lista.Name = "Lista"
        Me.Lista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Lista.Size = New System.Drawing.Size(467, 281)
        Me.Lista.TabIndex = 2
        '
        'FListaMensajes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(467, 306)
        Me.Controls.Add(Me.Lista)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FListaMensajes"
        Me.Text = "STR"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Copiar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Public WithEvents Lista As System.Windows.Forms.ListBox
End Class
End Namespace
