Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FFraLinea
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FFraLinea))
        Me.ChSoloSusArticulos = New System.Windows.Forms.CheckBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.StrPanel2 = New StrControles.StrPanel()
        Me.LDivisa = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LITotal = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LIBase = New System.Windows.Forms.Label()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.StrPanelCodigo = New StrControles.StrPanel()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.StrPanel1 = New StrControles.StrPanel()
        Me.LTipIva = New System.Windows.Forms.Label()
        Me.LCuentaContable = New System.Windows.Forms.Label()
        Me.TObserva = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LImporte = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TPrecio = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LRec = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LIva = New System.Windows.Forms.Label()
        Me.OUd_1 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.OUd_0 = New System.Windows.Forms.RadioButton()
        Me.TUd2 = New System.Windows.Forms.TextBox()
        Me.TUd1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TNombreArt = New System.Windows.Forms.TextBox()
        Me.TCodArt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BArticulos = New System.Windows.Forms.Button()
        Me.BGrabar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StrPanel2.SuspendLayout()
        Me.TabC.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.StrPanelCodigo.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.StrPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ChSoloSusArticulos
        '
        Me.ChSoloSusArticulos.AutoSize = True
        Me.ChSoloSusArticulos.Location = New System.Drawing.Point(12, 12)
        Me.ChSoloSusArticulos.Name = "ChSoloSusArticulos"
        Me.ChSoloSusArticulos.Size = New System.Drawing.Size(110, 17)
        Me.ChSoloSusArticulos.TabIndex = 0
        Me.ChSoloSusArticulos.TabStop = False
        Me.ChSoloSusArticulos.Text = "Sólo sus artículos"
        Me.ChSoloSusArticulos.UseVisualStyleBackColor = True
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCerrar.Location = New System.Drawing.Point(481, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(96, 28)
        Me.BCerrar.TabIndex = 3
        Me.BCerrar.Text = "F11 - &Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'StrPanel2
        '
        Me.StrPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanel2.BordeTexto = StrControles.StrPanel.StrBorderStyle.Ninguno
        Me.StrPanel2.CentrarTitulo = False
        Me.StrPanel2.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanel2.Controls.Add(Me.LDivisa)
        Me.StrPanel2.Controls.Add(Me.Label11)
        Me.StrPanel2.Controls.Add(Me.LITotal)
        Me.StrPanel2.Controls.Add(Me.Label10)
        Me.StrPanel2.Controls.Add(Me.LIBase)
        Me.StrPanel2.Grosor = 1.0!
        Me.StrPanel2.Location = New System.Drawing.Point(12, 321)
        Me.StrPanel2.MargenDerecha = 1.0!
        Me.StrPanel2.MargenInferior = 1.0!
        Me.StrPanel2.MargenIzquierda = 1.0!
        Me.StrPanel2.MargenSuperior = 5.0!
        Me.StrPanel2.Name = "StrPanel2"
        Me.StrPanel2.Radio = 10.0!
        Me.StrPanel2.RellenarFondo = True
        Me.StrPanel2.Size = New System.Drawing.Size(565, 64)
        Me.StrPanel2.TabIndex = 2
        Me.StrPanel2.Text = Nothing
        '
        'LDivisa
        '
        Me.LDivisa.BackColor = System.Drawing.SystemColors.Control
        Me.LDivisa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDivisa.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LDivisa.Location = New System.Drawing.Point(200, 40)
        Me.LDivisa.Name = "LDivisa"
        Me.LDivisa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDivisa.Size = New System.Drawing.Size(36, 16)
        Me.LDivisa.TabIndex = 2
        Me.LDivisa.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(116, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(88, 16)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Total factura"
        '
        'LITotal
        '
        Me.LITotal.BackColor = System.Drawing.SystemColors.Control
        Me.LITotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LITotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LITotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LITotal.Location = New System.Drawing.Point(240, 36)
        Me.LITotal.Name = "LITotal"
        Me.LITotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LITotal.Size = New System.Drawing.Size(145, 21)
        Me.LITotal.TabIndex = 4
        Me.LITotal.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(116, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(104, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Base imponible"
        '
        'LIBase
        '
        Me.LIBase.BackColor = System.Drawing.SystemColors.Control
        Me.LIBase.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LIBase.Location = New System.Drawing.Point(240, 12)
        Me.LIBase.Name = "LIBase"
        Me.LIBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIBase.Size = New System.Drawing.Size(145, 21)
        Me.LIBase.TabIndex = 3
        Me.LIBase.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabC
        '
        Me.TabC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabPage1)
        Me.TabC.Controls.Add(Me.TabPage2)
        Me.TabC.Location = New System.Drawing.Point(12, 52)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(565, 263)
        Me.TabC.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.StrPanelCodigo)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(557, 237)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "F1 - Escaneando código de barras"
        '
        'StrPanelCodigo
        '
        Me.StrPanelCodigo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanelCodigo.BordeTexto = StrControles.StrPanel.StrBorderStyle.Ninguno
        Me.StrPanelCodigo.CentrarTitulo = False
        Me.StrPanelCodigo.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanelCodigo.Controls.Add(Me.TId)
        Me.StrPanelCodigo.Controls.Add(Me.Label1)
        Me.StrPanelCodigo.Grosor = 1.0!
        Me.StrPanelCodigo.Location = New System.Drawing.Point(0, 0)
        Me.StrPanelCodigo.MargenDerecha = 1.0!
        Me.StrPanelCodigo.MargenInferior = 1.0!
        Me.StrPanelCodigo.MargenIzquierda = 1.0!
        Me.StrPanelCodigo.MargenSuperior = 5.0!
        Me.StrPanelCodigo.Name = "StrPanelCodigo"
        Me.StrPanelCodigo.Radio = 10.0!
        Me.StrPanelCodigo.RellenarFondo = True
        Me.StrPanelCodigo.Size = New System.Drawing.Size(557, 235)
        Me.StrPanelCodigo.TabIndex = 0
        Me.StrPanelCodigo.Text = Nothing
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.SystemColors.Window
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(152, 20)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(232, 20)
        Me.TId.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(32, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(132, 21)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "CODIGO DE BARRAS"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.StrPanel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(557, 237)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "F2 - Articulo/uds"
        '
        'StrPanel1
        '
        Me.StrPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanel1.BordeTexto = StrControles.StrPanel.StrBorderStyle.Ninguno
        Me.StrPanel1.CentrarTitulo = False
        Me.StrPanel1.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanel1.Controls.Add(Me.LTipIva)
        Me.StrPanel1.Controls.Add(Me.LCuentaContable)
        Me.StrPanel1.Controls.Add(Me.TObserva)
        Me.StrPanel1.Controls.Add(Me.Label8)
        Me.StrPanel1.Controls.Add(Me.LImporte)
        Me.StrPanel1.Controls.Add(Me.Label6)
        Me.StrPanel1.Controls.Add(Me.TPrecio)
        Me.StrPanel1.Controls.Add(Me.Label5)
        Me.StrPanel1.Controls.Add(Me.LRec)
        Me.StrPanel1.Controls.Add(Me.Label9)
        Me.StrPanel1.Controls.Add(Me.LIva)
        Me.StrPanel1.Controls.Add(Me.OUd_1)
        Me.StrPanel1.Controls.Add(Me.Label7)
        Me.StrPanel1.Controls.Add(Me.OUd_0)
        Me.StrPanel1.Controls.Add(Me.TUd2)
        Me.StrPanel1.Controls.Add(Me.TUd1)
        Me.StrPanel1.Controls.Add(Me.Label4)
        Me.StrPanel1.Controls.Add(Me.Label3)
        Me.StrPanel1.Controls.Add(Me.TNombreArt)
        Me.StrPanel1.Controls.Add(Me.TCodArt)
        Me.StrPanel1.Controls.Add(Me.Label2)
        Me.StrPanel1.Controls.Add(Me.BArticulos)
        Me.StrPanel1.Controls.Add(Me.BGrabar)
        Me.StrPanel1.Grosor = 1.0!
        Me.StrPanel1.Location = New System.Drawing.Point(0, 0)
        Me.StrPanel1.MargenDerecha = 1.0!
        Me.StrPanel1.MargenInferior = 1.0!
        Me.StrPanel1.MargenIzquierda = 1.0!
        Me.StrPanel1.MargenSuperior = 5.0!
        Me.StrPanel1.Name = "StrPanel1"
        Me.StrPanel1.Radio = 10.0!
        Me.StrPanel1.RellenarFondo = True
        Me.StrPanel1.Size = New System.Drawing.Size(557, 235)
        Me.StrPanel1.TabIndex = 0
        Me.StrPanel1.Text = Nothing
        '
        'LTipIva
        '
        Me.LTipIva.BackColor = System.Drawing.SystemColors.Control
        Me.LTipIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipIva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LTipIva.Location = New System.Drawing.Point(465, 40)
        Me.LTipIva.Name = "LTipIva"
        Me.LTipIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipIva.Size = New System.Drawing.Size(64, 20)
        Me.LTipIva.TabIndex = 22
        Me.LTipIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LCuentaContable
        '
        Me.LCuentaContable.BackColor = System.Drawing.SystemColors.Control
        Me.LCuentaContable.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCuentaContable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCuentaContable.Location = New System.Drawing.Point(394, 208)
        Me.LCuentaContable.Name = "LCuentaContable"
        Me.LCuentaContable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCuentaContable.Size = New System.Drawing.Size(146, 18)
        Me.LCuentaContable.TabIndex = 21
        '
        'TObserva
        '
        Me.TObserva.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TObserva.Location = New System.Drawing.Point(72, 112)
        Me.TObserva.Name = "TObserva"
        Me.TObserva.Size = New System.Drawing.Size(454, 20)
        Me.TObserva.TabIndex = 19
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(8, 116)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Observación"
        '
        'LImporte
        '
        Me.LImporte.BackColor = System.Drawing.SystemColors.Control
        Me.LImporte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LImporte.Cursor = System.Windows.Forms.Cursors.Default
        Me.LImporte.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LImporte.Location = New System.Drawing.Point(344, 88)
        Me.LImporte.Name = "LImporte"
        Me.LImporte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LImporte.Size = New System.Drawing.Size(96, 20)
        Me.LImporte.TabIndex = 17
        Me.LImporte.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(296, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Importe"
        '
        'TPrecio
        '
        Me.TPrecio.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TPrecio.Location = New System.Drawing.Point(116, 88)
        Me.TPrecio.Name = "TPrecio"
        Me.TPrecio.Size = New System.Drawing.Size(80, 20)
        Me.TPrecio.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(72, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(37, 13)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Precio"
        '
        'LRec
        '
        Me.LRec.BackColor = System.Drawing.SystemColors.Control
        Me.LRec.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LRec.Cursor = System.Windows.Forms.Cursors.Default
        Me.LRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LRec.Location = New System.Drawing.Point(412, 40)
        Me.LRec.Name = "LRec"
        Me.LRec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LRec.Size = New System.Drawing.Size(28, 20)
        Me.LRec.TabIndex = 13
        Me.LRec.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(377, 44)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "%REC"
        '
        'LIva
        '
        Me.LIva.BackColor = System.Drawing.SystemColors.Control
        Me.LIva.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LIva.Cursor = System.Windows.Forms.Cursors.Default
        Me.LIva.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LIva.Location = New System.Drawing.Point(346, 40)
        Me.LIva.Name = "LIva"
        Me.LIva.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LIva.Size = New System.Drawing.Size(28, 20)
        Me.LIva.TabIndex = 11
        Me.LIva.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'OUd_1
        '
        Me.OUd_1.AutoSize = True
        Me.OUd_1.BackColor = System.Drawing.SystemColors.Control
        Me.OUd_1.Checked = True
        Me.OUd_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.OUd_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OUd_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OUd_1.Location = New System.Drawing.Point(200, 61)
        Me.OUd_1.Name = "OUd_1"
        Me.OUd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OUd_1.Size = New System.Drawing.Size(80, 17)
        Me.OUd_1.TabIndex = 9
        Me.OUd_1.TabStop = True
        Me.OUd_1.Text = "Precio / KG"
        Me.OUd_1.UseVisualStyleBackColor = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(314, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(32, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "%IVA"
        '
        'OUd_0
        '
        Me.OUd_0.AutoSize = True
        Me.OUd_0.BackColor = System.Drawing.SystemColors.Control
        Me.OUd_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.OUd_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OUd_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OUd_0.Location = New System.Drawing.Point(200, 40)
        Me.OUd_0.Name = "OUd_0"
        Me.OUd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OUd_0.Size = New System.Drawing.Size(81, 17)
        Me.OUd_0.TabIndex = 6
        Me.OUd_0.Text = "Precio / UD"
        Me.OUd_0.UseVisualStyleBackColor = False
        '
        'TUd2
        '
        Me.TUd2.Location = New System.Drawing.Point(116, 61)
        Me.TUd2.Name = "TUd2"
        Me.TUd2.Size = New System.Drawing.Size(80, 20)
        Me.TUd2.TabIndex = 8
        '
        'TUd1
        '
        Me.TUd1.Location = New System.Drawing.Point(116, 40)
        Me.TUd1.Name = "TUd1"
        Me.TUd1.Size = New System.Drawing.Size(80, 20)
        Me.TUd1.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(72, 65)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(22, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "KG"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(72, 44)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(23, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "UD"
        '
        'TNombreArt
        '
        Me.TNombreArt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombreArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TNombreArt.Location = New System.Drawing.Point(203, 12)
        Me.TNombreArt.Name = "TNombreArt"
        Me.TNombreArt.Size = New System.Drawing.Size(326, 20)
        Me.TNombreArt.TabIndex = 3
        '
        'TCodArt
        '
        Me.TCodArt.Location = New System.Drawing.Point(72, 12)
        Me.TCodArt.Name = "TCodArt"
        Me.TCodArt.Size = New System.Drawing.Size(96, 20)
        Me.TCodArt.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(20, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Artículo"
        '
        'BArticulos
        '
        Me.BArticulos.BackColor = System.Drawing.SystemColors.Control
        Me.BArticulos.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticulos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticulos.Location = New System.Drawing.Point(169, 11)
        Me.BArticulos.Name = "BArticulos"
        Me.BArticulos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticulos.Size = New System.Drawing.Size(33, 21)
        Me.BArticulos.TabIndex = 2
        Me.BArticulos.Text = "..."
        Me.BArticulos.UseVisualStyleBackColor = False
        '
        'BGrabar
        '
        Me.BGrabar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BGrabar.Image = CType(resources.GetObject("BGrabar.Image"), System.Drawing.Image)
        Me.BGrabar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BGrabar.Location = New System.Drawing.Point(76, 140)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(140, 32)
        Me.BGrabar.TabIndex = 20
        Me.BGrabar.Text = "F10 - Grabar línea"
        Me.BGrabar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FFraLinea
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 397)
        Me.Controls.Add(Me.ChSoloSusArticulos)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.StrPanel2)
        Me.Controls.Add(Me.TabC)
        Me.KeyPreview = True
        Me.Name = "FFraLinea"
        Me.Text = "Línea de factura"
        Me.StrPanel2.ResumeLayout(False)
        Me.StrPanel2.PerformLayout()
        Me.TabC.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.StrPanelCodigo.ResumeLayout(False)
        Me.StrPanelCodigo.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.StrPanel1.ResumeLayout(False)
        Me.StrPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ChSoloSusArticulos As CheckBox
    Public WithEvents BCerrar As Button
    Friend WithEvents StrPanel2 As StrControles.StrPanel
    Public WithEvents LDivisa As Label
    Public WithEvents Label11 As Label
    Public WithEvents LITotal As Label
    Public WithEvents Label10 As Label
    Public WithEvents LIBase As Label
    Friend WithEvents TabC As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents StrPanelCodigo As StrControles.StrPanel
    Public WithEvents TId As TextBox
    Public WithEvents Label1 As Label
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents StrPanel1 As StrControles.StrPanel
    Friend WithEvents TObserva As TextBox
    Public WithEvents Label8 As Label
    Public WithEvents LImporte As Label
    Public WithEvents Label6 As Label
    Friend WithEvents TPrecio As TextBox
    Public WithEvents Label5 As Label
    Public WithEvents LRec As Label
    Public WithEvents Label9 As Label
    Public WithEvents LIva As Label
    Public WithEvents Label7 As Label
    Public WithEvents OUd_1 As RadioButton
    Public WithEvents OUd_0 As RadioButton
    Friend WithEvents TUd2 As TextBox
    Friend WithEvents TUd1 As TextBox
    Public WithEvents Label4 As Label
    Public WithEvents Label3 As Label
    Friend WithEvents TNombreArt As TextBox
    Friend WithEvents TCodArt As TextBox
    Public WithEvents Label2 As Label
    Public WithEvents BArticulos As Button
    Friend WithEvents BGrabar As Button
    Friend WithEvents ToolTip1 As ToolTip
    Public WithEvents LCuentaContable As Label
    Public WithEvents LTipIva As Label
End Class
End Namespace
