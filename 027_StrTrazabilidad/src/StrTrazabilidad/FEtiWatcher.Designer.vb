Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEtiWatcher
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FEtiWatcher))
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.LCont = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TRuta = New System.Windows.Forms.TextBox()
        Me.BRuta = New System.Windows.Forms.Button()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LInfoCom
        '
        Me.LInfoCom.AutoSize = True
        Me.LInfoCom.BackColor = System.Drawing.SystemColors.Control
        Me.LInfoCom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfoCom.Location = New System.Drawing.Point(48, 90)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.Size = New System.Drawing.Size(16, 13)
        Me.LInfoCom.TabIndex = 2
        Me.LInfoCom.Text = "..."
        Me.LInfoCom.Visible = False
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.ForeColor = System.Drawing.Color.Maroon
        Me.LInfo.Location = New System.Drawing.Point(12, 34)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(198, 26)
        Me.LInfo.TabIndex = 9
        Me.LInfo.Text = "Iniciando..."
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(321, 25)
        Me.ToolStrip1.TabIndex = 10
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = Global.My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(58, 22)
        Me.TSB_Cerrar.Text = "Cerrar"
        '
        'LCont
        '
        Me.LCont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCont.BackColor = System.Drawing.SystemColors.Control
        Me.LCont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCont.ForeColor = System.Drawing.Color.Maroon
        Me.LCont.Location = New System.Drawing.Point(216, 34)
        Me.LCont.Name = "LCont"
        Me.LCont.Size = New System.Drawing.Size(93, 26)
        Me.LCont.TabIndex = 11
        Me.LCont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Location = New System.Drawing.Point(12, 70)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Ruta"
        '
        'TRuta
        '
        Me.TRuta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRuta.Location = New System.Drawing.Point(48, 67)
        Me.TRuta.Name = "TRuta"
        Me.TRuta.Size = New System.Drawing.Size(224, 20)
        Me.TRuta.TabIndex = 13
        '
        'BRuta
        '
        Me.BRuta.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRuta.Location = New System.Drawing.Point(277, 67)
        Me.BRuta.Name = "BRuta"
        Me.BRuta.Size = New System.Drawing.Size(32, 20)
        Me.BRuta.TabIndex = 14
        Me.BRuta.Text = "..."
        Me.BRuta.UseVisualStyleBackColor = True
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.BalloonTipText = "Agente de impresión de etiquetas"
        Me.NotifyIcon1.BalloonTipTitle = "StrTrazabilidad"
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "Agente de impresión"
        Me.NotifyIcon1.Visible = True
        '
        'FEtiWatcher
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(321, 96)
        Me.Controls.Add(Me.BRuta)
        Me.Controls.Add(Me.TRuta)
        Me.Controls.Add(Me.LInfoCom)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LCont)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.LInfo)
        Me.MaximizeBox = False
        Me.Name = "FEtiWatcher"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Agente de impresión de etiquetas"
        Me.TopMost = True
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LInfoCom As System.Windows.Forms.Label
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Friend WithEvents LCont As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TRuta As System.Windows.Forms.TextBox
    Friend WithEvents BRuta As System.Windows.Forms.Button
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
End Class
End Namespace
