Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTarifa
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
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Aceptar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LCampo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GrTarifa = New System.Windows.Forms.GroupBox()
        Me.ChBuscarPrecio = New System.Windows.Forms.CheckBox()
        Me.TEmpresa = New System.Windows.Forms.TextBox()
        Me.GrCreacion = New System.Windows.Forms.GroupBox()
        Me.TFechaCrea = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TTipoTarifa = New System.Windows.Forms.TextBox()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GtTipo = New System.Windows.Forms.GroupBox()
        Me.RaVentas = New System.Windows.Forms.RadioButton()
        Me.RaCompras = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LTarifa = New System.Windows.Forms.Label()
        Me.TTarifaBase = New System.Windows.Forms.TextBox()
        Me.BTarifaBase = New System.Windows.Forms.Button()
        Me.ChActiva = New System.Windows.Forms.CheckBox()
        Me.CoMoneda = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TTarifa = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ChContrato = New System.Windows.Forms.CheckBox()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.GrTarifa.SuspendLayout()
        Me.GrCreacion.SuspendLayout()
        Me.GtTipo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(565, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = Global.My.Resources.Imagenes.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = Global.My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LCampo, Me.LInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 388)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(565, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LCampo
        '
        Me.LCampo.Name = "LCampo"
        Me.LCampo.Size = New System.Drawing.Size(10, 17)
        Me.LCampo.Text = "."
        '
        'LInfo
        '
        Me.LInfo.ForeColor = System.Drawing.Color.Red
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(28, 17)
        Me.LInfo.Text = "Info"
        '
        'GrTarifa
        '
        Me.GrTarifa.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrTarifa.Controls.Add(Me.ChContrato)
        Me.GrTarifa.Controls.Add(Me.ChBuscarPrecio)
        Me.GrTarifa.Controls.Add(Me.TEmpresa)
        Me.GrTarifa.Controls.Add(Me.GrCreacion)
        Me.GrTarifa.Controls.Add(Me.TTipoTarifa)
        Me.GrTarifa.Controls.Add(Me.TObservacion)
        Me.GrTarifa.Controls.Add(Me.Label8)
        Me.GrTarifa.Controls.Add(Me.GtTipo)
        Me.GrTarifa.Controls.Add(Me.GroupBox1)
        Me.GrTarifa.Controls.Add(Me.ChActiva)
        Me.GrTarifa.Controls.Add(Me.CoMoneda)
        Me.GrTarifa.Controls.Add(Me.Label2)
        Me.GrTarifa.Controls.Add(Me.TNombre)
        Me.GrTarifa.Controls.Add(Me.Label3)
        Me.GrTarifa.Controls.Add(Me.TTarifa)
        Me.GrTarifa.Controls.Add(Me.Label1)
        Me.GrTarifa.Location = New System.Drawing.Point(8, 30)
        Me.GrTarifa.Name = "GrTarifa"
        Me.GrTarifa.Size = New System.Drawing.Size(545, 348)
        Me.GrTarifa.TabIndex = 4
        Me.GrTarifa.TabStop = False
        '
        'ChBuscarPrecio
        '
        Me.ChBuscarPrecio.AutoSize = True
        Me.ChBuscarPrecio.Location = New System.Drawing.Point(83, 117)
        Me.ChBuscarPrecio.Name = "ChBuscarPrecio"
        Me.ChBuscarPrecio.Size = New System.Drawing.Size(344, 17)
        Me.ChBuscarPrecio.TabIndex = 25
        Me.ChBuscarPrecio.Tag = "CH_BUSCAR_PRECIO"
        Me.ChBuscarPrecio.Text = "Buscar precio en un documento anterior si no hay precio en la tarifa"
        Me.ChBuscarPrecio.UseVisualStyleBackColor = True
        '
        'TEmpresa
        '
        Me.TEmpresa.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TEmpresa.Location = New System.Drawing.Point(210, 19)
        Me.TEmpresa.Name = "TEmpresa"
        Me.TEmpresa.Size = New System.Drawing.Size(88, 20)
        Me.TEmpresa.TabIndex = 24
        Me.TEmpresa.Tag = "EMPRESA"
        Me.TEmpresa.Visible = False
        '
        'GrCreacion
        '
        Me.GrCreacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrCreacion.Controls.Add(Me.TFechaCrea)
        Me.GrCreacion.Controls.Add(Me.Label10)
        Me.GrCreacion.Controls.Add(Me.TUsuario)
        Me.GrCreacion.Controls.Add(Me.Label9)
        Me.GrCreacion.Location = New System.Drawing.Point(17, 293)
        Me.GrCreacion.Name = "GrCreacion"
        Me.GrCreacion.Size = New System.Drawing.Size(511, 45)
        Me.GrCreacion.TabIndex = 23
        Me.GrCreacion.TabStop = False
        Me.GrCreacion.Text = "Creado por"
        '
        'TFechaCrea
        '
        Me.TFechaCrea.BackColor = System.Drawing.SystemColors.MenuBar
        Me.TFechaCrea.Enabled = False
        Me.TFechaCrea.Location = New System.Drawing.Point(315, 19)
        Me.TFechaCrea.Name = "TFechaCrea"
        Me.TFechaCrea.Size = New System.Drawing.Size(121, 20)
        Me.TFechaCrea.TabIndex = 24
        Me.TFechaCrea.Tag = "FECHA_CREA"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(201, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Fecha de creación"
        '
        'TUsuario
        '
        Me.TUsuario.BackColor = System.Drawing.SystemColors.MenuBar
        Me.TUsuario.Enabled = False
        Me.TUsuario.Location = New System.Drawing.Point(66, 19)
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.Size = New System.Drawing.Size(121, 20)
        Me.TUsuario.TabIndex = 22
        Me.TUsuario.Tag = "USUARIO"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Usuario"
        '
        'TTipoTarifa
        '
        Me.TTipoTarifa.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TTipoTarifa.Location = New System.Drawing.Point(279, 68)
        Me.TTipoTarifa.Name = "TTipoTarifa"
        Me.TTipoTarifa.Size = New System.Drawing.Size(88, 20)
        Me.TTipoTarifa.TabIndex = 20
        Me.TTipoTarifa.Tag = "TIPO_TARIFA"
        Me.TTipoTarifa.Visible = False
        '
        'TObservacion
        '
        Me.TObservacion.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObservacion.Location = New System.Drawing.Point(83, 244)
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.Size = New System.Drawing.Size(445, 43)
        Me.TObservacion.TabIndex = 19
        Me.TObservacion.Tag = "OBSERVACION"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(14, 247)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Observación"
        '
        'GtTipo
        '
        Me.GtTipo.Controls.Add(Me.RaVentas)
        Me.GtTipo.Controls.Add(Me.RaCompras)
        Me.GtTipo.Location = New System.Drawing.Point(373, 67)
        Me.GtTipo.Name = "GtTipo"
        Me.GtTipo.Size = New System.Drawing.Size(155, 43)
        Me.GtTipo.TabIndex = 5
        Me.GtTipo.TabStop = False
        Me.GtTipo.Text = "Tipo de tarifa"
        '
        'RaVentas
        '
        Me.RaVentas.AutoSize = True
        Me.RaVentas.Location = New System.Drawing.Point(88, 19)
        Me.RaVentas.Name = "RaVentas"
        Me.RaVentas.Size = New System.Drawing.Size(53, 17)
        Me.RaVentas.TabIndex = 1
        Me.RaVentas.Text = "Venta"
        Me.RaVentas.UseVisualStyleBackColor = True
        '
        'RaCompras
        '
        Me.RaCompras.AutoSize = True
        Me.RaCompras.Location = New System.Drawing.Point(15, 19)
        Me.RaCompras.Name = "RaCompras"
        Me.RaCompras.Size = New System.Drawing.Size(61, 17)
        Me.RaCompras.TabIndex = 0
        Me.RaCompras.Text = "Compra"
        Me.RaCompras.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.LTarifa)
        Me.GroupBox1.Controls.Add(Me.TTarifaBase)
        Me.GroupBox1.Controls.Add(Me.BTarifaBase)
        Me.GroupBox1.Location = New System.Drawing.Point(17, 143)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(511, 95)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Tarifa base (para precios no encontrados en esta tarifa)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(430, 13)
        Me.Label7.TabIndex = 20
        Me.Label7.Text = "(Este descuento se aplica a la hora de calcular el precio bruto de la línea del d" &
    "ocumento)."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(408, 54)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "%"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(314, 51)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(88, 20)
        Me.TextBox1.TabIndex = 18
        Me.TextBox1.Tag = "PORC_DTO_BASE"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 54)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(302, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Descuento a aplicar a los precios que vengan de la tarifa base"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Tarifa base"
        '
        'LTarifa
        '
        Me.LTarifa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.LTarifa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTarifa.Location = New System.Drawing.Point(205, 22)
        Me.LTarifa.Name = "LTarifa"
        Me.LTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTarifa.Size = New System.Drawing.Size(290, 20)
        Me.LTarifa.TabIndex = 16
        '
        'TTarifaBase
        '
        Me.TTarifaBase.Location = New System.Drawing.Point(72, 22)
        Me.TTarifaBase.Name = "TTarifaBase"
        Me.TTarifaBase.Size = New System.Drawing.Size(88, 20)
        Me.TTarifaBase.TabIndex = 14
        Me.TTarifaBase.Tag = "TARIFA_BASE"
        '
        'BTarifaBase
        '
        Me.BTarifaBase.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifaBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifaBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifaBase.Location = New System.Drawing.Point(166, 22)
        Me.BTarifaBase.Name = "BTarifaBase"
        Me.BTarifaBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifaBase.Size = New System.Drawing.Size(33, 20)
        Me.BTarifaBase.TabIndex = 15
        Me.BTarifaBase.TabStop = False
        Me.BTarifaBase.Text = "..."
        Me.BTarifaBase.UseVisualStyleBackColor = False
        '
        'ChActiva
        '
        Me.ChActiva.AutoSize = True
        Me.ChActiva.Location = New System.Drawing.Point(83, 94)
        Me.ChActiva.Name = "ChActiva"
        Me.ChActiva.Size = New System.Drawing.Size(85, 17)
        Me.ChActiva.TabIndex = 12
        Me.ChActiva.Tag = "CH_ACTIVA"
        Me.ChActiva.Text = "Tarifa activa"
        Me.ChActiva.UseVisualStyleBackColor = True
        '
        'CoMoneda
        '
        Me.CoMoneda.FormattingEnabled = True
        Me.CoMoneda.Location = New System.Drawing.Point(83, 63)
        Me.CoMoneda.Name = "CoMoneda"
        Me.CoMoneda.Size = New System.Drawing.Size(121, 21)
        Me.CoMoneda.TabIndex = 11
        Me.CoMoneda.Tag = "DIVISA"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Moneda"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(83, 41)
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(445, 20)
        Me.TNombre.TabIndex = 9
        Me.TNombre.Tag = "DESCRIPCION"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Nombre"
        '
        'TTarifa
        '
        Me.TTarifa.Location = New System.Drawing.Point(83, 19)
        Me.TTarifa.Name = "TTarifa"
        Me.TTarifa.Size = New System.Drawing.Size(121, 20)
        Me.TTarifa.TabIndex = 7
        Me.TTarifa.Tag = "TARIFA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Tarifa"
        '
        'ChContrato
        '
        Me.ChContrato.AutoSize = True
        Me.ChContrato.Location = New System.Drawing.Point(183, 94)
        Me.ChContrato.Name = "ChContrato"
        Me.ChContrato.Size = New System.Drawing.Size(111, 17)
        Me.ChContrato.TabIndex = 26
        Me.ChContrato.Tag = "CH_Contrato"
        Me.ChContrato.Text = "Requiere contrato"
        Me.ChContrato.UseVisualStyleBackColor = True
        '
        'FTarifa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(565, 410)
        Me.ControlBox = False
        Me.Controls.Add(Me.GrTarifa)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FTarifa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tarifa"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.GrTarifa.ResumeLayout(False)
        Me.GrTarifa.PerformLayout()
        Me.GrCreacion.ResumeLayout(False)
        Me.GrCreacion.PerformLayout()
        Me.GtTipo.ResumeLayout(False)
        Me.GtTipo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GrTarifa As System.Windows.Forms.GroupBox
    Friend WithEvents TNombre As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TTarifa As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CoMoneda As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ChActiva As System.Windows.Forms.CheckBox
    Public WithEvents LTarifa As System.Windows.Forms.Label
    Public WithEvents BTarifaBase As System.Windows.Forms.Button
    Friend WithEvents TTarifaBase As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GtTipo As System.Windows.Forms.GroupBox
    Friend WithEvents RaVentas As System.Windows.Forms.RadioButton
    Friend WithEvents RaCompras As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TObservacion As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GrCreacion As System.Windows.Forms.GroupBox
    Friend WithEvents TFechaCrea As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TUsuario As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TTipoTarifa As System.Windows.Forms.TextBox
    Friend WithEvents TEmpresa As System.Windows.Forms.TextBox
    Friend WithEvents LCampo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ChBuscarPrecio As System.Windows.Forms.CheckBox
    Friend WithEvents ChContrato As System.Windows.Forms.CheckBox
End Class
End Namespace
