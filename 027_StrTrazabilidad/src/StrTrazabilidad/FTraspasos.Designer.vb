Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTraspasos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

	 Public WithEvents BEvdebexTraspaso As System.Windows.Forms.Button
	 Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents Label3 As System.Windows.Forms.Label
	 Public WithEvents Label2 As System.Windows.Forms.Label
	 Public WithEvents LInfo As System.Windows.Forms.Label
	 Friend WithEvents LV As System.Windows.Forms.ListView
	 Public WithEvents BLista As System.Windows.Forms.Button
	 Public WithEvents BCopiar As System.Windows.Forms.Button
	 Public WithEvents FrTraspaso As System.Windows.Forms.GroupBox
	 Public WithEvents BEjecutar As System.Windows.Forms.Button
	 Public WithEvents BLinTraspaso As System.Windows.Forms.Button
	 Public WithEvents TTraspaso As System.Windows.Forms.TextBox
	 Public WithEvents Label1 As System.Windows.Forms.Label
	 Public WithEvents BTraspaso As System.Windows.Forms.Button
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.BEvdebexTraspaso = New System.Windows.Forms.Button()
		Me.BCerrar = New System.Windows.Forms.Button()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.LInfo = New System.Windows.Forms.Label()
		Me.LV = New System.Windows.Forms.ListView()
		Me.BLista = New System.Windows.Forms.Button()
		Me.BCopiar = New System.Windows.Forms.Button()
		Me.FrTraspaso = New System.Windows.Forms.GroupBox()
		Me.BEjecutar = New System.Windows.Forms.Button()
		Me.BLinTraspaso = New System.Windows.Forms.Button()
		Me.BTraspaso = New System.Windows.Forms.Button()
		Me.TTraspaso = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.FrTraspaso.SuspendLayout()
		Me.SuspendLayout()
		'
		'BEvdebexTraspaso
		'
		Me.BEvdebexTraspaso.BackColor = System.Drawing.SystemColors.Control
		Me.BEvdebexTraspaso.Cursor = System.Windows.Forms.Cursors.Default
		Me.BEvdebexTraspaso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BEvdebexTraspaso.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BEvdebexTraspaso.Image = My.Resources.Imagenes.EditInformationHS
		Me.BEvdebexTraspaso.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BEvdebexTraspaso.Location = New System.Drawing.Point(212, 8)
		Me.BEvdebexTraspaso.Name = "BEvdebexTraspaso"
		Me.BEvdebexTraspaso.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BEvdebexTraspaso.Size = New System.Drawing.Size(152, 40)
		Me.BEvdebexTraspaso.TabIndex = 15
		Me.BEvdebexTraspaso.Text = "Definición de traspasos"
		Me.BEvdebexTraspaso.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BEvdebexTraspaso.UseVisualStyleBackColor = False
		'
		'BCerrar
		'
		Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
		Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
		Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BCerrar.Image = My.Resources.Imagenes.Cerrar16
		Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BCerrar.Location = New System.Drawing.Point(585, 8)
		Me.BCerrar.Name = "BCerrar"
		Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BCerrar.Size = New System.Drawing.Size(81, 40)
		Me.BCerrar.TabIndex = 14
		Me.BCerrar.Text = "&Cerrar"
		Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BCerrar.UseVisualStyleBackColor = False
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 76)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(308, 17)
		Me.Label3.TabIndex = 18
		Me.Label3.Text = "Acción  MSGBOX,FLASH"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 56)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(308, 17)
		Me.Label2.TabIndex = 17
		Me.Label2.Text = "Acción  DESTINO.UPDATE, [ORIGEN.]UPDATE"
		'
		'LInfo
		'
		Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
		Me.LInfo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LInfo.Location = New System.Drawing.Point(585, 52)
		Me.LInfo.Name = "LInfo"
		Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LInfo.Size = New System.Drawing.Size(81, 17)
		Me.LInfo.TabIndex = 16
		'
		'LV
		'
		Me.LV.AllowColumnReorder = True
		Me.LV.AllowDrop = True
		Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.LV.FullRowSelect = True
		Me.LV.GridLines = True
		Me.LV.HideSelection = False
		Me.LV.Location = New System.Drawing.Point(4, 144)
		Me.LV.Name = "LV"
		Me.LV.Size = New System.Drawing.Size(665, 239)
		Me.LV.TabIndex = 43
		Me.LV.UseCompatibleStateImageBehavior = False
		Me.LV.View = System.Windows.Forms.View.Details
		'
		'BLista
		'
		Me.BLista.BackColor = System.Drawing.SystemColors.Control
		Me.BLista.Cursor = System.Windows.Forms.Cursors.Default
		Me.BLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BLista.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BLista.Image = My.Resources.Imagenes.RehacerLista_16
		Me.BLista.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BLista.Location = New System.Drawing.Point(8, 8)
		Me.BLista.Name = "BLista"
		Me.BLista.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BLista.Size = New System.Drawing.Size(88, 40)
		Me.BLista.TabIndex = 45
		Me.BLista.Text = "Rehacer &lista"
		Me.BLista.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BLista.UseVisualStyleBackColor = False
		'
		'BCopiar
		'
		Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
		Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
		Me.BCopiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BCopiar.Image = My.Resources.Imagenes.CopyHS
		Me.BCopiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BCopiar.Location = New System.Drawing.Point(104, 8)
		Me.BCopiar.Name = "BCopiar"
		Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BCopiar.Size = New System.Drawing.Size(100, 40)
		Me.BCopiar.TabIndex = 44
		Me.BCopiar.Text = "Copiar listado"
		Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BCopiar.UseVisualStyleBackColor = False
		'
		'FrTraspaso
		'
		Me.FrTraspaso.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.FrTraspaso.Controls.Add(Me.BEjecutar)
		Me.FrTraspaso.Controls.Add(Me.BLinTraspaso)
		Me.FrTraspaso.Controls.Add(Me.BTraspaso)
		Me.FrTraspaso.Controls.Add(Me.TTraspaso)
		Me.FrTraspaso.Controls.Add(Me.Label1)
		Me.FrTraspaso.ForeColor = System.Drawing.SystemColors.ControlText
		Me.FrTraspaso.Location = New System.Drawing.Point(212, 72)
		Me.FrTraspaso.Name = "FrTraspaso"
		Me.FrTraspaso.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrTraspaso.Size = New System.Drawing.Size(456, 69)
		Me.FrTraspaso.TabIndex = 46
		Me.FrTraspaso.TabStop = False
		'
		'BEjecutar
		'
		Me.BEjecutar.BackColor = System.Drawing.SystemColors.Control
		Me.BEjecutar.Cursor = System.Windows.Forms.Cursors.Default
		Me.BEjecutar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BEjecutar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BEjecutar.Image = My.Resources.Imagenes.services
		Me.BEjecutar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.BEjecutar.Location = New System.Drawing.Point(152, 12)
		Me.BEjecutar.Name = "BEjecutar"
		Me.BEjecutar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BEjecutar.Size = New System.Drawing.Size(144, 25)
		Me.BEjecutar.TabIndex = 9
		Me.BEjecutar.Text = "EJECUTAR ACTUAL"
		Me.BEjecutar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.BEjecutar.UseVisualStyleBackColor = False
		'
		'BLinTraspaso
		'
		Me.BLinTraspaso.BackColor = System.Drawing.SystemColors.Control
		Me.BLinTraspaso.Cursor = System.Windows.Forms.Cursors.Default
		Me.BLinTraspaso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BLinTraspaso.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BLinTraspaso.Location = New System.Drawing.Point(8, 36)
		Me.BLinTraspaso.Name = "BLinTraspaso"
		Me.BLinTraspaso.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BLinTraspaso.Size = New System.Drawing.Size(133, 25)
		Me.BLinTraspaso.TabIndex = 7
		Me.BLinTraspaso.Text = "Evdebex. Líneas de traspaso"
		Me.BLinTraspaso.UseVisualStyleBackColor = False
		'
		'BTraspaso
		'
		Me.BTraspaso.BackColor = System.Drawing.SystemColors.Control
		Me.BTraspaso.Cursor = System.Windows.Forms.Cursors.Default
		Me.BTraspaso.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BTraspaso.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BTraspaso.Location = New System.Drawing.Point(108, 12)
		Me.BTraspaso.Name = "BTraspaso"
		Me.BTraspaso.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BTraspaso.Size = New System.Drawing.Size(33, 21)
		Me.BTraspaso.TabIndex = 6
		Me.BTraspaso.Text = "..."
		Me.BTraspaso.UseVisualStyleBackColor = False
		'
		'TTraspaso
		'
		Me.TTraspaso.AcceptsReturn = True
		Me.TTraspaso.BackColor = System.Drawing.SystemColors.Window
		Me.TTraspaso.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTraspaso.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTraspaso.Location = New System.Drawing.Point(8, 12)
		Me.TTraspaso.MaxLength = 0
		Me.TTraspaso.Name = "TTraspaso"
		Me.TTraspaso.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTraspaso.Size = New System.Drawing.Size(96, 21)
		Me.TTraspaso.TabIndex = 5
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(144, 44)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(288, 17)
		Me.Label1.TabIndex = 11
		Me.Label1.Text = "Variables ~V1~,""cadena texto"",~NOW~Formato~"
		'
		'FTraspasos
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(673, 413)
		Me.Controls.Add(Me.FrTraspaso)
		Me.Controls.Add(Me.BLista)
		Me.Controls.Add(Me.BCopiar)
		Me.Controls.Add(Me.LV)
		Me.Controls.Add(Me.BEvdebexTraspaso)
		Me.Controls.Add(Me.BCerrar)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.LInfo)
		Me.Name = "FTraspasos"
		Me.Text = "Traspasos"
		Me.FrTraspaso.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub

End Class
End Namespace
