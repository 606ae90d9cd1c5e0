Namespace StrTrazabilidad
Partial Class FTarea
#Region "Código generado por el Diseñador de Windows Forms "
	Inherits System.Windows.Forms.Form

	Public Sub New()
		InitializeComponent()
	End Sub

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents BAceptar As System.Windows.Forms.Button
	Public WithEvents BCancelar As System.Windows.Forms.Button
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents LPVerde As System.Windows.Forms.Label
	Public WithEvents FrDe As System.Windows.Forms.GroupBox
	Public WithEvents BPara As System.Windows.Forms.Button
	Public WithEvents TPara As System.Windows.Forms.TextBox
	Public WithEvents TDescripcion As System.Windows.Forms.TextBox
	Public WithEvents TTarea As System.Windows.Forms.TextBox
	Public WithEvents TDe As System.Windows.Forms.TextBox
	Public WithEvents FrFechas As System.Windows.Forms.GroupBox
	Public WithEvents BFechaHasta As System.Windows.Forms.Button
	Public WithEvents TFechaHasta As System.Windows.Forms.TextBox
	Public WithEvents BFechaDesde As System.Windows.Forms.Button
	Public WithEvents TFechaDesde As System.Windows.Forms.TextBox
	Public WithEvents _LFecha_1 As System.Windows.Forms.Label
	Public WithEvents _LFecha_0 As System.Windows.Forms.Label
	Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents LEstado As System.Windows.Forms.Label
	Public WithEvents BFechaRealHasta As System.Windows.Forms.Button
	Public WithEvents TFechaRealHasta As System.Windows.Forms.TextBox
	Public WithEvents BFechaRealDesde As System.Windows.Forms.Button
	Public WithEvents TFechaRealDesde As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents TObservacion As System.Windows.Forms.TextBox
	Public WithEvents LFecha As System.Windows.Forms.Label
	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTarea))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.BAceptar = New System.Windows.Forms.Button
		Me.BCancelar = New System.Windows.Forms.Button
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.TObservacion = New System.Windows.Forms.TextBox
		Me.LEstado = New System.Windows.Forms.Label
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.BFechaRealHasta = New System.Windows.Forms.Button
		Me.TFechaRealHasta = New System.Windows.Forms.TextBox
		Me.BFechaRealDesde = New System.Windows.Forms.Button
		Me.TFechaRealDesde = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.FrFechas = New System.Windows.Forms.GroupBox
		Me.BFechaHasta = New System.Windows.Forms.Button
		Me.TFechaHasta = New System.Windows.Forms.TextBox
		Me.BFechaDesde = New System.Windows.Forms.Button
		Me.TFechaDesde = New System.Windows.Forms.TextBox
		Me._LFecha_1 = New System.Windows.Forms.Label
		Me._LFecha_0 = New System.Windows.Forms.Label
		Me.TDescripcion = New System.Windows.Forms.TextBox
		Me.TTarea = New System.Windows.Forms.TextBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.TPara = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.BPara = New System.Windows.Forms.Button
		Me.FrDe = New System.Windows.Forms.GroupBox
		Me.LFecha = New System.Windows.Forms.Label
		Me.TDe = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.LPVerde = New System.Windows.Forms.Label
		Me.Frame2.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.FrFechas.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.FrDe.SuspendLayout()
		Me.SuspendLayout()
		'
		'BAceptar
		'
		Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
		Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
		Me.BAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
		Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BAceptar.Location = New System.Drawing.Point(112, 452)
		Me.BAceptar.Name = "BAceptar"
		Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BAceptar.Size = New System.Drawing.Size(109, 38)
		Me.BAceptar.TabIndex = 13
		Me.BAceptar.Text = "&Aceptar"
		Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BAceptar.UseVisualStyleBackColor = False
		'
		'BCancelar
		'
		Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
		Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
		Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
		Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BCancelar.Location = New System.Drawing.Point(264, 452)
		Me.BCancelar.Name = "BCancelar"
		Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BCancelar.Size = New System.Drawing.Size(109, 38)
		Me.BCancelar.TabIndex = 12
		Me.BCancelar.Text = "&Cancelar"
		Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BCancelar.UseVisualStyleBackColor = False
		'
		'Frame2
		'
		Me.Frame2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.TObservacion)
		Me.Frame2.Controls.Add(Me.LEstado)
		Me.Frame2.Controls.Add(Me.GroupBox1)
		Me.Frame2.Controls.Add(Me.FrFechas)
		Me.Frame2.Controls.Add(Me.TDescripcion)
		Me.Frame2.Controls.Add(Me.TTarea)
		Me.Frame2.Controls.Add(Me.Label4)
		Me.Frame2.Controls.Add(Me.Label7)
		Me.Frame2.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame2.Location = New System.Drawing.Point(8, 104)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(469, 340)
		Me.Frame2.TabIndex = 8
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "TAREA"
		'
		'TObservacion
		'
		Me.TObservacion.AcceptsReturn = True
		Me.TObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TObservacion.BackColor = System.Drawing.SystemColors.Window
		Me.TObservacion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TObservacion.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TObservacion.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TObservacion.Location = New System.Drawing.Point(8, 216)
		Me.TObservacion.MaxLength = 0
		Me.TObservacion.Name = "TObservacion"
		Me.TObservacion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TObservacion.Size = New System.Drawing.Size(453, 48)
		Me.TObservacion.TabIndex = 15
		'
		'LEstado
		'
		Me.LEstado.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LEstado.BackColor = System.Drawing.SystemColors.Control
		Me.LEstado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LEstado.Cursor = System.Windows.Forms.Cursors.Default
		Me.LEstado.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LEstado.Location = New System.Drawing.Point(420, 272)
		Me.LEstado.Name = "LEstado"
		Me.LEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LEstado.Size = New System.Drawing.Size(40, 20)
		Me.LEstado.TabIndex = 14
		'
		'GroupBox1
		'
		Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox1.Controls.Add(Me.BFechaRealHasta)
		Me.GroupBox1.Controls.Add(Me.TFechaRealHasta)
		Me.GroupBox1.Controls.Add(Me.BFechaRealDesde)
		Me.GroupBox1.Controls.Add(Me.TFechaRealDesde)
		Me.GroupBox1.Controls.Add(Me.Label5)
		Me.GroupBox1.Controls.Add(Me.Label6)
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.GroupBox1.Location = New System.Drawing.Point(204, 268)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(188, 64)
		Me.GroupBox1.TabIndex = 13
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Fechas reales"
		'
		'BFechaRealHasta
		'
		Me.BFechaRealHasta.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaRealHasta.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaRealHasta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaRealHasta.Location = New System.Drawing.Point(154, 38)
		Me.BFechaRealHasta.Name = "BFechaRealHasta"
		Me.BFechaRealHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaRealHasta.Size = New System.Drawing.Size(28, 20)
		Me.BFechaRealHasta.TabIndex = 14
		Me.BFechaRealHasta.Text = "..."
		Me.BFechaRealHasta.UseVisualStyleBackColor = False
		'
		'TFechaRealHasta
		'
		Me.TFechaRealHasta.AcceptsReturn = True
		Me.TFechaRealHasta.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaRealHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaRealHasta.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaRealHasta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaRealHasta.Location = New System.Drawing.Point(80, 38)
		Me.TFechaRealHasta.MaxLength = 0
		Me.TFechaRealHasta.Name = "TFechaRealHasta"
		Me.TFechaRealHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaRealHasta.Size = New System.Drawing.Size(73, 20)
		Me.TFechaRealHasta.TabIndex = 15
		'
		'BFechaRealDesde
		'
		Me.BFechaRealDesde.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaRealDesde.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaRealDesde.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaRealDesde.Location = New System.Drawing.Point(154, 16)
		Me.BFechaRealDesde.Name = "BFechaRealDesde"
		Me.BFechaRealDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaRealDesde.Size = New System.Drawing.Size(28, 20)
		Me.BFechaRealDesde.TabIndex = 17
		Me.BFechaRealDesde.Text = "..."
		Me.BFechaRealDesde.UseVisualStyleBackColor = False
		'
		'TFechaRealDesde
		'
		Me.TFechaRealDesde.AcceptsReturn = True
		Me.TFechaRealDesde.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaRealDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaRealDesde.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaRealDesde.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaRealDesde.Location = New System.Drawing.Point(80, 16)
		Me.TFechaRealDesde.MaxLength = 0
		Me.TFechaRealDesde.Name = "TFechaRealDesde"
		Me.TFechaRealDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaRealDesde.Size = New System.Drawing.Size(73, 20)
		Me.TFechaRealDesde.TabIndex = 16
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 40)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(76, 17)
		Me.Label5.TabIndex = 19
		Me.Label5.Text = "Finalización"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(8, 20)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(76, 17)
		Me.Label6.TabIndex = 18
		Me.Label6.Text = "Comienzo"
		'
		'FrFechas
		'
		Me.FrFechas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.FrFechas.BackColor = System.Drawing.SystemColors.Control
		Me.FrFechas.Controls.Add(Me.BFechaHasta)
		Me.FrFechas.Controls.Add(Me.TFechaHasta)
		Me.FrFechas.Controls.Add(Me.BFechaDesde)
		Me.FrFechas.Controls.Add(Me.TFechaDesde)
		Me.FrFechas.Controls.Add(Me._LFecha_1)
		Me.FrFechas.Controls.Add(Me._LFecha_0)
		Me.FrFechas.ForeColor = System.Drawing.SystemColors.Highlight
		Me.FrFechas.Location = New System.Drawing.Point(8, 268)
		Me.FrFechas.Name = "FrFechas"
		Me.FrFechas.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrFechas.Size = New System.Drawing.Size(188, 64)
		Me.FrFechas.TabIndex = 12
		Me.FrFechas.TabStop = False
		Me.FrFechas.Text = "Fechas previstas"
		'
		'BFechaHasta
		'
		Me.BFechaHasta.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaHasta.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaHasta.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaHasta.Location = New System.Drawing.Point(154, 38)
		Me.BFechaHasta.Name = "BFechaHasta"
		Me.BFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaHasta.Size = New System.Drawing.Size(28, 20)
		Me.BFechaHasta.TabIndex = 14
		Me.BFechaHasta.Text = "..."
		Me.BFechaHasta.UseVisualStyleBackColor = False
		'
		'TFechaHasta
		'
		Me.TFechaHasta.AcceptsReturn = True
		Me.TFechaHasta.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaHasta.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaHasta.Location = New System.Drawing.Point(80, 38)
		Me.TFechaHasta.MaxLength = 0
		Me.TFechaHasta.Name = "TFechaHasta"
		Me.TFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaHasta.Size = New System.Drawing.Size(73, 20)
		Me.TFechaHasta.TabIndex = 15
		'
		'BFechaDesde
		'
		Me.BFechaDesde.BackColor = System.Drawing.SystemColors.Control
		Me.BFechaDesde.Cursor = System.Windows.Forms.Cursors.Default
		Me.BFechaDesde.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BFechaDesde.Location = New System.Drawing.Point(154, 16)
		Me.BFechaDesde.Name = "BFechaDesde"
		Me.BFechaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BFechaDesde.Size = New System.Drawing.Size(28, 20)
		Me.BFechaDesde.TabIndex = 17
		Me.BFechaDesde.Text = "..."
		Me.BFechaDesde.UseVisualStyleBackColor = False
		'
		'TFechaDesde
		'
		Me.TFechaDesde.AcceptsReturn = True
		Me.TFechaDesde.BackColor = System.Drawing.SystemColors.Window
		Me.TFechaDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TFechaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TFechaDesde.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TFechaDesde.Location = New System.Drawing.Point(80, 16)
		Me.TFechaDesde.MaxLength = 0
		Me.TFechaDesde.Name = "TFechaDesde"
		Me.TFechaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TFechaDesde.Size = New System.Drawing.Size(73, 20)
		Me.TFechaDesde.TabIndex = 16
		'
		'_LFecha_1
		'
		Me._LFecha_1.BackColor = System.Drawing.SystemColors.Control
		Me._LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LFecha_1.Location = New System.Drawing.Point(8, 40)
		Me._LFecha_1.Name = "_LFecha_1"
		Me._LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LFecha_1.Size = New System.Drawing.Size(76, 17)
		Me._LFecha_1.TabIndex = 19
		Me._LFecha_1.Text = "Finalización"
		'
		'_LFecha_0
		'
		Me._LFecha_0.BackColor = System.Drawing.SystemColors.Control
		Me._LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._LFecha_0.Location = New System.Drawing.Point(8, 20)
		Me._LFecha_0.Name = "_LFecha_0"
		Me._LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._LFecha_0.Size = New System.Drawing.Size(76, 17)
		Me._LFecha_0.TabIndex = 18
		Me._LFecha_0.Text = "Comienzo"
		'
		'TDescripcion
		'
		Me.TDescripcion.AcceptsReturn = True
		Me.TDescripcion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TDescripcion.BackColor = System.Drawing.SystemColors.Window
		Me.TDescripcion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TDescripcion.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TDescripcion.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TDescripcion.Location = New System.Drawing.Point(8, 92)
		Me.TDescripcion.MaxLength = 0
		Me.TDescripcion.Multiline = True
		Me.TDescripcion.Name = "TDescripcion"
		Me.TDescripcion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TDescripcion.Size = New System.Drawing.Size(453, 104)
		Me.TDescripcion.TabIndex = 10
		'
		'TTarea
		'
		Me.TTarea.AcceptsReturn = True
		Me.TTarea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TTarea.BackColor = System.Drawing.SystemColors.Window
		Me.TTarea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TTarea.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TTarea.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TTarea.Location = New System.Drawing.Point(8, 16)
		Me.TTarea.MaxLength = 0
		Me.TTarea.Name = "TTarea"
		Me.TTarea.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TTarea.Size = New System.Drawing.Size(452, 53)
		Me.TTarea.TabIndex = 9
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(12, 76)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(93, 21)
		Me.Label4.TabIndex = 11
		Me.Label4.Text = "Descripción"
		'
		'Label7
		'
		Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(12, 200)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(93, 21)
		Me.Label7.TabIndex = 16
		Me.Label7.Text = "Observación"
		'
		'Frame1
		'
		Me.Frame1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.TPara)
		Me.Frame1.Controls.Add(Me.Label3)
		Me.Frame1.Controls.Add(Me.Label2)
		Me.Frame1.Controls.Add(Me.BPara)
		Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
		Me.Frame1.Location = New System.Drawing.Point(8, 56)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(469, 45)
		Me.Frame1.TabIndex = 4
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "PARA:"
		'
		'TPara
		'
		Me.TPara.AcceptsReturn = True
		Me.TPara.BackColor = System.Drawing.SystemColors.Window
		Me.TPara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TPara.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TPara.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TPara.Location = New System.Drawing.Point(64, 16)
		Me.TPara.MaxLength = 0
		Me.TPara.Name = "TPara"
		Me.TPara.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TPara.Size = New System.Drawing.Size(72, 20)
		Me.TPara.TabIndex = 5
		'
		'Label3
		'
		Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(170, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(290, 20)
		Me.Label3.TabIndex = 7
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(93, 21)
		Me.Label2.TabIndex = 6
		Me.Label2.Text = "Usuario"
		'
		'BPara
		'
		Me.BPara.BackColor = System.Drawing.SystemColors.Control
		Me.BPara.Cursor = System.Windows.Forms.Cursors.Default
		Me.BPara.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BPara.Location = New System.Drawing.Point(137, 16)
		Me.BPara.Name = "BPara"
		Me.BPara.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BPara.Size = New System.Drawing.Size(28, 20)
		Me.BPara.TabIndex = 8
		Me.BPara.Text = "..."
		Me.BPara.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.BPara.UseVisualStyleBackColor = False
		'
		'FrDe
		'
		Me.FrDe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.FrDe.BackColor = System.Drawing.SystemColors.Control
		Me.FrDe.Controls.Add(Me.LFecha)
		Me.FrDe.Controls.Add(Me.TDe)
		Me.FrDe.Controls.Add(Me.Label1)
		Me.FrDe.Controls.Add(Me.LPVerde)
		Me.FrDe.ForeColor = System.Drawing.SystemColors.Highlight
		Me.FrDe.Location = New System.Drawing.Point(8, 8)
		Me.FrDe.Name = "FrDe"
		Me.FrDe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.FrDe.Size = New System.Drawing.Size(469, 45)
		Me.FrDe.TabIndex = 0
		Me.FrDe.TabStop = False
		Me.FrDe.Text = "DE:"
		'
		'LFecha
		'
		Me.LFecha.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LFecha.BackColor = System.Drawing.SystemColors.Control
		Me.LFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LFecha.Cursor = System.Windows.Forms.Cursors.Default
		Me.LFecha.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LFecha.Location = New System.Drawing.Point(336, 16)
		Me.LFecha.Name = "LFecha"
		Me.LFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LFecha.Size = New System.Drawing.Size(128, 20)
		Me.LFecha.TabIndex = 4
		'
		'TDe
		'
		Me.TDe.AcceptsReturn = True
		Me.TDe.BackColor = System.Drawing.SystemColors.Window
		Me.TDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.TDe.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TDe.Enabled = False
		Me.TDe.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TDe.Location = New System.Drawing.Point(64, 16)
		Me.TDe.MaxLength = 0
		Me.TDe.Name = "TDe"
		Me.TDe.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TDe.Size = New System.Drawing.Size(72, 20)
		Me.TDe.TabIndex = 1
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(93, 20)
		Me.Label1.TabIndex = 3
		Me.Label1.Text = "Usuario"
		'
		'LPVerde
		'
		Me.LPVerde.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.LPVerde.BackColor = System.Drawing.SystemColors.Control
		Me.LPVerde.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
		Me.LPVerde.Cursor = System.Windows.Forms.Cursors.Default
		Me.LPVerde.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LPVerde.Location = New System.Drawing.Point(140, 16)
		Me.LPVerde.Name = "LPVerde"
		Me.LPVerde.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LPVerde.Size = New System.Drawing.Size(192, 20)
		Me.LPVerde.TabIndex = 2
		'
		'FTarea
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.CancelButton = Me.BCancelar
		Me.ClientSize = New System.Drawing.Size(485, 498)
		Me.Controls.Add(Me.BAceptar)
		Me.Controls.Add(Me.BCancelar)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.FrDe)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.MinimizeBox = False
		Me.Name = "FTarea"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Tarea"
		Me.Frame2.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.FrFechas.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.FrDe.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
End Namespace
