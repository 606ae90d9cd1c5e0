Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FControlTiemposRegistro
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FControlTiemposRegistro))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LAdmin = New System.Windows.Forms.Label()
        Me.CoOperacion = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BTarea = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LId = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CoGrupo = New System.Windows.Forms.ComboBox()
        Me.CoOperario = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.BGrupo = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BOperario = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.THasta = New System.Windows.Forms.TextBox()
        Me.LHasta = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TDesde = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TObservaciones = New System.Windows.Forms.TextBox()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LCancelar = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.LFechaAnulacion = New System.Windows.Forms.Label()
        Me.LCreadoFecha = New System.Windows.Forms.Label()
        Me.LTFechaAnulacion = New System.Windows.Forms.Label()
        Me.LAnuladoPor = New System.Windows.Forms.Label()
        Me.LTAnuladoPor = New System.Windows.Forms.Label()
        Me.LTCreadoFecha = New System.Windows.Forms.Label()
        Me.LCreadoPuesto = New System.Windows.Forms.Label()
        Me.LCreadoPor = New System.Windows.Forms.Label()
        Me.LTCreadoPor = New System.Windows.Forms.Label()
        Me.GrCreado = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GrCreado.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.LAdmin)
        Me.GroupBox1.Controls.Add(Me.CoOperacion)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.BTarea)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.LId)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(376, 80)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'LAdmin
        '
        Me.LAdmin.Location = New System.Drawing.Point(324, 20)
        Me.LAdmin.Name = "LAdmin"
        Me.LAdmin.Size = New System.Drawing.Size(40, 23)
        Me.LAdmin.TabIndex = 36
        Me.LAdmin.Text = "<<"
        '
        'CoOperacion
        '
        Me.CoOperacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoOperacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoOperacion.Location = New System.Drawing.Point(116, 48)
        Me.CoOperacion.Name = "CoOperacion"
        Me.CoOperacion.Size = New System.Drawing.Size(204, 24)
        Me.CoOperacion.TabIndex = 35
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(348, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 13)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "F2"
        '
        'BTarea
        '
        Me.BTarea.BackColor = System.Drawing.SystemColors.Control
        Me.BTarea.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarea.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BTarea.ForeColor = System.Drawing.SystemColors.Control
        Me.BTarea.Image = CType(resources.GetObject("BTarea.Image"), System.Drawing.Image)
        Me.BTarea.Location = New System.Drawing.Point(320, 48)
        Me.BTarea.Name = "BTarea"
        Me.BTarea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarea.Size = New System.Drawing.Size(28, 21)
        Me.BTarea.TabIndex = 33
        Me.BTarea.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(12, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Operacion"
        '
        'LId
        '
        Me.LId.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LId.Location = New System.Drawing.Point(116, 20)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(204, 23)
        Me.LId.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(12, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Id"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CoGrupo)
        Me.GroupBox2.Controls.Add(Me.CoOperario)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.BGrupo)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.BOperario)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(376, 80)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'CoGrupo
        '
        Me.CoGrupo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoGrupo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoGrupo.Location = New System.Drawing.Point(116, 48)
        Me.CoGrupo.Name = "CoGrupo"
        Me.CoGrupo.Size = New System.Drawing.Size(204, 24)
        Me.CoGrupo.TabIndex = 44
        '
        'CoOperario
        '
        Me.CoOperario.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoOperario.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoOperario.Location = New System.Drawing.Point(116, 20)
        Me.CoOperario.Name = "CoOperario"
        Me.CoOperario.Size = New System.Drawing.Size(204, 24)
        Me.CoOperario.TabIndex = 43
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(348, 52)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 42
        Me.Label7.Text = "F4"
        '
        'BGrupo
        '
        Me.BGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.BGrupo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrupo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BGrupo.ForeColor = System.Drawing.SystemColors.Control
        Me.BGrupo.Image = CType(resources.GetObject("BGrupo.Image"), System.Drawing.Image)
        Me.BGrupo.Location = New System.Drawing.Point(320, 48)
        Me.BGrupo.Name = "BGrupo"
        Me.BGrupo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrupo.Size = New System.Drawing.Size(28, 21)
        Me.BGrupo.TabIndex = 41
        Me.BGrupo.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(12, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 23)
        Me.Label9.TabIndex = 39
        Me.Label9.Text = "Grupo"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(348, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "F3"
        '
        'BOperario
        '
        Me.BOperario.BackColor = System.Drawing.SystemColors.Control
        Me.BOperario.Cursor = System.Windows.Forms.Cursors.Default
        Me.BOperario.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BOperario.ForeColor = System.Drawing.SystemColors.Control
        Me.BOperario.Image = CType(resources.GetObject("BOperario.Image"), System.Drawing.Image)
        Me.BOperario.Location = New System.Drawing.Point(320, 20)
        Me.BOperario.Name = "BOperario"
        Me.BOperario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BOperario.Size = New System.Drawing.Size(28, 21)
        Me.BOperario.TabIndex = 37
        Me.BOperario.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(12, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 23)
        Me.Label6.TabIndex = 35
        Me.Label6.Text = "Operario"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.THasta)
        Me.GroupBox3.Controls.Add(Me.LHasta)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.TDesde)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 180)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(376, 80)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'THasta
        '
        Me.THasta.BackColor = System.Drawing.SystemColors.Control
        Me.THasta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.THasta.Location = New System.Drawing.Point(116, 48)
        Me.THasta.Name = "THasta"
        Me.THasta.Size = New System.Drawing.Size(204, 23)
        Me.THasta.TabIndex = 43
        '
        'LHasta
        '
        Me.LHasta.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LHasta.Location = New System.Drawing.Point(12, 48)
        Me.LHasta.Name = "LHasta"
        Me.LHasta.Size = New System.Drawing.Size(100, 23)
        Me.LHasta.TabIndex = 39
        Me.LHasta.Text = "Hasta"
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(12, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 23)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Desde"
        '
        'TDesde
        '
        Me.TDesde.BackColor = System.Drawing.SystemColors.Control
        Me.TDesde.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TDesde.Location = New System.Drawing.Point(116, 20)
        Me.TDesde.Name = "TDesde"
        Me.TDesde.Size = New System.Drawing.Size(204, 23)
        Me.TDesde.TabIndex = 3
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TObservaciones)
        Me.GroupBox4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox4.Location = New System.Drawing.Point(12, 264)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(376, 80)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Observación"
        '
        'TObservaciones
        '
        Me.TObservaciones.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TObservaciones.Location = New System.Drawing.Point(8, 16)
        Me.TObservaciones.Multiline = True
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Size = New System.Drawing.Size(360, 56)
        Me.TObservaciones.TabIndex = 44
        '
        'BAceptar
        '
        Me.BAceptar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BAceptar.Location = New System.Drawing.Point(88, 416)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.Size = New System.Drawing.Size(96, 44)
        Me.BAceptar.TabIndex = 4
        Me.BAceptar.Text = "Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'BCancelar
        '
        Me.BCancelar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelar.Location = New System.Drawing.Point(220, 416)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.Size = New System.Drawing.Size(96, 44)
        Me.BCancelar.TabIndex = 5
        Me.BCancelar.Text = "Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(160, 420)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 39
        Me.Label12.Text = "F7"
        '
        'LCancelar
        '
        Me.LCancelar.AutoSize = True
        Me.LCancelar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCancelar.Location = New System.Drawing.Point(292, 420)
        Me.LCancelar.Name = "LCancelar"
        Me.LCancelar.Size = New System.Drawing.Size(21, 13)
        Me.LCancelar.TabIndex = 40
        Me.LCancelar.Text = "F8"
        '
        'LInfo
        '
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfo.Location = New System.Drawing.Point(36, 468)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(344, 23)
        Me.LInfo.TabIndex = 41
        '
        'LFechaAnulacion
        '
        Me.LFechaAnulacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LFechaAnulacion.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaAnulacion.Location = New System.Drawing.Point(252, 36)
        Me.LFechaAnulacion.Name = "LFechaAnulacion"
        Me.LFechaAnulacion.Size = New System.Drawing.Size(112, 20)
        Me.LFechaAnulacion.TabIndex = 48
        '
        'LCreadoFecha
        '
        Me.LCreadoFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LCreadoFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCreadoFecha.Location = New System.Drawing.Point(252, 16)
        Me.LCreadoFecha.Name = "LCreadoFecha"
        Me.LCreadoFecha.Size = New System.Drawing.Size(112, 20)
        Me.LCreadoFecha.TabIndex = 50
        '
        'LTFechaAnulacion
        '
        Me.LTFechaAnulacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LTFechaAnulacion.AutoSize = True
        Me.LTFechaAnulacion.Location = New System.Drawing.Point(212, 36)
        Me.LTFechaAnulacion.Name = "LTFechaAnulacion"
        Me.LTFechaAnulacion.Size = New System.Drawing.Size(37, 13)
        Me.LTFechaAnulacion.TabIndex = 49
        Me.LTFechaAnulacion.Text = "Fecha"
        '
        'LAnuladoPor
        '
        Me.LAnuladoPor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LAnuladoPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAnuladoPor.Location = New System.Drawing.Point(96, 36)
        Me.LAnuladoPor.Name = "LAnuladoPor"
        Me.LAnuladoPor.Size = New System.Drawing.Size(108, 20)
        Me.LAnuladoPor.TabIndex = 47
        '
        'LTAnuladoPor
        '
        Me.LTAnuladoPor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LTAnuladoPor.AutoSize = True
        Me.LTAnuladoPor.Location = New System.Drawing.Point(4, 37)
        Me.LTAnuladoPor.Name = "LTAnuladoPor"
        Me.LTAnuladoPor.Size = New System.Drawing.Size(64, 13)
        Me.LTAnuladoPor.TabIndex = 46
        Me.LTAnuladoPor.Text = "Anulado por"
        '
        'LTCreadoFecha
        '
        Me.LTCreadoFecha.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LTCreadoFecha.AutoSize = True
        Me.LTCreadoFecha.Location = New System.Drawing.Point(212, 16)
        Me.LTCreadoFecha.Name = "LTCreadoFecha"
        Me.LTCreadoFecha.Size = New System.Drawing.Size(37, 13)
        Me.LTCreadoFecha.TabIndex = 45
        Me.LTCreadoFecha.Text = "Fecha"
        '
        'LCreadoPuesto
        '
        Me.LCreadoPuesto.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LCreadoPuesto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCreadoPuesto.Location = New System.Drawing.Point(168, 16)
        Me.LCreadoPuesto.Name = "LCreadoPuesto"
        Me.LCreadoPuesto.Size = New System.Drawing.Size(36, 20)
        Me.LCreadoPuesto.TabIndex = 44
        '
        'LCreadoPor
        '
        Me.LCreadoPor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LCreadoPor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCreadoPor.Location = New System.Drawing.Point(96, 16)
        Me.LCreadoPor.Name = "LCreadoPor"
        Me.LCreadoPor.Size = New System.Drawing.Size(72, 20)
        Me.LCreadoPor.TabIndex = 43
        '
        'LTCreadoPor
        '
        Me.LTCreadoPor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LTCreadoPor.AutoSize = True
        Me.LTCreadoPor.Location = New System.Drawing.Point(4, 17)
        Me.LTCreadoPor.Name = "LTCreadoPor"
        Me.LTCreadoPor.Size = New System.Drawing.Size(59, 13)
        Me.LTCreadoPor.TabIndex = 42
        Me.LTCreadoPor.Text = "Creado por"
        '
        'GrCreado
        '
        Me.GrCreado.Controls.Add(Me.LAnuladoPor)
        Me.GrCreado.Controls.Add(Me.LCreadoPuesto)
        Me.GrCreado.Controls.Add(Me.LCreadoPor)
        Me.GrCreado.Controls.Add(Me.LTCreadoPor)
        Me.GrCreado.Controls.Add(Me.LFechaAnulacion)
        Me.GrCreado.Controls.Add(Me.LCreadoFecha)
        Me.GrCreado.Controls.Add(Me.LTFechaAnulacion)
        Me.GrCreado.Controls.Add(Me.LTAnuladoPor)
        Me.GrCreado.Controls.Add(Me.LTCreadoFecha)
        Me.GrCreado.Location = New System.Drawing.Point(12, 348)
        Me.GrCreado.Name = "GrCreado"
        Me.GrCreado.Size = New System.Drawing.Size(376, 64)
        Me.GrCreado.TabIndex = 51
        Me.GrCreado.TabStop = False
        '
        'FControlTiemposRegistro
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(404, 496)
        Me.Controls.Add(Me.GrCreado)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.LCancelar)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.BCancelar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FControlTiemposRegistro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Registro de Control Tiempo"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GrCreado.ResumeLayout(False)
        Me.GrCreado.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LId As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TDesde As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents BAceptar As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents BCancelar As System.Windows.Forms.Button
    Friend WithEvents LCancelar As System.Windows.Forms.Label
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents CoOperario As System.Windows.Forms.ComboBox
    Friend WithEvents THasta As System.Windows.Forms.TextBox
    Friend WithEvents TObservaciones As System.Windows.Forms.TextBox
    Friend WithEvents CoGrupo As System.Windows.Forms.ComboBox
    Public WithEvents BTarea As System.Windows.Forms.Button
    Public WithEvents BGrupo As System.Windows.Forms.Button
    Public WithEvents BOperario As System.Windows.Forms.Button
    Friend WithEvents LHasta As System.Windows.Forms.Label
    Friend WithEvents LFechaAnulacion As System.Windows.Forms.Label
    Friend WithEvents LCreadoFecha As System.Windows.Forms.Label
    Friend WithEvents LTFechaAnulacion As System.Windows.Forms.Label
    Friend WithEvents LAnuladoPor As System.Windows.Forms.Label
    Friend WithEvents LTAnuladoPor As System.Windows.Forms.Label
    Friend WithEvents LTCreadoFecha As System.Windows.Forms.Label
    Friend WithEvents LCreadoPuesto As System.Windows.Forms.Label
    Friend WithEvents LCreadoPor As System.Windows.Forms.Label
    Friend WithEvents LTCreadoPor As System.Windows.Forms.Label
    Friend WithEvents GrCreado As System.Windows.Forms.GroupBox
    Friend WithEvents LAdmin As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents CoOperacion As System.Windows.Forms.ComboBox
End Class
End Namespace
