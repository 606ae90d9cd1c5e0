<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOpEtArticulo
    Inherits DevExpress.XtraEditors.XtraForm
#Region "Código generado por el Diseñador de Windows Forms "
	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar mediante el Diseñador de Windows Forms.
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOpEtArticulo))
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.LListaDespiece = New System.Windows.Forms.ListBox()
        Me.LDespiece = New System.Windows.Forms.ListBox()
        Me.LArticulo = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.Location = New System.Drawing.Point(234, 481)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(137, 45)
        Me.BCancelar.TabIndex = 22
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.Location = New System.Drawing.Point(62, 481)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(137, 45)
        Me.BAceptar.TabIndex = 21
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'LListaDespiece
        '
        Me.LListaDespiece.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LListaDespiece.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LListaDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.LListaDespiece.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LListaDespiece.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LListaDespiece.ItemHeight = 18
        Me.LListaDespiece.Location = New System.Drawing.Point(446, 232)
        Me.LListaDespiece.Name = "LListaDespiece"
        Me.LListaDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LListaDespiece.Size = New System.Drawing.Size(340, 292)
        Me.LListaDespiece.TabIndex = 20
        '
        'LDespiece
        '
        Me.LDespiece.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDespiece.BackColor = System.Drawing.SystemColors.Window
        Me.LDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDespiece.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDespiece.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LDespiece.ItemHeight = 27
        Me.LDespiece.Location = New System.Drawing.Point(446, 36)
        Me.LDespiece.Name = "LDespiece"
        Me.LDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDespiece.Size = New System.Drawing.Size(340, 166)
        Me.LDespiece.TabIndex = 17
        '
        'LArticulo
        '
        Me.LArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LArticulo.BackColor = System.Drawing.SystemColors.Window
        Me.LArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArticulo.Font = New System.Drawing.Font("Courier New", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LArticulo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LArticulo.ItemHeight = 27
        Me.LArticulo.Location = New System.Drawing.Point(14, 36)
        Me.LArticulo.Name = "LArticulo"
        Me.LArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArticulo.Size = New System.Drawing.Size(429, 436)
        Me.LArticulo.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(450, 212)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(333, 21)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "ARTICULOS DEL DESPIECE"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(450, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(181, 21)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "DESPIECE"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(18, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(273, 21)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "ARTICULO A DESPIEZAR"
        '
        'FrmOpEtArticulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(801, 539)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.LListaDespiece)
        Me.Controls.Add(Me.LDespiece)
        Me.Controls.Add(Me.LArticulo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "FrmOpEtArticulo"
        Me.Text = "Selección de artículo y despiece"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents BCancelar As System.Windows.Forms.Button
	Public WithEvents BAceptar As System.Windows.Forms.Button
	Public WithEvents LListaDespiece As System.Windows.Forms.ListBox
	Public WithEvents LDespiece As System.Windows.Forms.ListBox
	Public WithEvents LArticulo As System.Windows.Forms.ListBox
	Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
#End Region 
End Class
