Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAlbVEti
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAlbVEti))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TNumEti = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TCodArticulo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TCodPedido = New System.Windows.Forms.TextBox()
        Me.L_L_2 = New System.Windows.Forms.Label()
        Me.StrPanelEti = New StrControles.StrPanel()
        Me.BVerEtiqueta = New System.Windows.Forms.Button()
        Me.CoEtiquetadora = New System.Windows.Forms.ComboBox()
        Me.LKJ = New System.Windows.Forms.Label()
        Me.LEtiqueta = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CoEtiqueta = New System.Windows.Forms.ComboBox()
        Me.BEtiPrep = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.StrPanelEti.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TNumEti)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TLote)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TCodArticulo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TCodPedido)
        Me.GroupBox1.Controls.Add(Me.L_L_2)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 58)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(544, 180)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "DATOS DE LA ETIQUETA"
        '
        'TNumEti
        '
        Me.TNumEti.AcceptsReturn = True
        Me.TNumEti.BackColor = System.Drawing.SystemColors.Window
        Me.TNumEti.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumEti.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNumEti.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumEti.Location = New System.Drawing.Point(186, 124)
        Me.TNumEti.MaxLength = 0
        Me.TNumEti.Name = "TNumEti"
        Me.TNumEti.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumEti.Size = New System.Drawing.Size(319, 26)
        Me.TNumEti.TabIndex = 15
        Me.TNumEti.Text = "1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(6, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(176, 15)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "F4 - NUMERO ETIQUETAS"
        '
        'TLote
        '
        Me.TLote.AcceptsReturn = True
        Me.TLote.BackColor = System.Drawing.SystemColors.Window
        Me.TLote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TLote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote.Location = New System.Drawing.Point(186, 92)
        Me.TLote.MaxLength = 0
        Me.TLote.Name = "TLote"
        Me.TLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote.Size = New System.Drawing.Size(319, 26)
        Me.TLote.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(6, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(71, 15)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "F3 - LOTE"
        '
        'TCodArticulo
        '
        Me.TCodArticulo.AcceptsReturn = True
        Me.TCodArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.TCodArticulo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodArticulo.Enabled = False
        Me.TCodArticulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCodArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodArticulo.Location = New System.Drawing.Point(186, 60)
        Me.TCodArticulo.MaxLength = 0
        Me.TCodArticulo.Name = "TCodArticulo"
        Me.TCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodArticulo.Size = New System.Drawing.Size(319, 26)
        Me.TCodArticulo.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(6, 66)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(103, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "F2 - ARTICULO"
        '
        'TCodPedido
        '
        Me.TCodPedido.AcceptsReturn = True
        Me.TCodPedido.BackColor = System.Drawing.SystemColors.Window
        Me.TCodPedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCodPedido.Enabled = False
        Me.TCodPedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCodPedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCodPedido.Location = New System.Drawing.Point(186, 28)
        Me.TCodPedido.MaxLength = 0
        Me.TCodPedido.Name = "TCodPedido"
        Me.TCodPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCodPedido.Size = New System.Drawing.Size(319, 26)
        Me.TCodPedido.TabIndex = 9
        '
        'L_L_2
        '
        Me.L_L_2.AutoSize = True
        Me.L_L_2.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L_L_2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.L_L_2.Location = New System.Drawing.Point(6, 34)
        Me.L_L_2.Name = "L_L_2"
        Me.L_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_2.Size = New System.Drawing.Size(168, 15)
        Me.L_L_2.TabIndex = 8
        Me.L_L_2.Text = "F1 - CODIGO DE PEDIDO"
        '
        'StrPanelEti
        '
        Me.StrPanelEti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StrPanelEti.BordeTexto = StrControles.StrPanel.StrBorderStyle.Galaxy
        Me.StrPanelEti.CentrarTitulo = False
        Me.StrPanelEti.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanelEti.Controls.Add(Me.BVerEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.CoEtiquetadora)
        Me.StrPanelEti.Controls.Add(Me.LKJ)
        Me.StrPanelEti.Controls.Add(Me.LEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.PictureBox10)
        Me.StrPanelEti.Controls.Add(Me.Label8)
        Me.StrPanelEti.Controls.Add(Me.CoEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.Label9)
        Me.StrPanelEti.Grosor = 1!
        Me.StrPanelEti.Location = New System.Drawing.Point(236, 257)
        Me.StrPanelEti.MargenDerecha = 1!
        Me.StrPanelEti.MargenInferior = 1!
        Me.StrPanelEti.MargenIzquierda = 1!
        Me.StrPanelEti.MargenSuperior = 1!
        Me.StrPanelEti.Name = "StrPanelEti"
        Me.StrPanelEti.Radio = 10.0!
        Me.StrPanelEti.RellenarFondo = True
        Me.StrPanelEti.Size = New System.Drawing.Size(320, 64)
        Me.StrPanelEti.TabIndex = 57
        Me.StrPanelEti.Text = Nothing
        '
        'BVerEtiqueta
        '
        Me.BVerEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.BVerEtiqueta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BVerEtiqueta.Image = CType(resources.GetObject("BVerEtiqueta.Image"), System.Drawing.Image)
        Me.BVerEtiqueta.Location = New System.Drawing.Point(268, 5)
        Me.BVerEtiqueta.Name = "BVerEtiqueta"
        Me.BVerEtiqueta.Size = New System.Drawing.Size(36, 24)
        Me.BVerEtiqueta.TabIndex = 3
        Me.BVerEtiqueta.UseVisualStyleBackColor = False
        '
        'CoEtiquetadora
        '
        Me.CoEtiquetadora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiquetadora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiquetadora.Location = New System.Drawing.Point(83, 34)
        Me.CoEtiquetadora.Name = "CoEtiquetadora"
        Me.CoEtiquetadora.Size = New System.Drawing.Size(105, 21)
        Me.CoEtiquetadora.TabIndex = 5
        '
        'LKJ
        '
        Me.LKJ.AutoSize = True
        Me.LKJ.BackColor = System.Drawing.SystemColors.Control
        Me.LKJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LKJ.Location = New System.Drawing.Point(218, 11)
        Me.LKJ.Name = "LKJ"
        Me.LKJ.Size = New System.Drawing.Size(19, 13)
        Me.LKJ.TabIndex = 2
        Me.LKJ.Text = "KJ"
        Me.LKJ.Visible = False
        '
        'LEtiqueta
        '
        Me.LEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.LEtiqueta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LEtiqueta.Location = New System.Drawing.Point(195, 32)
        Me.LEtiqueta.Name = "LEtiqueta"
        Me.LEtiqueta.Size = New System.Drawing.Size(121, 21)
        Me.LEtiqueta.TabIndex = 6
        Me.LEtiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(-120, 44)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 16
        Me.PictureBox10.TabStop = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(11, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Etiquetadora"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Location = New System.Drawing.Point(11, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 13)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Etiqueta prod."
        '
        'CoEtiqueta
        '
        Me.CoEtiqueta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiqueta.Location = New System.Drawing.Point(83, 9)
        Me.CoEtiqueta.Name = "CoEtiqueta"
        Me.CoEtiqueta.Size = New System.Drawing.Size(105, 24)
        Me.CoEtiqueta.TabIndex = 1
        '
        'BEtiPrep
        '
        Me.BEtiPrep.BackColor = System.Drawing.SystemColors.Control
        Me.BEtiPrep.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEtiPrep.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BEtiPrep.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEtiPrep.Location = New System.Drawing.Point(29, 271)
        Me.BEtiPrep.Name = "BEtiPrep"
        Me.BEtiPrep.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEtiPrep.Size = New System.Drawing.Size(165, 33)
        Me.BEtiPrep.TabIndex = 59
        Me.BEtiPrep.Text = "F5 - Sacar etiquetas"
        Me.BEtiPrep.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(457, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(99, 33)
        Me.BCerrar.TabIndex = 60
        Me.BCerrar.Text = "F11 - CERRAR"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FAlbVEti
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(568, 324)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.BEtiPrep)
        Me.Controls.Add(Me.StrPanelEti)
        Me.Controls.Add(Me.GroupBox1)
        Me.KeyPreview = True
        Me.Name = "FAlbVEti"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StrPanelEti.ResumeLayout(False)
        Me.StrPanelEti.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents TCodPedido As System.Windows.Forms.TextBox
    Public WithEvents L_L_2 As System.Windows.Forms.Label
    Public WithEvents TCodArticulo As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TLote As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents StrPanelEti As StrControles.StrPanel
    Friend WithEvents CoEtiquetadora As System.Windows.Forms.ComboBox
    Friend WithEvents LKJ As System.Windows.Forms.Label
    Friend WithEvents BVerEtiqueta As System.Windows.Forms.Button
    Friend WithEvents LEtiqueta As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents CoEtiqueta As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents TNumEti As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents BEtiPrep As System.Windows.Forms.Button
    Public WithEvents BCerrar As System.Windows.Forms.Button
End Class
End Namespace
