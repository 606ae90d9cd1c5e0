Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTarifasNuevaLinea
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
        Me.GrDatos = New System.Windows.Forms.GroupBox()
        Me.TObservacion = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GrFechas = New System.Windows.Forms.GroupBox()
        Me.BFechaBaja = New System.Windows.Forms.Button()
        Me.TFechaBaja = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BFechaAlta = New System.Windows.Forms.Button()
        Me.TFechaAlta = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ChOferta = New System.Windows.Forms.CheckBox()
        Me.BPrecio = New System.Windows.Forms.Button()
        Me.TPrecio = New System.Windows.Forms.TextBox()
        Me.LPrecio = New System.Windows.Forms.Label()
        Me.GrParametros = New System.Windows.Forms.GroupBox()
        Me.BMarca = New System.Windows.Forms.Button()
        Me.TMarca = New System.Windows.Forms.TextBox()
        Me.LMarca = New System.Windows.Forms.Label()
        Me.CoEstado = New System.Windows.Forms.ComboBox()
        Me.LEstado = New System.Windows.Forms.Label()
        Me.BUdsMayorA = New System.Windows.Forms.Button()
        Me.TUdsMayorA = New System.Windows.Forms.TextBox()
        Me.LUds = New System.Windows.Forms.Label()
        Me.BPesoMayorA = New System.Windows.Forms.Button()
        Me.TPesoMayorA = New System.Windows.Forms.TextBox()
        Me.LPeso = New System.Windows.Forms.Label()
        Me.LArticulo = New System.Windows.Forms.Label()
        Me.BArticulo = New System.Windows.Forms.Button()
        Me.TArticulo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LTarifa = New System.Windows.Forms.Label()
        Me.BTarifa = New System.Windows.Forms.Button()
        Me.TTarifa = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.LCampo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TContrato = New System.Windows.Forms.TextBox()
        Me.ToolStrip1.SuspendLayout()
        Me.GrDatos.SuspendLayout()
        Me.GrFechas.SuspendLayout()
        Me.GrParametros.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Aceptar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(502, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Aceptar
        '
        Me.TSB_Aceptar.Image = My.Resources.Imagenes.Aceptar_16
        Me.TSB_Aceptar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Aceptar.Name = "TSB_Aceptar"
        Me.TSB_Aceptar.Size = New System.Drawing.Size(91, 22)
        Me.TSB_Aceptar.Text = "(F3) &Aceptar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "Cancelar"
        '
        'GrDatos
        '
        Me.GrDatos.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GrDatos.Controls.Add(Me.TContrato)
        Me.GrDatos.Controls.Add(Me.TObservacion)
        Me.GrDatos.Controls.Add(Me.Label9)
        Me.GrDatos.Controls.Add(Me.GrFechas)
        Me.GrDatos.Controls.Add(Me.ChOferta)
        Me.GrDatos.Controls.Add(Me.BPrecio)
        Me.GrDatos.Controls.Add(Me.TPrecio)
        Me.GrDatos.Controls.Add(Me.LPrecio)
        Me.GrDatos.Controls.Add(Me.GrParametros)
        Me.GrDatos.Controls.Add(Me.LArticulo)
        Me.GrDatos.Controls.Add(Me.BArticulo)
        Me.GrDatos.Controls.Add(Me.TArticulo)
        Me.GrDatos.Controls.Add(Me.Label3)
        Me.GrDatos.Controls.Add(Me.LTarifa)
        Me.GrDatos.Controls.Add(Me.BTarifa)
        Me.GrDatos.Controls.Add(Me.TTarifa)
        Me.GrDatos.Controls.Add(Me.Label1)
        Me.GrDatos.Location = New System.Drawing.Point(12, 28)
        Me.GrDatos.Name = "GrDatos"
        Me.GrDatos.Size = New System.Drawing.Size(478, 272)
        Me.GrDatos.TabIndex = 1
        Me.GrDatos.TabStop = False
        '
        'TObservacion
        '
        Me.TObservacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TObservacion.Location = New System.Drawing.Point(77, 223)
        Me.TObservacion.Multiline = True
        Me.TObservacion.Name = "TObservacion"
        Me.TObservacion.Size = New System.Drawing.Size(395, 43)
        Me.TObservacion.TabIndex = 15
        Me.TObservacion.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 226)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(67, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Observación"
        '
        'GrFechas
        '
        Me.GrFechas.Controls.Add(Me.BFechaBaja)
        Me.GrFechas.Controls.Add(Me.TFechaBaja)
        Me.GrFechas.Controls.Add(Me.Label8)
        Me.GrFechas.Controls.Add(Me.BFechaAlta)
        Me.GrFechas.Controls.Add(Me.TFechaAlta)
        Me.GrFechas.Controls.Add(Me.Label7)
        Me.GrFechas.Location = New System.Drawing.Point(204, 138)
        Me.GrFechas.Name = "GrFechas"
        Me.GrFechas.Size = New System.Drawing.Size(268, 72)
        Me.GrFechas.TabIndex = 12
        Me.GrFechas.TabStop = False
        '
        'BFechaBaja
        '
        Me.BFechaBaja.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaBaja.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaBaja.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaBaja.Location = New System.Drawing.Point(216, 41)
        Me.BFechaBaja.Name = "BFechaBaja"
        Me.BFechaBaja.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaBaja.Size = New System.Drawing.Size(33, 20)
        Me.BFechaBaja.TabIndex = 5
        Me.BFechaBaja.TabStop = False
        Me.BFechaBaja.Text = "..."
        Me.BFechaBaja.UseVisualStyleBackColor = False
        '
        'TFechaBaja
        '
        Me.TFechaBaja.Location = New System.Drawing.Point(128, 41)
        Me.TFechaBaja.Name = "TFechaBaja"
        Me.TFechaBaja.Size = New System.Drawing.Size(88, 20)
        Me.TFechaBaja.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 13)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Fecha baja (no incluida)"
        '
        'BFechaAlta
        '
        Me.BFechaAlta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaAlta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaAlta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaAlta.Location = New System.Drawing.Point(216, 19)
        Me.BFechaAlta.Name = "BFechaAlta"
        Me.BFechaAlta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaAlta.Size = New System.Drawing.Size(33, 20)
        Me.BFechaAlta.TabIndex = 2
        Me.BFechaAlta.TabStop = False
        Me.BFechaAlta.Text = "..."
        Me.BFechaAlta.UseVisualStyleBackColor = False
        '
        'TFechaAlta
        '
        Me.TFechaAlta.Location = New System.Drawing.Point(128, 19)
        Me.TFechaAlta.Name = "TFechaAlta"
        Me.TFechaAlta.Size = New System.Drawing.Size(88, 20)
        Me.TFechaAlta.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Fecha alta (incluida)"
        '
        'ChOferta
        '
        Me.ChOferta.AutoSize = True
        Me.ChOferta.Location = New System.Drawing.Point(77, 182)
        Me.ChOferta.Name = "ChOferta"
        Me.ChOferta.Size = New System.Drawing.Size(55, 17)
        Me.ChOferta.TabIndex = 13
        Me.ChOferta.Text = "Oferta"
        Me.ChOferta.UseVisualStyleBackColor = True
        '
        'BPrecio
        '
        Me.BPrecio.BackColor = System.Drawing.SystemColors.Control
        Me.BPrecio.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPrecio.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPrecio.Location = New System.Drawing.Point(165, 148)
        Me.BPrecio.Name = "BPrecio"
        Me.BPrecio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPrecio.Size = New System.Drawing.Size(33, 20)
        Me.BPrecio.TabIndex = 11
        Me.BPrecio.TabStop = False
        Me.BPrecio.Text = "..."
        Me.BPrecio.UseVisualStyleBackColor = False
        '
        'TPrecio
        '
        Me.TPrecio.Location = New System.Drawing.Point(77, 148)
        Me.TPrecio.Name = "TPrecio"
        Me.TPrecio.Size = New System.Drawing.Size(88, 20)
        Me.TPrecio.TabIndex = 10
        '
        'LPrecio
        '
        Me.LPrecio.AutoSize = True
        Me.LPrecio.Location = New System.Drawing.Point(8, 151)
        Me.LPrecio.Name = "LPrecio"
        Me.LPrecio.Size = New System.Drawing.Size(37, 13)
        Me.LPrecio.TabIndex = 9
        Me.LPrecio.Text = "Precio"
        '
        'GrParametros
        '
        Me.GrParametros.Controls.Add(Me.BMarca)
        Me.GrParametros.Controls.Add(Me.TMarca)
        Me.GrParametros.Controls.Add(Me.LMarca)
        Me.GrParametros.Controls.Add(Me.CoEstado)
        Me.GrParametros.Controls.Add(Me.LEstado)
        Me.GrParametros.Controls.Add(Me.BUdsMayorA)
        Me.GrParametros.Controls.Add(Me.TUdsMayorA)
        Me.GrParametros.Controls.Add(Me.LUds)
        Me.GrParametros.Controls.Add(Me.BPesoMayorA)
        Me.GrParametros.Controls.Add(Me.TPesoMayorA)
        Me.GrParametros.Controls.Add(Me.LPeso)
        Me.GrParametros.Location = New System.Drawing.Point(77, 70)
        Me.GrParametros.Name = "GrParametros"
        Me.GrParametros.Size = New System.Drawing.Size(395, 62)
        Me.GrParametros.TabIndex = 8
        Me.GrParametros.TabStop = False
        '
        'BMarca
        '
        Me.BMarca.BackColor = System.Drawing.SystemColors.Control
        Me.BMarca.Cursor = System.Windows.Forms.Cursors.Default
        Me.BMarca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BMarca.Location = New System.Drawing.Point(317, 37)
        Me.BMarca.Name = "BMarca"
        Me.BMarca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BMarca.Size = New System.Drawing.Size(33, 20)
        Me.BMarca.TabIndex = 10
        Me.BMarca.TabStop = False
        Me.BMarca.Text = "..."
        Me.BMarca.UseVisualStyleBackColor = False
        '
        'TMarca
        '
        Me.TMarca.Location = New System.Drawing.Point(241, 37)
        Me.TMarca.Name = "TMarca"
        Me.TMarca.Size = New System.Drawing.Size(75, 20)
        Me.TMarca.TabIndex = 9
        Me.TMarca.TabStop = False
        '
        'LMarca
        '
        Me.LMarca.AutoSize = True
        Me.LMarca.Location = New System.Drawing.Point(195, 40)
        Me.LMarca.Name = "LMarca"
        Me.LMarca.Size = New System.Drawing.Size(37, 13)
        Me.LMarca.TabIndex = 8
        Me.LMarca.Text = "Marca"
        '
        'CoEstado
        '
        Me.CoEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstado.FormattingEnabled = True
        Me.CoEstado.Location = New System.Drawing.Point(241, 14)
        Me.CoEstado.Name = "CoEstado"
        Me.CoEstado.Size = New System.Drawing.Size(75, 21)
        Me.CoEstado.TabIndex = 7
        Me.CoEstado.TabStop = False
        '
        'LEstado
        '
        Me.LEstado.AutoSize = True
        Me.LEstado.Location = New System.Drawing.Point(195, 16)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.Size = New System.Drawing.Size(40, 13)
        Me.LEstado.TabIndex = 6
        Me.LEstado.Text = "Estado"
        '
        'BUdsMayorA
        '
        Me.BUdsMayorA.BackColor = System.Drawing.SystemColors.Control
        Me.BUdsMayorA.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUdsMayorA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUdsMayorA.Location = New System.Drawing.Point(135, 35)
        Me.BUdsMayorA.Name = "BUdsMayorA"
        Me.BUdsMayorA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUdsMayorA.Size = New System.Drawing.Size(33, 20)
        Me.BUdsMayorA.TabIndex = 5
        Me.BUdsMayorA.TabStop = False
        Me.BUdsMayorA.Text = "..."
        Me.BUdsMayorA.UseVisualStyleBackColor = False
        '
        'TUdsMayorA
        '
        Me.TUdsMayorA.Location = New System.Drawing.Point(73, 35)
        Me.TUdsMayorA.Name = "TUdsMayorA"
        Me.TUdsMayorA.Size = New System.Drawing.Size(60, 20)
        Me.TUdsMayorA.TabIndex = 4
        Me.TUdsMayorA.TabStop = False
        '
        'LUds
        '
        Me.LUds.AutoSize = True
        Me.LUds.Location = New System.Drawing.Point(9, 38)
        Me.LUds.Name = "LUds"
        Me.LUds.Size = New System.Drawing.Size(41, 13)
        Me.LUds.TabIndex = 3
        Me.LUds.Text = "Uds >="
        '
        'BPesoMayorA
        '
        Me.BPesoMayorA.BackColor = System.Drawing.SystemColors.Control
        Me.BPesoMayorA.Cursor = System.Windows.Forms.Cursors.Default
        Me.BPesoMayorA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BPesoMayorA.Location = New System.Drawing.Point(135, 13)
        Me.BPesoMayorA.Name = "BPesoMayorA"
        Me.BPesoMayorA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BPesoMayorA.Size = New System.Drawing.Size(33, 20)
        Me.BPesoMayorA.TabIndex = 2
        Me.BPesoMayorA.TabStop = False
        Me.BPesoMayorA.Text = "..."
        Me.BPesoMayorA.UseVisualStyleBackColor = False
        '
        'TPesoMayorA
        '
        Me.TPesoMayorA.Location = New System.Drawing.Point(73, 13)
        Me.TPesoMayorA.Name = "TPesoMayorA"
        Me.TPesoMayorA.Size = New System.Drawing.Size(60, 20)
        Me.TPesoMayorA.TabIndex = 1
        Me.TPesoMayorA.TabStop = False
        '
        'LPeso
        '
        Me.LPeso.AutoSize = True
        Me.LPeso.Location = New System.Drawing.Point(9, 16)
        Me.LPeso.Name = "LPeso"
        Me.LPeso.Size = New System.Drawing.Size(46, 13)
        Me.LPeso.TabIndex = 0
        Me.LPeso.Text = "Peso >="
        '
        'LArticulo
        '
        Me.LArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.LArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LArticulo.Location = New System.Drawing.Point(200, 44)
        Me.LArticulo.Name = "LArticulo"
        Me.LArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArticulo.Size = New System.Drawing.Size(272, 20)
        Me.LArticulo.TabIndex = 7
        '
        'BArticulo
        '
        Me.BArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulo.Location = New System.Drawing.Point(165, 44)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulo.Size = New System.Drawing.Size(33, 20)
        Me.BArticulo.TabIndex = 6
        Me.BArticulo.TabStop = False
        Me.BArticulo.Text = "..."
        Me.BArticulo.UseVisualStyleBackColor = False
        '
        'TArticulo
        '
        Me.TArticulo.Location = New System.Drawing.Point(77, 44)
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.Size = New System.Drawing.Size(88, 20)
        Me.TArticulo.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Artículo"
        '
        'LTarifa
        '
        Me.LTarifa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.LTarifa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTarifa.Location = New System.Drawing.Point(200, 22)
        Me.LTarifa.Name = "LTarifa"
        Me.LTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTarifa.Size = New System.Drawing.Size(193, 20)
        Me.LTarifa.TabIndex = 3
        '
        'BTarifa
        '
        Me.BTarifa.BackColor = System.Drawing.SystemColors.Control
        Me.BTarifa.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarifa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarifa.Location = New System.Drawing.Point(165, 22)
        Me.BTarifa.Name = "BTarifa"
        Me.BTarifa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarifa.Size = New System.Drawing.Size(33, 20)
        Me.BTarifa.TabIndex = 2
        Me.BTarifa.TabStop = False
        Me.BTarifa.Text = "..."
        Me.BTarifa.UseVisualStyleBackColor = False
        '
        'TTarifa
        '
        Me.TTarifa.Location = New System.Drawing.Point(77, 22)
        Me.TTarifa.Name = "TTarifa"
        Me.TTarifa.Size = New System.Drawing.Size(88, 20)
        Me.TTarifa.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tarifa"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LCampo, Me.LInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 314)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(502, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LCampo
        '
        Me.LCampo.Name = "LCampo"
        Me.LCampo.Size = New System.Drawing.Size(13, 17)
        Me.LCampo.Text = ".."
        '
        'LInfo
        '
        Me.LInfo.ForeColor = System.Drawing.Color.Red
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(28, 17)
        Me.LInfo.Text = "Info"
        '
        'TContrato
        '
        Me.TContrato.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TContrato.Enabled = False
        Me.TContrato.Location = New System.Drawing.Point(399, 22)
        Me.TContrato.Name = "TContrato"
        Me.TContrato.Size = New System.Drawing.Size(73, 20)
        Me.TContrato.TabIndex = 16
        '
        'FTarifasNuevaLinea
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 336)
        Me.ControlBox = False
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GrDatos)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "FTarifasNuevaLinea"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Nueva línea de tarifa"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.GrDatos.ResumeLayout(False)
        Me.GrDatos.PerformLayout()
        Me.GrFechas.ResumeLayout(False)
        Me.GrFechas.PerformLayout()
        Me.GrParametros.ResumeLayout(False)
        Me.GrParametros.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TSB_Aceptar As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSB_Cancelar As System.Windows.Forms.ToolStripButton
    Friend WithEvents GrDatos As System.Windows.Forms.GroupBox
    Friend WithEvents TTarifa As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LTarifa As System.Windows.Forms.Label
    Public WithEvents BTarifa As System.Windows.Forms.Button
    Public WithEvents LArticulo As System.Windows.Forms.Label
    Public WithEvents BArticulo As System.Windows.Forms.Button
    Friend WithEvents TArticulo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GrParametros As System.Windows.Forms.GroupBox
    Friend WithEvents LEstado As System.Windows.Forms.Label
    Public WithEvents BUdsMayorA As System.Windows.Forms.Button
    Friend WithEvents TUdsMayorA As System.Windows.Forms.TextBox
    Friend WithEvents LUds As System.Windows.Forms.Label
    Public WithEvents BPesoMayorA As System.Windows.Forms.Button
    Friend WithEvents TPesoMayorA As System.Windows.Forms.TextBox
    Friend WithEvents LPeso As System.Windows.Forms.Label
    Public WithEvents BPrecio As System.Windows.Forms.Button
    Friend WithEvents TPrecio As System.Windows.Forms.TextBox
    Friend WithEvents LPrecio As System.Windows.Forms.Label
    Friend WithEvents GrFechas As System.Windows.Forms.GroupBox
    Public WithEvents BFechaBaja As System.Windows.Forms.Button
    Friend WithEvents TFechaBaja As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents BFechaAlta As System.Windows.Forms.Button
    Friend WithEvents TFechaAlta As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ChOferta As System.Windows.Forms.CheckBox
    Friend WithEvents CoEstado As System.Windows.Forms.ComboBox
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents LInfo As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents BMarca As System.Windows.Forms.Button
    Friend WithEvents TMarca As System.Windows.Forms.TextBox
    Friend WithEvents LMarca As System.Windows.Forms.Label
    Friend WithEvents TObservacion As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents LCampo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TContrato As TextBox
End Class
End Namespace
