<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOpElementosBorrar
    Inherits System.Windows.Forms.Form
#Region "Código generado por el Diseñador de Windows Forms "
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub 'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public WithEvents ChActAlbC As System.Windows.Forms.CheckBox
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents LId As System.Windows.Forms.ListBox
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents ImF_11 As System.Windows.Forms.PictureBox
    Public WithEvents LCont As System.Windows.Forms.Label
    Public WithEvents ChActAlbV As System.Windows.Forms.CheckBox
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.ChActAlbC = New System.Windows.Forms.CheckBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LId = New System.Windows.Forms.ListBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.ImF_11 = New System.Windows.Forms.PictureBox()
        Me.LCont = New System.Windows.Forms.Label()
        Me.ChActAlbV = New System.Windows.Forms.CheckBox()
        CType(Me.ImF_11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ChActAlbC
        '
        Me.ChActAlbC.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChActAlbC.BackColor = System.Drawing.SystemColors.Control
        Me.ChActAlbC.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChActAlbC.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChActAlbC.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChActAlbC.Location = New System.Drawing.Point(339, 136)
        Me.ChActAlbC.Name = "ChActAlbC"
        Me.ChActAlbC.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChActAlbC.Size = New System.Drawing.Size(133, 17)
        Me.ChActAlbC.TabIndex = 11
        Me.ChActAlbC.Text = "Actualizar alb. compra"
        Me.ChActAlbC.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(392, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(81, 33)
        Me.BCerrar.TabIndex = 9
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'LId
        '
        Me.LId.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LId.BackColor = System.Drawing.SystemColors.Window
        Me.LId.Cursor = System.Windows.Forms.Cursors.Default
        Me.LId.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LId.ItemHeight = 16
        Me.LId.Location = New System.Drawing.Point(12, 80)
        Me.LId.Name = "LId"
        Me.LId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LId.Size = New System.Drawing.Size(321, 180)
        Me.LId.TabIndex = 8
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.BackColor = System.Drawing.Color.Yellow
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(12, 13)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(321, 29)
        Me.TId.TabIndex = 7
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfo.Location = New System.Drawing.Point(12, 52)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(321, 25)
        Me.LInfo.TabIndex = 12
        '
        'ImF_11
        '
        Me.ImF_11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImF_11.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_11.Image = Global.CalriRia.My.Resources.Resources.GraficoF11
        Me.ImF_11.Location = New System.Drawing.Point(364, 16)
        Me.ImF_11.Name = "ImF_11"
        Me.ImF_11.Size = New System.Drawing.Size(24, 24)
        Me.ImF_11.TabIndex = 13
        Me.ImF_11.TabStop = False
        '
        'LCont
        '
        Me.LCont.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCont.BackColor = System.Drawing.Color.Yellow
        Me.LCont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCont.Font = New System.Drawing.Font("Times New Roman", 48.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCont.Location = New System.Drawing.Point(339, 183)
        Me.LCont.Name = "LCont"
        Me.LCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCont.Size = New System.Drawing.Size(133, 77)
        Me.LCont.TabIndex = 10
        Me.LCont.Text = "0"
        Me.LCont.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChActAlbV
        '
        Me.ChActAlbV.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChActAlbV.BackColor = System.Drawing.SystemColors.Control
        Me.ChActAlbV.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChActAlbV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ChActAlbV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ChActAlbV.Location = New System.Drawing.Point(339, 153)
        Me.ChActAlbV.Name = "ChActAlbV"
        Me.ChActAlbV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChActAlbV.Size = New System.Drawing.Size(133, 17)
        Me.ChActAlbV.TabIndex = 14
        Me.ChActAlbV.Text = "Actualizar alb. venta"
        Me.ChActAlbV.UseVisualStyleBackColor = False
        '
        'FOpElementosBorrar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(479, 273)
        Me.ControlBox = False
        Me.Controls.Add(Me.ChActAlbV)
        Me.Controls.Add(Me.ChActAlbC)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.LId)
        Me.Controls.Add(Me.TId)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.ImF_11)
        Me.Controls.Add(Me.LCont)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FOpElementosBorrar"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Borrar elementos"
        CType(Me.ImF_11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
