Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMatanzaPorcinoTipoCompra
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatanzaPorcinoTipoCompra))
        Me.GrTipoCompra = New System.Windows.Forms.GroupBox()
        Me.OTipo_1 = New System.Windows.Forms.RadioButton()
        Me.OTipo_0 = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TPDto = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.ChTransporte = New System.Windows.Forms.CheckBox()
        Me.TDivisa = New System.Windows.Forms.TextBox()
        Me.BDivisa = New System.Windows.Forms.Button()
        Me.FrTransporte = New System.Windows.Forms.GroupBox()
        Me.BTTE = New System.Windows.Forms.Button()
        Me.TBaseTte = New System.Windows.Forms.TextBox()
        Me.TTTE = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LTTE = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.FrPreciosReferencia = New System.Windows.Forms.GroupBox()
        Me.LPrecioCanal = New System.Windows.Forms.Label()
        Me.LPrecioVivo = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TIncrCanal = New System.Windows.Forms.TextBox()
        Me.TIncrVivo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TPrecioCanal = New System.Windows.Forms.TextBox()
        Me.TPrecioVivo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.FrVivo = New System.Windows.Forms.GroupBox()
        Me.TPrecio = New System.Windows.Forms.TextBox()
        Me.TConcepto = New System.Windows.Forms.TextBox()
        Me.TNeto = New System.Windows.Forms.TextBox()
        Me.TUds = New System.Windows.Forms.TextBox()
        Me.ChDto = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BCancelar = New System.Windows.Forms.Button()
        Me.BAceptar = New System.Windows.Forms.Button()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GrTipoCompra.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FrTransporte.SuspendLayout()
        Me.FrPreciosReferencia.SuspendLayout()
        Me.FrVivo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrTipoCompra
        '
        Me.GrTipoCompra.Controls.Add(Me.OTipo_1)
        Me.GrTipoCompra.Controls.Add(Me.OTipo_0)
        Me.GrTipoCompra.Location = New System.Drawing.Point(12, 12)
        Me.GrTipoCompra.Name = "GrTipoCompra"
        Me.GrTipoCompra.Size = New System.Drawing.Size(176, 75)
        Me.GrTipoCompra.TabIndex = 29
        Me.GrTipoCompra.TabStop = False
        '
        'OTipo_1
        '
        Me.OTipo_1.AutoSize = True
        Me.OTipo_1.BackColor = System.Drawing.SystemColors.Control
        Me.OTipo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipo_1.Location = New System.Drawing.Point(11, 46)
        Me.OTipo_1.Name = "OTipo_1"
        Me.OTipo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipo_1.Size = New System.Drawing.Size(117, 17)
        Me.OTipo_1.TabIndex = 2
        Me.OTipo_1.TabStop = True
        Me.OTipo_1.Text = "COMPRA EN VIVO"
        Me.OTipo_1.UseVisualStyleBackColor = False
        '
        'OTipo_0
        '
        Me.OTipo_0.AutoSize = True
        Me.OTipo_0.BackColor = System.Drawing.SystemColors.Control
        Me.OTipo_0.Checked = True
        Me.OTipo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OTipo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OTipo_0.Location = New System.Drawing.Point(12, 19)
        Me.OTipo_0.Name = "OTipo_0"
        Me.OTipo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OTipo_0.Size = New System.Drawing.Size(141, 17)
        Me.OTipo_0.TabIndex = 1
        Me.OTipo_0.TabStop = True
        Me.OTipo_0.Text = "COMPRA DE CANALES"
        Me.OTipo_0.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TPDto)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(12, 317)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(406, 49)
        Me.Frame1.TabIndex = 32
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Descuento liquidación"
        '
        'TPDto
        '
        Me.TPDto.AcceptsReturn = True
        Me.TPDto.BackColor = System.Drawing.SystemColors.Window
        Me.TPDto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPDto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPDto.Location = New System.Drawing.Point(120, 16)
        Me.TPDto.MaxLength = 0
        Me.TPDto.Name = "TPDto"
        Me.TPDto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPDto.Size = New System.Drawing.Size(73, 20)
        Me.TPDto.TabIndex = 33
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(197, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "%"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(111, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "Porcentaje descuento"
        '
        'ChTransporte
        '
        Me.ChTransporte.AutoSize = True
        Me.ChTransporte.BackColor = System.Drawing.SystemColors.Control
        Me.ChTransporte.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChTransporte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChTransporte.Location = New System.Drawing.Point(12, 215)
        Me.ChTransporte.Name = "ChTransporte"
        Me.ChTransporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChTransporte.Size = New System.Drawing.Size(167, 17)
        Me.ChTransporte.TabIndex = 20
        Me.ChTransporte.Text = "Realizar liquidación transporte"
        Me.ChTransporte.UseVisualStyleBackColor = False
        '
        'TDivisa
        '
        Me.TDivisa.AcceptsReturn = True
        Me.TDivisa.BackColor = System.Drawing.SystemColors.Window
        Me.TDivisa.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDivisa.Enabled = False
        Me.TDivisa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDivisa.Location = New System.Drawing.Point(248, 212)
        Me.TDivisa.MaxLength = 0
        Me.TDivisa.Name = "TDivisa"
        Me.TDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDivisa.Size = New System.Drawing.Size(45, 20)
        Me.TDivisa.TabIndex = 18
        '
        'BDivisa
        '
        Me.BDivisa.BackColor = System.Drawing.SystemColors.Control
        Me.BDivisa.Cursor = System.Windows.Forms.Cursors.Default
        Me.BDivisa.Enabled = False
        Me.BDivisa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BDivisa.Location = New System.Drawing.Point(295, 212)
        Me.BDivisa.Name = "BDivisa"
        Me.BDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BDivisa.Size = New System.Drawing.Size(29, 21)
        Me.BDivisa.TabIndex = 17
        Me.BDivisa.Text = "..."
        Me.BDivisa.UseVisualStyleBackColor = False
        '
        'FrTransporte
        '
        Me.FrTransporte.BackColor = System.Drawing.SystemColors.Control
        Me.FrTransporte.Controls.Add(Me.BTTE)
        Me.FrTransporte.Controls.Add(Me.TBaseTte)
        Me.FrTransporte.Controls.Add(Me.TTTE)
        Me.FrTransporte.Controls.Add(Me.Label7)
        Me.FrTransporte.Controls.Add(Me.LTTE)
        Me.FrTransporte.Controls.Add(Me.Label8)
        Me.FrTransporte.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrTransporte.Location = New System.Drawing.Point(12, 238)
        Me.FrTransporte.Name = "FrTransporte"
        Me.FrTransporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTransporte.Size = New System.Drawing.Size(406, 73)
        Me.FrTransporte.TabIndex = 16
        Me.FrTransporte.TabStop = False
        Me.FrTransporte.Text = "Transporte"
        Me.FrTransporte.Visible = False
        '
        'BTTE
        '
        Me.BTTE.BackColor = System.Drawing.SystemColors.Control
        Me.BTTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTTE.Location = New System.Drawing.Point(166, 17)
        Me.BTTE.Name = "BTTE"
        Me.BTTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTTE.Size = New System.Drawing.Size(25, 19)
        Me.BTTE.TabIndex = 21
        Me.BTTE.Text = "..."
        Me.BTTE.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BTTE.UseVisualStyleBackColor = False
        '
        'TBaseTte
        '
        Me.TBaseTte.AcceptsReturn = True
        Me.TBaseTte.BackColor = System.Drawing.SystemColors.Window
        Me.TBaseTte.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TBaseTte.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TBaseTte.Location = New System.Drawing.Point(91, 43)
        Me.TBaseTte.MaxLength = 0
        Me.TBaseTte.Name = "TBaseTte"
        Me.TBaseTte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TBaseTte.Size = New System.Drawing.Size(97, 20)
        Me.TBaseTte.TabIndex = 25
        '
        'TTTE
        '
        Me.TTTE.AcceptsReturn = True
        Me.TTTE.BackColor = System.Drawing.SystemColors.Window
        Me.TTTE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTTE.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTTE.Location = New System.Drawing.Point(91, 17)
        Me.TTTE.MaxLength = 0
        Me.TTTE.Name = "TTTE"
        Me.TTTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTTE.Size = New System.Drawing.Size(73, 20)
        Me.TTTE.TabIndex = 22
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(4, 46)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(81, 17)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Base imponible"
        '
        'LTTE
        '
        Me.LTTE.BackColor = System.Drawing.SystemColors.Control
        Me.LTTE.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTTE.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTTE.Location = New System.Drawing.Point(197, 16)
        Me.LTTE.Name = "LTTE"
        Me.LTTE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTTE.Size = New System.Drawing.Size(200, 25)
        Me.LTTE.TabIndex = 24
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(4, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(81, 17)
        Me.Label8.TabIndex = 23
        Me.Label8.Text = "Transportista"
        '
        'FrPreciosReferencia
        '
        Me.FrPreciosReferencia.BackColor = System.Drawing.SystemColors.Control
        Me.FrPreciosReferencia.Controls.Add(Me.LPrecioCanal)
        Me.FrPreciosReferencia.Controls.Add(Me.LPrecioVivo)
        Me.FrPreciosReferencia.Controls.Add(Me.Label15)
        Me.FrPreciosReferencia.Controls.Add(Me.Label14)
        Me.FrPreciosReferencia.Controls.Add(Me.TIncrCanal)
        Me.FrPreciosReferencia.Controls.Add(Me.TIncrVivo)
        Me.FrPreciosReferencia.Controls.Add(Me.Label6)
        Me.FrPreciosReferencia.Controls.Add(Me.TPrecioCanal)
        Me.FrPreciosReferencia.Controls.Add(Me.TPrecioVivo)
        Me.FrPreciosReferencia.Controls.Add(Me.Label10)
        Me.FrPreciosReferencia.Controls.Add(Me.Label9)
        Me.FrPreciosReferencia.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrPreciosReferencia.Location = New System.Drawing.Point(12, 93)
        Me.FrPreciosReferencia.Name = "FrPreciosReferencia"
        Me.FrPreciosReferencia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrPreciosReferencia.Size = New System.Drawing.Size(298, 90)
        Me.FrPreciosReferencia.TabIndex = 30
        Me.FrPreciosReferencia.TabStop = False
        Me.FrPreciosReferencia.Text = "PRECIOS"
        '
        'LPrecioCanal
        '
        Me.LPrecioCanal.BackColor = System.Drawing.SystemColors.Control
        Me.LPrecioCanal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LPrecioCanal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPrecioCanal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPrecioCanal.Location = New System.Drawing.Point(191, 61)
        Me.LPrecioCanal.Name = "LPrecioCanal"
        Me.LPrecioCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPrecioCanal.Size = New System.Drawing.Size(90, 21)
        Me.LPrecioCanal.TabIndex = 38
        Me.LPrecioCanal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LPrecioVivo
        '
        Me.LPrecioVivo.BackColor = System.Drawing.SystemColors.Control
        Me.LPrecioVivo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LPrecioVivo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPrecioVivo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPrecioVivo.Location = New System.Drawing.Point(191, 38)
        Me.LPrecioVivo.Name = "LPrecioVivo"
        Me.LPrecioVivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPrecioVivo.Size = New System.Drawing.Size(90, 21)
        Me.LPrecioVivo.TabIndex = 37
        Me.LPrecioVivo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(194, 23)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(37, 13)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Precio"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(117, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(60, 13)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Incremento"
        '
        'TIncrCanal
        '
        Me.TIncrCanal.AcceptsReturn = True
        Me.TIncrCanal.BackColor = System.Drawing.SystemColors.Window
        Me.TIncrCanal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIncrCanal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIncrCanal.Location = New System.Drawing.Point(120, 61)
        Me.TIncrCanal.MaxLength = 0
        Me.TIncrCanal.Name = "TIncrCanal"
        Me.TIncrCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIncrCanal.Size = New System.Drawing.Size(65, 20)
        Me.TIncrCanal.TabIndex = 34
        '
        'TIncrVivo
        '
        Me.TIncrVivo.AcceptsReturn = True
        Me.TIncrVivo.BackColor = System.Drawing.SystemColors.Window
        Me.TIncrVivo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TIncrVivo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TIncrVivo.Location = New System.Drawing.Point(120, 39)
        Me.TIncrVivo.MaxLength = 0
        Me.TIncrVivo.Name = "TIncrVivo"
        Me.TIncrVivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TIncrVivo.Size = New System.Drawing.Size(65, 20)
        Me.TIncrVivo.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(51, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "Precio ref."
        '
        'TPrecioCanal
        '
        Me.TPrecioCanal.AcceptsReturn = True
        Me.TPrecioCanal.BackColor = System.Drawing.SystemColors.Window
        Me.TPrecioCanal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPrecioCanal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPrecioCanal.Location = New System.Drawing.Point(54, 61)
        Me.TPrecioCanal.MaxLength = 0
        Me.TPrecioCanal.Name = "TPrecioCanal"
        Me.TPrecioCanal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPrecioCanal.Size = New System.Drawing.Size(65, 20)
        Me.TPrecioCanal.TabIndex = 30
        '
        'TPrecioVivo
        '
        Me.TPrecioVivo.AcceptsReturn = True
        Me.TPrecioVivo.BackColor = System.Drawing.SystemColors.Window
        Me.TPrecioVivo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPrecioVivo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPrecioVivo.Location = New System.Drawing.Point(54, 39)
        Me.TPrecioVivo.MaxLength = 0
        Me.TPrecioVivo.Name = "TPrecioVivo"
        Me.TPrecioVivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPrecioVivo.Size = New System.Drawing.Size(65, 20)
        Me.TPrecioVivo.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(4, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Canal"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(6, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(28, 13)
        Me.Label9.TabIndex = 29
        Me.Label9.Text = "Vivo"
        '
        'FrVivo
        '
        Me.FrVivo.BackColor = System.Drawing.SystemColors.Control
        Me.FrVivo.Controls.Add(Me.TPrecio)
        Me.FrVivo.Controls.Add(Me.TConcepto)
        Me.FrVivo.Controls.Add(Me.TNeto)
        Me.FrVivo.Controls.Add(Me.TUds)
        Me.FrVivo.Controls.Add(Me.ChDto)
        Me.FrVivo.Controls.Add(Me.Label5)
        Me.FrVivo.Controls.Add(Me.Label4)
        Me.FrVivo.Controls.Add(Me.Label3)
        Me.FrVivo.Controls.Add(Me.Label2)
        Me.FrVivo.Controls.Add(Me.Label1)
        Me.FrVivo.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrVivo.Location = New System.Drawing.Point(316, 12)
        Me.FrVivo.Name = "FrVivo"
        Me.FrVivo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrVivo.Size = New System.Drawing.Size(224, 171)
        Me.FrVivo.TabIndex = 31
        Me.FrVivo.TabStop = False
        Me.FrVivo.Text = "Compra en vivo"
        Me.FrVivo.Visible = False
        '
        'TPrecio
        '
        Me.TPrecio.AcceptsReturn = True
        Me.TPrecio.BackColor = System.Drawing.SystemColors.Window
        Me.TPrecio.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPrecio.Enabled = False
        Me.TPrecio.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPrecio.Location = New System.Drawing.Point(96, 83)
        Me.TPrecio.MaxLength = 0
        Me.TPrecio.Name = "TPrecio"
        Me.TPrecio.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPrecio.Size = New System.Drawing.Size(93, 20)
        Me.TPrecio.TabIndex = 14
        '
        'TConcepto
        '
        Me.TConcepto.AcceptsReturn = True
        Me.TConcepto.BackColor = System.Drawing.SystemColors.Window
        Me.TConcepto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TConcepto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TConcepto.Location = New System.Drawing.Point(96, 62)
        Me.TConcepto.MaxLength = 0
        Me.TConcepto.Name = "TConcepto"
        Me.TConcepto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TConcepto.Size = New System.Drawing.Size(93, 20)
        Me.TConcepto.TabIndex = 12
        Me.TConcepto.Text = "CERDOS VIVOS"
        '
        'TNeto
        '
        Me.TNeto.AcceptsReturn = True
        Me.TNeto.BackColor = System.Drawing.SystemColors.Window
        Me.TNeto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNeto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNeto.Location = New System.Drawing.Point(96, 41)
        Me.TNeto.MaxLength = 0
        Me.TNeto.Name = "TNeto"
        Me.TNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNeto.Size = New System.Drawing.Size(93, 20)
        Me.TNeto.TabIndex = 10
        '
        'TUds
        '
        Me.TUds.AcceptsReturn = True
        Me.TUds.BackColor = System.Drawing.SystemColors.Window
        Me.TUds.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUds.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUds.Location = New System.Drawing.Point(96, 20)
        Me.TUds.MaxLength = 0
        Me.TUds.Name = "TUds"
        Me.TUds.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUds.Size = New System.Drawing.Size(93, 20)
        Me.TUds.TabIndex = 8
        '
        'ChDto
        '
        Me.ChDto.AutoSize = True
        Me.ChDto.BackColor = System.Drawing.SystemColors.Control
        Me.ChDto.Checked = True
        Me.ChDto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChDto.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChDto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChDto.Location = New System.Drawing.Point(54, 119)
        Me.ChDto.Name = "ChDto"
        Me.ChDto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChDto.Size = New System.Drawing.Size(135, 17)
        Me.ChDto.TabIndex = 5
        Me.ChDto.Text = "Aplicar DESCUENTOS"
        Me.ChDto.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(192, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(19, 13)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "kg"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(12, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(37, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Precio"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(12, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(53, 13)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Concepto"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(68, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Neto en vivo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(12, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Unidades"
        '
        'BCancelar
        '
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelar.Location = New System.Drawing.Point(283, 388)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(81, 37)
        Me.BCancelar.TabIndex = 33
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BAceptar.Location = New System.Drawing.Point(162, 388)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(81, 37)
        Me.BAceptar.TabIndex = 32
        Me.BAceptar.Text = "&Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(206, 215)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(36, 13)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Divisa"
        '
        'FMatanzaPorcinoTipoCompra
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(552, 437)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.ChTransporte)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.FrTransporte)
        Me.Controls.Add(Me.TDivisa)
        Me.Controls.Add(Me.BDivisa)
        Me.Controls.Add(Me.FrVivo)
        Me.Controls.Add(Me.FrPreciosReferencia)
        Me.Controls.Add(Me.GrTipoCompra)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FMatanzaPorcinoTipoCompra"
        Me.Text = "Matanza de Porcino: Tipo de Compra"
        Me.GrTipoCompra.ResumeLayout(False)
        Me.GrTipoCompra.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrTransporte.ResumeLayout(False)
        Me.FrTransporte.PerformLayout()
        Me.FrPreciosReferencia.ResumeLayout(False)
        Me.FrPreciosReferencia.PerformLayout()
        Me.FrVivo.ResumeLayout(False)
        Me.FrVivo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents GrTipoCompra As System.Windows.Forms.GroupBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents TPDto As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents ChTransporte As System.Windows.Forms.CheckBox
    Public WithEvents TDivisa As System.Windows.Forms.TextBox
    Public WithEvents BDivisa As System.Windows.Forms.Button
    Public WithEvents FrTransporte As System.Windows.Forms.GroupBox
    Public WithEvents TBaseTte As System.Windows.Forms.TextBox
    Public WithEvents TTTE As System.Windows.Forms.TextBox
    Public WithEvents BTTE As System.Windows.Forms.Button
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents LTTE As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents OTipo_1 As System.Windows.Forms.RadioButton
    Public WithEvents OTipo_0 As System.Windows.Forms.RadioButton
    Public WithEvents FrPreciosReferencia As System.Windows.Forms.GroupBox
    Public WithEvents TPrecioCanal As System.Windows.Forms.TextBox
    Public WithEvents TPrecioVivo As System.Windows.Forms.TextBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents FrVivo As System.Windows.Forms.GroupBox
    Public WithEvents TPrecio As System.Windows.Forms.TextBox
    Public WithEvents TConcepto As System.Windows.Forms.TextBox
    Public WithEvents TNeto As System.Windows.Forms.TextBox
    Public WithEvents TUds As System.Windows.Forms.TextBox
    Public WithEvents ChDto As System.Windows.Forms.CheckBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents BCancelar As System.Windows.Forms.Button
    Public WithEvents BAceptar As System.Windows.Forms.Button
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents TIncrCanal As System.Windows.Forms.TextBox
    Public WithEvents TIncrVivo As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents LPrecioCanal As System.Windows.Forms.Label
    Public WithEvents LPrecioVivo As System.Windows.Forms.Label
End Class
End Namespace
