Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FRecepcionDesglose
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FRecepcionDesglose))
        Me.FrTrazabilidad = New System.Windows.Forms.GroupBox()
        Me.BFechaCaducidad = New System.Windows.Forms.Button()
        Me.TFechaCaducidad = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ChRegistrarLote2 = New System.Windows.Forms.CheckBox()
        Me.CoObsDesglose = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.CoDetalleDestino = New System.Windows.Forms.ComboBox()
        Me.LDetalleDestino = New System.Windows.Forms.Label()
        Me.TFechaMatanza = New System.Windows.Forms.TextBox()
        Me.BFechaMatanza = New System.Windows.Forms.Button()
        Me.BFechaEnvasado = New System.Windows.Forms.Button()
        Me.TFechaEnvasado = New System.Windows.Forms.TextBox()
        Me.TLote2 = New System.Windows.Forms.TextBox()
        Me.TNRSDespiece = New System.Windows.Forms.TextBox()
        Me.TNRSMatadero = New System.Windows.Forms.TextBox()
        Me.CoDespiezadoEn = New System.Windows.Forms.ComboBox()
        Me.CoSacrificadoEn = New System.Windows.Forms.ComboBox()
        Me.CoCriadoEn = New System.Windows.Forms.ComboBox()
        Me.CoNacidoEn = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TPedido = New System.Windows.Forms.TextBox()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.LArticulo_1 = New System.Windows.Forms.Label()
        Me.LPedido_1 = New System.Windows.Forms.Label()
        Me.LPedido_0 = New System.Windows.Forms.Label()
        Me.ImF_1 = New System.Windows.Forms.PictureBox()
        Me.ImF_2 = New System.Windows.Forms.PictureBox()
        Me.l_l_0 = New System.Windows.Forms.Label()
        Me.BRellenaLv = New System.Windows.Forms.Button()
        Me.LArticulo_0 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.StrPanelEti = New StrControles.StrPanel()
        Me.LKJ = New System.Windows.Forms.Label()
        Me.BVerEtiqueta = New System.Windows.Forms.Button()
        Me.LEtiqueta = New System.Windows.Forms.Label()
        Me.CoEtiquetadora = New System.Windows.Forms.ComboBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.CoEtiqueta = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TimerPeso = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TNRepeticiones = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.PanelInferior = New DevExpress.XtraEditors.PanelControl()
        Me.LProcesando = New System.Windows.Forms.Label()
        Me.SplitCVisor = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Visor1 = New CalriRia.StrVisor()
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.BGrabar = New DevExpress.XtraEditors.SimpleButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.FrTrazabilidad.SuspendLayout()
        CType(Me.ImF_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImF_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StrPanelEti.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelInferior.SuspendLayout()
        CType(Me.SplitCVisor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitCVisor.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrTrazabilidad
        '
        Me.FrTrazabilidad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrTrazabilidad.BackColor = System.Drawing.SystemColors.Control
        Me.FrTrazabilidad.Controls.Add(Me.BFechaCaducidad)
        Me.FrTrazabilidad.Controls.Add(Me.TFechaCaducidad)
        Me.FrTrazabilidad.Controls.Add(Me.Label16)
        Me.FrTrazabilidad.Controls.Add(Me.ChRegistrarLote2)
        Me.FrTrazabilidad.Controls.Add(Me.CoObsDesglose)
        Me.FrTrazabilidad.Controls.Add(Me.Label15)
        Me.FrTrazabilidad.Controls.Add(Me.LInfo)
        Me.FrTrazabilidad.Controls.Add(Me.CoDetalleDestino)
        Me.FrTrazabilidad.Controls.Add(Me.LDetalleDestino)
        Me.FrTrazabilidad.Controls.Add(Me.TFechaMatanza)
        Me.FrTrazabilidad.Controls.Add(Me.BFechaMatanza)
        Me.FrTrazabilidad.Controls.Add(Me.BFechaEnvasado)
        Me.FrTrazabilidad.Controls.Add(Me.TFechaEnvasado)
        Me.FrTrazabilidad.Controls.Add(Me.TLote2)
        Me.FrTrazabilidad.Controls.Add(Me.TNRSDespiece)
        Me.FrTrazabilidad.Controls.Add(Me.TNRSMatadero)
        Me.FrTrazabilidad.Controls.Add(Me.CoDespiezadoEn)
        Me.FrTrazabilidad.Controls.Add(Me.CoSacrificadoEn)
        Me.FrTrazabilidad.Controls.Add(Me.CoCriadoEn)
        Me.FrTrazabilidad.Controls.Add(Me.CoNacidoEn)
        Me.FrTrazabilidad.Controls.Add(Me.Label9)
        Me.FrTrazabilidad.Controls.Add(Me.Label8)
        Me.FrTrazabilidad.Controls.Add(Me.Label7)
        Me.FrTrazabilidad.Controls.Add(Me.Label6)
        Me.FrTrazabilidad.Controls.Add(Me.Label5)
        Me.FrTrazabilidad.Controls.Add(Me.Label4)
        Me.FrTrazabilidad.Controls.Add(Me.Label3)
        Me.FrTrazabilidad.Controls.Add(Me.Label2)
        Me.FrTrazabilidad.Controls.Add(Me.Label1)
        Me.FrTrazabilidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrTrazabilidad.Location = New System.Drawing.Point(39, 57)
        Me.FrTrazabilidad.Name = "FrTrazabilidad"
        Me.FrTrazabilidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrTrazabilidad.Size = New System.Drawing.Size(959, 121)
        Me.FrTrazabilidad.TabIndex = 4
        Me.FrTrazabilidad.TabStop = False
        '
        'BFechaCaducidad
        '
        Me.BFechaCaducidad.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaCaducidad.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaCaducidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaCaducidad.Location = New System.Drawing.Point(620, 87)
        Me.BFechaCaducidad.Name = "BFechaCaducidad"
        Me.BFechaCaducidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaCaducidad.Size = New System.Drawing.Size(33, 20)
        Me.BFechaCaducidad.TabIndex = 22
        Me.BFechaCaducidad.Text = "..."
        Me.BFechaCaducidad.UseVisualStyleBackColor = False
        '
        'TFechaCaducidad
        '
        Me.TFechaCaducidad.AcceptsReturn = True
        Me.TFechaCaducidad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TFechaCaducidad.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaCaducidad.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaCaducidad.Location = New System.Drawing.Point(520, 87)
        Me.TFechaCaducidad.MaxLength = 0
        Me.TFechaCaducidad.Name = "TFechaCaducidad"
        Me.TFechaCaducidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaCaducidad.Size = New System.Drawing.Size(98, 20)
        Me.TFechaCaducidad.TabIndex = 21
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(430, 90)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(90, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Fecha caducidad"
        '
        'ChRegistrarLote2
        '
        Me.ChRegistrarLote2.AutoSize = True
        Me.ChRegistrarLote2.Checked = True
        Me.ChRegistrarLote2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChRegistrarLote2.Location = New System.Drawing.Point(11, 83)
        Me.ChRegistrarLote2.Name = "ChRegistrarLote2"
        Me.ChRegistrarLote2.Size = New System.Drawing.Size(167, 17)
        Me.ChRegistrarLote2.TabIndex = 23
        Me.ChRegistrarLote2.Text = "Registrar lote2 en almacén KJ"
        Me.ChRegistrarLote2.UseVisualStyleBackColor = True
        Me.ChRegistrarLote2.Visible = False
        '
        'CoObsDesglose
        '
        Me.CoObsDesglose.CausesValidation = False
        Me.CoObsDesglose.Location = New System.Drawing.Point(284, 76)
        Me.CoObsDesglose.Name = "CoObsDesglose"
        Me.CoObsDesglose.Size = New System.Drawing.Size(133, 21)
        Me.CoObsDesglose.TabIndex = 26
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(199, 81)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 13)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "Observación"
        '
        'LInfo
        '
        Me.LInfo.AutoSize = True
        Me.LInfo.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfo.Location = New System.Drawing.Point(6, 102)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(15, 13)
        Me.LInfo.TabIndex = 24
        Me.LInfo.Text = ".."
        '
        'CoDetalleDestino
        '
        Me.CoDetalleDestino.CausesValidation = False
        Me.CoDetalleDestino.Location = New System.Drawing.Point(284, 98)
        Me.CoDetalleDestino.Name = "CoDetalleDestino"
        Me.CoDetalleDestino.Size = New System.Drawing.Size(133, 21)
        Me.CoDetalleDestino.TabIndex = 28
        '
        'LDetalleDestino
        '
        Me.LDetalleDestino.AutoSize = True
        Me.LDetalleDestino.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LDetalleDestino.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDetalleDestino.Location = New System.Drawing.Point(199, 103)
        Me.LDetalleDestino.Name = "LDetalleDestino"
        Me.LDetalleDestino.Size = New System.Drawing.Size(74, 13)
        Me.LDetalleDestino.TabIndex = 27
        Me.LDetalleDestino.Text = "UBICACION"
        '
        'TFechaMatanza
        '
        Me.TFechaMatanza.AcceptsReturn = True
        Me.TFechaMatanza.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaMatanza.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaMatanza.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaMatanza.Location = New System.Drawing.Point(284, 55)
        Me.TFechaMatanza.MaxLength = 0
        Me.TFechaMatanza.Name = "TFechaMatanza"
        Me.TFechaMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaMatanza.Size = New System.Drawing.Size(98, 20)
        Me.TFechaMatanza.TabIndex = 15
        '
        'BFechaMatanza
        '
        Me.BFechaMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaMatanza.Location = New System.Drawing.Point(384, 54)
        Me.BFechaMatanza.Name = "BFechaMatanza"
        Me.BFechaMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaMatanza.Size = New System.Drawing.Size(33, 20)
        Me.BFechaMatanza.TabIndex = 16
        Me.BFechaMatanza.Text = "..."
        Me.BFechaMatanza.UseVisualStyleBackColor = False
        '
        'BFechaEnvasado
        '
        Me.BFechaEnvasado.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaEnvasado.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaEnvasado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaEnvasado.Location = New System.Drawing.Point(620, 55)
        Me.BFechaEnvasado.Name = "BFechaEnvasado"
        Me.BFechaEnvasado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaEnvasado.Size = New System.Drawing.Size(33, 20)
        Me.BFechaEnvasado.TabIndex = 19
        Me.BFechaEnvasado.Text = "..."
        Me.BFechaEnvasado.UseVisualStyleBackColor = False
        '
        'TFechaEnvasado
        '
        Me.TFechaEnvasado.AcceptsReturn = True
        Me.TFechaEnvasado.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaEnvasado.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaEnvasado.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaEnvasado.Location = New System.Drawing.Point(520, 55)
        Me.TFechaEnvasado.MaxLength = 0
        Me.TFechaEnvasado.Name = "TFechaEnvasado"
        Me.TFechaEnvasado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaEnvasado.Size = New System.Drawing.Size(98, 20)
        Me.TFechaEnvasado.TabIndex = 18
        '
        'TLote2
        '
        Me.TLote2.AcceptsReturn = True
        Me.TLote2.BackColor = System.Drawing.SystemColors.Window
        Me.TLote2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote2.Location = New System.Drawing.Point(60, 56)
        Me.TLote2.MaxLength = 0
        Me.TLote2.Name = "TLote2"
        Me.TLote2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote2.Size = New System.Drawing.Size(133, 20)
        Me.TLote2.TabIndex = 13
        '
        'TNRSDespiece
        '
        Me.TNRSDespiece.AcceptsReturn = True
        Me.TNRSDespiece.BackColor = System.Drawing.SystemColors.Window
        Me.TNRSDespiece.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNRSDespiece.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNRSDespiece.Location = New System.Drawing.Point(520, 34)
        Me.TNRSDespiece.MaxLength = 0
        Me.TNRSDespiece.Name = "TNRSDespiece"
        Me.TNRSDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNRSDespiece.Size = New System.Drawing.Size(133, 20)
        Me.TNRSDespiece.TabIndex = 11
        '
        'TNRSMatadero
        '
        Me.TNRSMatadero.AcceptsReturn = True
        Me.TNRSMatadero.BackColor = System.Drawing.SystemColors.Window
        Me.TNRSMatadero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNRSMatadero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNRSMatadero.Location = New System.Drawing.Point(284, 34)
        Me.TNRSMatadero.MaxLength = 0
        Me.TNRSMatadero.Name = "TNRSMatadero"
        Me.TNRSMatadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNRSMatadero.Size = New System.Drawing.Size(133, 20)
        Me.TNRSMatadero.TabIndex = 9
        '
        'CoDespiezadoEn
        '
        Me.CoDespiezadoEn.BackColor = System.Drawing.SystemColors.Window
        Me.CoDespiezadoEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoDespiezadoEn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoDespiezadoEn.Location = New System.Drawing.Point(520, 12)
        Me.CoDespiezadoEn.Name = "CoDespiezadoEn"
        Me.CoDespiezadoEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoDespiezadoEn.Size = New System.Drawing.Size(133, 21)
        Me.CoDespiezadoEn.TabIndex = 5
        '
        'CoSacrificadoEn
        '
        Me.CoSacrificadoEn.BackColor = System.Drawing.SystemColors.Window
        Me.CoSacrificadoEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoSacrificadoEn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoSacrificadoEn.Location = New System.Drawing.Point(284, 12)
        Me.CoSacrificadoEn.Name = "CoSacrificadoEn"
        Me.CoSacrificadoEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoSacrificadoEn.Size = New System.Drawing.Size(133, 21)
        Me.CoSacrificadoEn.TabIndex = 3
        '
        'CoCriadoEn
        '
        Me.CoCriadoEn.BackColor = System.Drawing.SystemColors.Window
        Me.CoCriadoEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoCriadoEn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoCriadoEn.Location = New System.Drawing.Point(60, 34)
        Me.CoCriadoEn.Name = "CoCriadoEn"
        Me.CoCriadoEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoCriadoEn.Size = New System.Drawing.Size(133, 21)
        Me.CoCriadoEn.TabIndex = 7
        '
        'CoNacidoEn
        '
        Me.CoNacidoEn.BackColor = System.Drawing.SystemColors.Window
        Me.CoNacidoEn.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoNacidoEn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoNacidoEn.Location = New System.Drawing.Point(60, 12)
        Me.CoNacidoEn.Name = "CoNacidoEn"
        Me.CoNacidoEn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoNacidoEn.Size = New System.Drawing.Size(133, 21)
        Me.CoNacidoEn.TabIndex = 1
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(199, 58)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(81, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Fecha sacrificio"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(430, 58)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(87, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Fecha envasado"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(37, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Lote 2"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(430, 37)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "NRS Sala Desp."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(200, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(78, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "NRS Matadero"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(430, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(63, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Despiezado"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(200, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Sacrificado"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(6, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Criado"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nacido"
        '
        'TPedido
        '
        Me.TPedido.AcceptsReturn = True
        Me.TPedido.BackColor = System.Drawing.SystemColors.Window
        Me.TPedido.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPedido.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPedido.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPedido.Location = New System.Drawing.Point(164, 24)
        Me.TPedido.MaxLength = 0
        Me.TPedido.Name = "TPedido"
        Me.TPedido.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPedido.Size = New System.Drawing.Size(97, 23)
        Me.TPedido.TabIndex = 1
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(853, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(145, 40)
        Me.BCerrar.TabIndex = 8
        Me.BCerrar.Text = "&Cerrar  (F12)"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BackColor = System.Drawing.SystemColors.Window
        Me.LV.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(39, 182)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(959, 135)
        Me.LV.TabIndex = 5
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'LArticulo_1
        '
        Me.LArticulo_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LArticulo_1.BackColor = System.Drawing.Color.Yellow
        Me.LArticulo_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArticulo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArticulo_1.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LArticulo_1.ForeColor = System.Drawing.Color.Black
        Me.LArticulo_1.Location = New System.Drawing.Point(174, 320)
        Me.LArticulo_1.Name = "LArticulo_1"
        Me.LArticulo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArticulo_1.Size = New System.Drawing.Size(580, 45)
        Me.LArticulo_1.TabIndex = 60
        '
        'LPedido_1
        '
        Me.LPedido_1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPedido_1.BackColor = System.Drawing.SystemColors.Control
        Me.LPedido_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPedido_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPedido_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LPedido_1.Location = New System.Drawing.Point(267, 35)
        Me.LPedido_1.Name = "LPedido_1"
        Me.LPedido_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPedido_1.Size = New System.Drawing.Size(570, 21)
        Me.LPedido_1.TabIndex = 3
        '
        'LPedido_0
        '
        Me.LPedido_0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPedido_0.BackColor = System.Drawing.SystemColors.Control
        Me.LPedido_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPedido_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPedido_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LPedido_0.Location = New System.Drawing.Point(267, 13)
        Me.LPedido_0.Name = "LPedido_0"
        Me.LPedido_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPedido_0.Size = New System.Drawing.Size(570, 21)
        Me.LPedido_0.TabIndex = 2
        '
        'ImF_1
        '
        Me.ImF_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_1.Image = CType(resources.GetObject("ImF_1.Image"), System.Drawing.Image)
        Me.ImF_1.Location = New System.Drawing.Point(11, 23)
        Me.ImF_1.Name = "ImF_1"
        Me.ImF_1.Size = New System.Drawing.Size(24, 24)
        Me.ImF_1.TabIndex = 62
        Me.ImF_1.TabStop = False
        '
        'ImF_2
        '
        Me.ImF_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_2.Image = CType(resources.GetObject("ImF_2.Image"), System.Drawing.Image)
        Me.ImF_2.Location = New System.Drawing.Point(11, 182)
        Me.ImF_2.Name = "ImF_2"
        Me.ImF_2.Size = New System.Drawing.Size(24, 24)
        Me.ImF_2.TabIndex = 63
        Me.ImF_2.TabStop = False
        '
        'l_l_0
        '
        Me.l_l_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_l_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.l_l_0.Location = New System.Drawing.Point(43, 27)
        Me.l_l_0.Name = "l_l_0"
        Me.l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_0.Size = New System.Drawing.Size(125, 21)
        Me.l_l_0.TabIndex = 0
        Me.l_l_0.Text = "Número Pedido"
        '
        'BRellenaLv
        '
        Me.BRellenaLv.BackColor = System.Drawing.SystemColors.Control
        Me.BRellenaLv.Cursor = System.Windows.Forms.Cursors.Default
        Me.BRellenaLv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BRellenaLv.Image = CType(resources.GetObject("BRellenaLv.Image"), System.Drawing.Image)
        Me.BRellenaLv.Location = New System.Drawing.Point(8, 212)
        Me.BRellenaLv.Name = "BRellenaLv"
        Me.BRellenaLv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BRellenaLv.Size = New System.Drawing.Size(29, 25)
        Me.BRellenaLv.TabIndex = 65
        Me.BRellenaLv.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BRellenaLv.UseVisualStyleBackColor = False
        '
        'LArticulo_0
        '
        Me.LArticulo_0.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LArticulo_0.BackColor = System.Drawing.Color.Yellow
        Me.LArticulo_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArticulo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArticulo_0.Font = New System.Drawing.Font("Times New Roman", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LArticulo_0.ForeColor = System.Drawing.Color.Black
        Me.LArticulo_0.Location = New System.Drawing.Point(39, 320)
        Me.LArticulo_0.Name = "LArticulo_0"
        Me.LArticulo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArticulo_0.Size = New System.Drawing.Size(129, 45)
        Me.LArticulo_0.TabIndex = 64
        '
        'StrPanelEti
        '
        Me.StrPanelEti.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StrPanelEti.BordeTexto = StrControles.StrPanel.StrBorderStyle.Rounded
        Me.StrPanelEti.CentrarTitulo = False
        Me.StrPanelEti.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanelEti.Controls.Add(Me.LKJ)
        Me.StrPanelEti.Controls.Add(Me.BVerEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.LEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.CoEtiquetadora)
        Me.StrPanelEti.Controls.Add(Me.PictureBox11)
        Me.StrPanelEti.Controls.Add(Me.Label10)
        Me.StrPanelEti.Controls.Add(Me.PictureBox10)
        Me.StrPanelEti.Controls.Add(Me.CoEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.Label11)
        Me.StrPanelEti.Grosor = 1.0!
        Me.StrPanelEti.Location = New System.Drawing.Point(760, 323)
        Me.StrPanelEti.MargenDerecha = 1.0!
        Me.StrPanelEti.MargenInferior = 1.0!
        Me.StrPanelEti.MargenIzquierda = 1.0!
        Me.StrPanelEti.MargenSuperior = 5.0!
        Me.StrPanelEti.Name = "StrPanelEti"
        Me.StrPanelEti.Radio = 10.0!
        Me.StrPanelEti.RellenarFondo = True
        Me.StrPanelEti.Size = New System.Drawing.Size(236, 96)
        Me.StrPanelEti.TabIndex = 66
        Me.StrPanelEti.Text = Nothing
        '
        'LKJ
        '
        Me.LKJ.AutoSize = True
        Me.LKJ.BackColor = System.Drawing.SystemColors.Control
        Me.LKJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LKJ.Location = New System.Drawing.Point(11, 71)
        Me.LKJ.Name = "LKJ"
        Me.LKJ.Size = New System.Drawing.Size(19, 13)
        Me.LKJ.TabIndex = 18
        Me.LKJ.Text = "KJ"
        Me.LKJ.Visible = False
        '
        'BVerEtiqueta
        '
        Me.BVerEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.BVerEtiqueta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BVerEtiqueta.Image = CType(resources.GetObject("BVerEtiqueta.Image"), System.Drawing.Image)
        Me.BVerEtiqueta.Location = New System.Drawing.Point(188, 64)
        Me.BVerEtiqueta.Name = "BVerEtiqueta"
        Me.BVerEtiqueta.Size = New System.Drawing.Size(36, 24)
        Me.BVerEtiqueta.TabIndex = 5
        Me.BVerEtiqueta.UseVisualStyleBackColor = False
        '
        'LEtiqueta
        '
        Me.LEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.LEtiqueta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LEtiqueta.Location = New System.Drawing.Point(36, 64)
        Me.LEtiqueta.Name = "LEtiqueta"
        Me.LEtiqueta.Size = New System.Drawing.Size(152, 23)
        Me.LEtiqueta.TabIndex = 4
        Me.LEtiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CoEtiquetadora
        '
        Me.CoEtiquetadora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiquetadora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiquetadora.Location = New System.Drawing.Point(84, 40)
        Me.CoEtiquetadora.Name = "CoEtiquetadora"
        Me.CoEtiquetadora.Size = New System.Drawing.Size(140, 21)
        Me.CoEtiquetadora.TabIndex = 3
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 17
        Me.PictureBox11.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Location = New System.Drawing.Point(11, 43)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(67, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Etiquetadora"
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(-204, 44)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 16
        Me.PictureBox10.TabStop = False
        '
        'CoEtiqueta
        '
        Me.CoEtiqueta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiqueta.Location = New System.Drawing.Point(84, 12)
        Me.CoEtiqueta.Name = "CoEtiqueta"
        Me.CoEtiqueta.Size = New System.Drawing.Size(140, 21)
        Me.CoEtiqueta.TabIndex = 1
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(37, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(46, 13)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Etiqueta"
        '
        'TimerPeso
        '
        Me.TimerPeso.Interval = 300
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TNRepeticiones)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Location = New System.Drawing.Point(518, 371)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(236, 40)
        Me.GroupBox1.TabIndex = 67
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Repeticiones"
        '
        'TNRepeticiones
        '
        Me.TNRepeticiones.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNRepeticiones.Location = New System.Drawing.Point(158, 10)
        Me.TNRepeticiones.Name = "TNRepeticiones"
        Me.TNRepeticiones.Size = New System.Drawing.Size(66, 26)
        Me.TNRepeticiones.TabIndex = 11
        Me.TNRepeticiones.TabStop = False
        Me.TNRepeticiones.Text = "1"
        Me.TNRepeticiones.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(11, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(122, 13)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "Nº Etiquetas iguales"
        '
        'PanelInferior
        '
        Me.PanelInferior.Controls.Add(Me.LProcesando)
        Me.PanelInferior.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInferior.Location = New System.Drawing.Point(0, 696)
        Me.PanelInferior.Name = "PanelInferior"
        Me.PanelInferior.Size = New System.Drawing.Size(1008, 29)
        Me.PanelInferior.TabIndex = 101
        '
        'LProcesando
        '
        Me.LProcesando.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LProcesando.AutoSize = True
        Me.LProcesando.ForeColor = System.Drawing.Color.Red
        Me.LProcesando.Location = New System.Drawing.Point(920, 7)
        Me.LProcesando.Name = "LProcesando"
        Me.LProcesando.Size = New System.Drawing.Size(76, 13)
        Me.LProcesando.TabIndex = 64
        Me.LProcesando.Text = "PROCESANDO"
        Me.LProcesando.Visible = False
        '
        'SplitCVisor
        '
        Me.SplitCVisor.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplitCVisor.IsSplitterFixed = True
        Me.SplitCVisor.Location = New System.Drawing.Point(0, 424)
        Me.SplitCVisor.Name = "SplitCVisor"
        '
        'SplitCVisor.Panel1
        '
        Me.SplitCVisor.Panel1.Controls.Add(Me.Visor1)
        Me.SplitCVisor.Panel1.Text = "Panel1"
        '
        'SplitCVisor.Panel2
        '
        Me.SplitCVisor.Panel2.Appearance.BackColor = System.Drawing.Color.Gray
        Me.SplitCVisor.Panel2.Appearance.Options.UseBackColor = True
        Me.SplitCVisor.Panel2.Controls.Add(Me.LInfoCom)
        Me.SplitCVisor.Panel2.Controls.Add(Me.BGrabar)
        Me.SplitCVisor.Panel2.Controls.Add(Me.Label12)
        Me.SplitCVisor.Panel2.Text = "Panel2"
        Me.SplitCVisor.Size = New System.Drawing.Size(1008, 272)
        Me.SplitCVisor.SplitterPosition = 856
        Me.SplitCVisor.TabIndex = 102
        Me.SplitCVisor.Text = "SplitContainerControl2"
        '
        'Visor1
        '
        Me.Visor1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Visor1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Visor1.Location = New System.Drawing.Point(0, 0)
        Me.Visor1.Logistica = Nothing
        Me.Visor1.MinimumSize = New System.Drawing.Size(849, 272)
        Me.Visor1.Name = "Visor1"
        Me.Visor1.NumeroCajas = 1
        Me.Visor1.PesoBrutoVisor = New Decimal(New Integer() {0, 0, 0, 0})
        Me.Visor1.PesoManual = False
        Me.Visor1.Size = New System.Drawing.Size(856, 272)
        Me.Visor1.TabIndex = 61
        Me.Visor1.TipoCaja = ""
        Me.Visor1.TipoPalet = ""
        '
        'LInfoCom
        '
        Me.LInfoCom.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfoCom.AutoSize = True
        Me.LInfoCom.BackColor = System.Drawing.Color.Transparent
        Me.LInfoCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoCom.Location = New System.Drawing.Point(-64, 7)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.Size = New System.Drawing.Size(19, 13)
        Me.LInfoCom.TabIndex = 62
        Me.LInfoCom.Text = "..."
        '
        'BGrabar
        '
        Me.BGrabar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BGrabar.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.BGrabar.Appearance.Options.UseFont = True
        Me.BGrabar.ImageOptions.Image = CType(resources.GetObject("BGrabar.ImageOptions.Image"), System.Drawing.Image)
        Me.BGrabar.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BGrabar.Location = New System.Drawing.Point(4, 43)
        Me.BGrabar.Name = "BGrabar"
        Me.BGrabar.Size = New System.Drawing.Size(138, 113)
        Me.BGrabar.TabIndex = 33
        Me.BGrabar.Text = "(F9) GRABAR"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Green
        Me.Label12.Location = New System.Drawing.Point(10, 172)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(37, 13)
        Me.Label12.TabIndex = 61
        Me.Label12.Text = "Info.."
        '
        'FRecepcionDesglose
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 725)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.SplitCVisor)
        Me.Controls.Add(Me.PanelInferior)
        Me.Controls.Add(Me.StrPanelEti)
        Me.Controls.Add(Me.BRellenaLv)
        Me.Controls.Add(Me.LArticulo_0)
        Me.Controls.Add(Me.FrTrazabilidad)
        Me.Controls.Add(Me.TPedido)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.LArticulo_1)
        Me.Controls.Add(Me.LPedido_1)
        Me.Controls.Add(Me.LPedido_0)
        Me.Controls.Add(Me.ImF_1)
        Me.Controls.Add(Me.ImF_2)
        Me.Controls.Add(Me.l_l_0)
        Me.KeyPreview = True
        Me.Name = "FRecepcionDesglose"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Desglose de elementos recepcionados"
        Me.FrTrazabilidad.ResumeLayout(False)
        Me.FrTrazabilidad.PerformLayout()
        CType(Me.ImF_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImF_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StrPanelEti.ResumeLayout(False)
        Me.StrPanelEti.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PanelInferior, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelInferior.ResumeLayout(False)
        Me.PanelInferior.PerformLayout()
        CType(Me.SplitCVisor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitCVisor.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FrTrazabilidad As System.Windows.Forms.GroupBox
    Public WithEvents TFechaMatanza As System.Windows.Forms.TextBox
    Public WithEvents BFechaMatanza As System.Windows.Forms.Button
    Public WithEvents BFechaEnvasado As System.Windows.Forms.Button
    Public WithEvents TFechaEnvasado As System.Windows.Forms.TextBox
    Public WithEvents TLote2 As System.Windows.Forms.TextBox
    Public WithEvents TNRSDespiece As System.Windows.Forms.TextBox
    Public WithEvents TNRSMatadero As System.Windows.Forms.TextBox
    Public WithEvents CoDespiezadoEn As System.Windows.Forms.ComboBox
    Public WithEvents CoSacrificadoEn As System.Windows.Forms.ComboBox
    Public WithEvents CoCriadoEn As System.Windows.Forms.ComboBox
    Public WithEvents CoNacidoEn As System.Windows.Forms.ComboBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TPedido As System.Windows.Forms.TextBox
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents LV As System.Windows.Forms.ListView
    Public WithEvents LArticulo_1 As System.Windows.Forms.Label
    Public WithEvents LPedido_1 As System.Windows.Forms.Label
    Public WithEvents LPedido_0 As System.Windows.Forms.Label
    Public WithEvents ImF_1 As System.Windows.Forms.PictureBox
    Public WithEvents ImF_2 As System.Windows.Forms.PictureBox
    Public WithEvents l_l_0 As System.Windows.Forms.Label
    Public WithEvents BRellenaLv As System.Windows.Forms.Button
    Public WithEvents LArticulo_0 As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents StrPanelEti As StrControles.StrPanel
    Friend WithEvents LKJ As System.Windows.Forms.Label
    Friend WithEvents BVerEtiqueta As System.Windows.Forms.Button
    Friend WithEvents LEtiqueta As System.Windows.Forms.Label
    Friend WithEvents CoEtiquetadora As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents CoEtiqueta As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TimerPeso As System.Windows.Forms.Timer
    Friend WithEvents CoDetalleDestino As System.Windows.Forms.ComboBox
    Friend WithEvents LDetalleDestino As System.Windows.Forms.Label
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents CoObsDesglose As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ChRegistrarLote2 As System.Windows.Forms.CheckBox
    Public WithEvents BFechaCaducidad As System.Windows.Forms.Button
    Public WithEvents TFechaCaducidad As System.Windows.Forms.TextBox
    Public WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TNRepeticiones As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PanelInferior As DevExpress.XtraEditors.PanelControl
    Friend WithEvents LProcesando As System.Windows.Forms.Label
    Friend WithEvents SplitCVisor As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Visor1 As CalriRia.StrVisor
    Friend WithEvents LInfoCom As System.Windows.Forms.Label
    Friend WithEvents BGrabar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
End Class
End Namespace
