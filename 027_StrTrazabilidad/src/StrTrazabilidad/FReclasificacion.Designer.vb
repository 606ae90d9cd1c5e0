Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FReclasificacion
    Inherits DevExpress.XtraEditors.XtraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FReclasificacion))
        Me.PanelTop = New DevExpress.XtraEditors.PanelControl()
        Me.BCerrar = New DevExpress.XtraEditors.SimpleButton()
        Me.LCodPedido = New DevExpress.XtraEditors.LabelControl()
        Me.LLCodPedido = New DevExpress.XtraEditors.LabelControl()
        Me.PanelId = New DevExpress.XtraEditors.PanelControl()
        Me.LCont = New DevExpress.XtraEditors.LabelControl()
        Me.BId = New DevExpress.XtraEditors.SimpleButton()
        Me.TId = New DevExpress.XtraEditors.TextEdit()
        Me.LLId = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabC = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPageId = New DevExpress.XtraTab.XtraTabPage()
        Me.PanelDatosId = New DevExpress.XtraEditors.PanelControl()
        Me.LNumeroSacrificio = New DevExpress.XtraEditors.LabelControl()
        Me.LLNumeroSacrificio = New DevExpress.XtraEditors.LabelControl()
        Me.CoArticulo = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.BArticulo = New DevExpress.XtraEditors.SimpleButton()
        Me.TArticulo = New DevExpress.XtraEditors.TextEdit()
        Me.LLArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.PanelPeso = New System.Windows.Forms.Panel()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.CoClasificacion = New System.Windows.Forms.ComboBox()
        Me.LTaraDefecto = New System.Windows.Forms.Label()
        Me.LClasificacion = New System.Windows.Forms.Label()
        Me.LTara = New System.Windows.Forms.Label()
        Me.LUds = New System.Windows.Forms.Label()
        Me.LBruto = New System.Windows.Forms.Label()
        Me.TUd = New System.Windows.Forms.TextBox()
        Me.CoTara = New System.Windows.Forms.ComboBox()
        Me.PictF8 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LPesoRecibido = New System.Windows.Forms.Label()
        Me.TPesoBruto = New System.Windows.Forms.TextBox()
        Me.PictF7 = New System.Windows.Forms.PictureBox()
        Me.CoBasculas = New System.Windows.Forms.ComboBox()
        Me.BConfirmar = New DevExpress.XtraEditors.SimpleButton()
        Me.LId = New DevExpress.XtraEditors.LabelControl()
        Me.LLLId = New DevExpress.XtraEditors.LabelControl()
        Me.XtraTabPageRol = New DevExpress.XtraTab.XtraTabPage()
        Me.XtraTabPageEtiqueta = New DevExpress.XtraTab.XtraTabPage()
        Me.TimerPeso = New System.Windows.Forms.Timer()
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTop.SuspendLayout()
        CType(Me.PanelId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelId.SuspendLayout()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabC.SuspendLayout()
        Me.XtraTabPageId.SuspendLayout()
        CType(Me.PanelDatosId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDatosId.SuspendLayout()
        CType(Me.CoArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPeso.SuspendLayout()
        CType(Me.PictF8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.LCodPedido)
        Me.PanelTop.Controls.Add(Me.LLCodPedido)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(784, 83)
        Me.PanelTop.TabIndex = 0
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BCerrar.Appearance.Options.UseFont = True
        Me.BCerrar.Location = New System.Drawing.Point(583, 12)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.Size = New System.Drawing.Size(189, 57)
        Me.BCerrar.TabIndex = 1
        Me.BCerrar.Text = "(F11) Cerrar y finalizar"
        '
        'LCodPedido
        '
        Me.LCodPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LCodPedido.Location = New System.Drawing.Point(78, 22)
        Me.LCodPedido.Name = "LCodPedido"
        Me.LCodPedido.Size = New System.Drawing.Size(12, 16)
        Me.LCodPedido.TabIndex = 2
        Me.LCodPedido.Text = "..."
        '
        'LLCodPedido
        '
        Me.LLCodPedido.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLCodPedido.Location = New System.Drawing.Point(22, 22)
        Me.LLCodPedido.Name = "LLCodPedido"
        Me.LLCodPedido.Size = New System.Drawing.Size(38, 16)
        Me.LLCodPedido.TabIndex = 1
        Me.LLCodPedido.Text = "Pédido"
        '
        'PanelId
        '
        Me.PanelId.Controls.Add(Me.LCont)
        Me.PanelId.Controls.Add(Me.BId)
        Me.PanelId.Controls.Add(Me.TId)
        Me.PanelId.Controls.Add(Me.LLId)
        Me.PanelId.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelId.Location = New System.Drawing.Point(0, 83)
        Me.PanelId.Name = "PanelId"
        Me.PanelId.Size = New System.Drawing.Size(784, 70)
        Me.PanelId.TabIndex = 3
        '
        'LCont
        '
        Me.LCont.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.LCont.Location = New System.Drawing.Point(545, 25)
        Me.LCont.Name = "LCont"
        Me.LCont.Size = New System.Drawing.Size(21, 25)
        Me.LCont.TabIndex = 67
        Me.LCont.Text = "..."
        '
        'BId
        '
        Me.BId.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BId.Appearance.Options.UseFont = True
        Me.BId.Enabled = False
        Me.BId.Location = New System.Drawing.Point(422, 6)
        Me.BId.Name = "BId"
        Me.BId.Size = New System.Drawing.Size(68, 59)
        Me.BId.TabIndex = 64
        Me.BId.TabStop = False
        Me.BId.Text = "..."
        '
        'TId
        '
        Me.TId.Location = New System.Drawing.Point(70, 22)
        Me.TId.Name = "TId"
        Me.TId.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.TId.Properties.Appearance.Options.UseFont = True
        Me.TId.Size = New System.Drawing.Size(338, 30)
        Me.TId.TabIndex = 3
        '
        'LLId
        '
        Me.LLId.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.LLId.Location = New System.Drawing.Point(22, 25)
        Me.LLId.Name = "LLId"
        Me.LLId.Size = New System.Drawing.Size(23, 23)
        Me.LLId.TabIndex = 2
        Me.LLId.Text = "ID"
        '
        'XtraTabC
        '
        Me.XtraTabC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC.Location = New System.Drawing.Point(0, 153)
        Me.XtraTabC.Name = "XtraTabC"
        Me.XtraTabC.SelectedTabPage = Me.XtraTabPageId
        Me.XtraTabC.Size = New System.Drawing.Size(784, 409)
        Me.XtraTabC.TabIndex = 4
        Me.XtraTabC.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageId, Me.XtraTabPageRol, Me.XtraTabPageEtiqueta})
        '
        'XtraTabPageId
        '
        Me.XtraTabPageId.Controls.Add(Me.PanelDatosId)
        Me.XtraTabPageId.Name = "XtraTabPageId"
        Me.XtraTabPageId.Size = New System.Drawing.Size(778, 381)
        Me.XtraTabPageId.Text = "Datos del ID"
        '
        'PanelDatosId
        '
        Me.PanelDatosId.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDatosId.Controls.Add(Me.LNumeroSacrificio)
        Me.PanelDatosId.Controls.Add(Me.LLNumeroSacrificio)
        Me.PanelDatosId.Controls.Add(Me.CoArticulo)
        Me.PanelDatosId.Controls.Add(Me.BArticulo)
        Me.PanelDatosId.Controls.Add(Me.TArticulo)
        Me.PanelDatosId.Controls.Add(Me.LLArticulo)
        Me.PanelDatosId.Controls.Add(Me.PanelPeso)
        Me.PanelDatosId.Controls.Add(Me.BConfirmar)
        Me.PanelDatosId.Controls.Add(Me.LId)
        Me.PanelDatosId.Controls.Add(Me.LLLId)
        Me.PanelDatosId.Location = New System.Drawing.Point(11, 14)
        Me.PanelDatosId.Name = "PanelDatosId"
        Me.PanelDatosId.Size = New System.Drawing.Size(760, 360)
        Me.PanelDatosId.TabIndex = 4
        Me.PanelDatosId.Visible = False
        '
        'LNumeroSacrificio
        '
        Me.LNumeroSacrificio.Appearance.Font = New System.Drawing.Font("Tahoma", 16.0!, System.Drawing.FontStyle.Bold)
        Me.LNumeroSacrificio.Location = New System.Drawing.Point(533, 19)
        Me.LNumeroSacrificio.Name = "LNumeroSacrificio"
        Me.LNumeroSacrificio.Size = New System.Drawing.Size(21, 25)
        Me.LNumeroSacrificio.TabIndex = 66
        Me.LNumeroSacrificio.Text = "..."
        '
        'LLNumeroSacrificio
        '
        Me.LLNumeroSacrificio.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLNumeroSacrificio.Location = New System.Drawing.Point(447, 20)
        Me.LLNumeroSacrificio.Name = "LLNumeroSacrificio"
        Me.LLNumeroSacrificio.Size = New System.Drawing.Size(68, 16)
        Me.LLNumeroSacrificio.TabIndex = 65
        Me.LLNumeroSacrificio.Text = "Nº sacrificio"
        '
        'CoArticulo
        '
        Me.CoArticulo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoArticulo.Enabled = False
        Me.CoArticulo.Location = New System.Drawing.Point(249, 50)
        Me.CoArticulo.Name = "CoArticulo"
        Me.CoArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!)
        Me.CoArticulo.Properties.Appearance.Options.UseFont = True
        Me.CoArticulo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.CoArticulo.Size = New System.Drawing.Size(495, 30)
        Me.CoArticulo.TabIndex = 64
        '
        'BArticulo
        '
        Me.BArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BArticulo.Appearance.Options.UseFont = True
        Me.BArticulo.Enabled = False
        Me.BArticulo.Location = New System.Drawing.Point(191, 49)
        Me.BArticulo.Name = "BArticulo"
        Me.BArticulo.Size = New System.Drawing.Size(52, 30)
        Me.BArticulo.TabIndex = 63
        Me.BArticulo.TabStop = False
        Me.BArticulo.Text = "..."
        '
        'TArticulo
        '
        Me.TArticulo.Enabled = False
        Me.TArticulo.Location = New System.Drawing.Point(57, 49)
        Me.TArticulo.Name = "TArticulo"
        Me.TArticulo.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Bold)
        Me.TArticulo.Properties.Appearance.Options.UseFont = True
        Me.TArticulo.Size = New System.Drawing.Size(128, 30)
        Me.TArticulo.TabIndex = 62
        '
        'LLArticulo
        '
        Me.LLArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLArticulo.Location = New System.Drawing.Point(5, 56)
        Me.LLArticulo.Name = "LLArticulo"
        Me.LLArticulo.Size = New System.Drawing.Size(43, 16)
        Me.LLArticulo.TabIndex = 61
        Me.LLArticulo.Text = "Artículo"
        '
        'PanelPeso
        '
        Me.PanelPeso.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PanelPeso.Controls.Add(Me.LPesoNeto)
        Me.PanelPeso.Controls.Add(Me.CoClasificacion)
        Me.PanelPeso.Controls.Add(Me.LTaraDefecto)
        Me.PanelPeso.Controls.Add(Me.LClasificacion)
        Me.PanelPeso.Controls.Add(Me.LTara)
        Me.PanelPeso.Controls.Add(Me.LUds)
        Me.PanelPeso.Controls.Add(Me.LBruto)
        Me.PanelPeso.Controls.Add(Me.TUd)
        Me.PanelPeso.Controls.Add(Me.CoTara)
        Me.PanelPeso.Controls.Add(Me.PictF8)
        Me.PanelPeso.Controls.Add(Me.Label5)
        Me.PanelPeso.Controls.Add(Me.Label6)
        Me.PanelPeso.Controls.Add(Me.LPesoRecibido)
        Me.PanelPeso.Controls.Add(Me.TPesoBruto)
        Me.PanelPeso.Controls.Add(Me.PictF7)
        Me.PanelPeso.Controls.Add(Me.CoBasculas)
        Me.PanelPeso.Location = New System.Drawing.Point(10, 96)
        Me.PanelPeso.Name = "PanelPeso"
        Me.PanelPeso.Size = New System.Drawing.Size(446, 152)
        Me.PanelPeso.TabIndex = 60
        '
        'LPesoNeto
        '
        Me.LPesoNeto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LPesoNeto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LPesoNeto.Font = New System.Drawing.Font("Times New Roman", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNeto.ForeColor = System.Drawing.Color.Maroon
        Me.LPesoNeto.Location = New System.Drawing.Point(226, 49)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.Size = New System.Drawing.Size(204, 48)
        Me.LPesoNeto.TabIndex = 11
        Me.LPesoNeto.Text = "8888.888"
        Me.LPesoNeto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CoClasificacion
        '
        Me.CoClasificacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoClasificacion.FormattingEnabled = True
        Me.CoClasificacion.Location = New System.Drawing.Point(354, 104)
        Me.CoClasificacion.Name = "CoClasificacion"
        Me.CoClasificacion.Size = New System.Drawing.Size(76, 28)
        Me.CoClasificacion.TabIndex = 27
        Me.CoClasificacion.Visible = False
        '
        'LTaraDefecto
        '
        Me.LTaraDefecto.AutoSize = True
        Me.LTaraDefecto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LTaraDefecto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTaraDefecto.Location = New System.Drawing.Point(85, 9)
        Me.LTaraDefecto.Name = "LTaraDefecto"
        Me.LTaraDefecto.Size = New System.Drawing.Size(16, 13)
        Me.LTaraDefecto.TabIndex = 28
        Me.LTaraDefecto.Text = "..."
        '
        'LClasificacion
        '
        Me.LClasificacion.AutoSize = True
        Me.LClasificacion.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LClasificacion.Location = New System.Drawing.Point(257, 113)
        Me.LClasificacion.Name = "LClasificacion"
        Me.LClasificacion.Size = New System.Drawing.Size(99, 13)
        Me.LClasificacion.TabIndex = 7
        Me.LClasificacion.Text = "CLASIFICACION"
        Me.LClasificacion.Visible = False
        '
        'LTara
        '
        Me.LTara.AutoSize = True
        Me.LTara.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTara.Location = New System.Drawing.Point(30, 33)
        Me.LTara.Name = "LTara"
        Me.LTara.Size = New System.Drawing.Size(40, 13)
        Me.LTara.TabIndex = 0
        Me.LTara.Text = "TARA"
        '
        'LUds
        '
        Me.LUds.AutoSize = True
        Me.LUds.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LUds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUds.Location = New System.Drawing.Point(218, 113)
        Me.LUds.Name = "LUds"
        Me.LUds.Size = New System.Drawing.Size(33, 13)
        Me.LUds.TabIndex = 6
        Me.LUds.Text = "UDS"
        '
        'LBruto
        '
        Me.LBruto.AutoSize = True
        Me.LBruto.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBruto.Location = New System.Drawing.Point(30, 70)
        Me.LBruto.Name = "LBruto"
        Me.LBruto.Size = New System.Drawing.Size(50, 13)
        Me.LBruto.TabIndex = 2
        Me.LBruto.Text = "&BRUTO"
        '
        'TUd
        '
        Me.TUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TUd.Location = New System.Drawing.Point(86, 101)
        Me.TUd.Name = "TUd"
        Me.TUd.Size = New System.Drawing.Size(132, 38)
        Me.TUd.TabIndex = 5
        '
        'CoTara
        '
        Me.CoTara.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CoTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTara.Location = New System.Drawing.Point(86, 25)
        Me.CoTara.Name = "CoTara"
        Me.CoTara.Size = New System.Drawing.Size(132, 28)
        Me.CoTara.TabIndex = 1
        '
        'PictF8
        '
        Me.PictF8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF8.Image = CType(resources.GetObject("PictF8.Image"), System.Drawing.Image)
        Me.PictF8.Location = New System.Drawing.Point(5, 64)
        Me.PictF8.Name = "PictF8"
        Me.PictF8.Size = New System.Drawing.Size(24, 24)
        Me.PictF8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF8.TabIndex = 26
        Me.PictF8.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(234, 33)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 23)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "PESO NETO (KG)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 113)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "&NUMERO"
        '
        'LPesoRecibido
        '
        Me.LPesoRecibido.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LPesoRecibido.Location = New System.Drawing.Point(434, 49)
        Me.LPesoRecibido.Name = "LPesoRecibido"
        Me.LPesoRecibido.Size = New System.Drawing.Size(8, 8)
        Me.LPesoRecibido.TabIndex = 21
        '
        'TPesoBruto
        '
        Me.TPesoBruto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPesoBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPesoBruto.Location = New System.Drawing.Point(86, 57)
        Me.TPesoBruto.Name = "TPesoBruto"
        Me.TPesoBruto.Size = New System.Drawing.Size(132, 38)
        Me.TPesoBruto.TabIndex = 3
        Me.TPesoBruto.Text = "8888.888"
        '
        'PictF7
        '
        Me.PictF7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF7.Image = CType(resources.GetObject("PictF7.Image"), System.Drawing.Image)
        Me.PictF7.Location = New System.Drawing.Point(5, 27)
        Me.PictF7.Name = "PictF7"
        Me.PictF7.Size = New System.Drawing.Size(24, 24)
        Me.PictF7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF7.TabIndex = 25
        Me.PictF7.TabStop = False
        '
        'CoBasculas
        '
        Me.CoBasculas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBasculas.Enabled = False
        Me.CoBasculas.Location = New System.Drawing.Point(226, 9)
        Me.CoBasculas.Name = "CoBasculas"
        Me.CoBasculas.Size = New System.Drawing.Size(204, 21)
        Me.CoBasculas.TabIndex = 9
        '
        'BConfirmar
        '
        Me.BConfirmar.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BConfirmar.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BConfirmar.Appearance.Options.UseFont = True
        Me.BConfirmar.Location = New System.Drawing.Point(555, 236)
        Me.BConfirmar.Name = "BConfirmar"
        Me.BConfirmar.Size = New System.Drawing.Size(189, 103)
        Me.BConfirmar.TabIndex = 5
        Me.BConfirmar.Text = "(F3) Aceptar y etiquetar"
        Me.BConfirmar.Visible = False
        '
        'LId
        '
        Me.LId.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.LId.Location = New System.Drawing.Point(44, 18)
        Me.LId.Name = "LId"
        Me.LId.Size = New System.Drawing.Size(12, 16)
        Me.LId.TabIndex = 4
        Me.LId.Text = "..."
        '
        'LLLId
        '
        Me.LLLId.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!)
        Me.LLLId.Location = New System.Drawing.Point(10, 20)
        Me.LLLId.Name = "LLLId"
        Me.LLLId.Size = New System.Drawing.Size(11, 16)
        Me.LLLId.TabIndex = 3
        Me.LLLId.Text = "Id"
        '
        'XtraTabPageRol
        '
        Me.XtraTabPageRol.Name = "XtraTabPageRol"
        Me.XtraTabPageRol.Size = New System.Drawing.Size(778, 381)
        Me.XtraTabPageRol.Text = "Rol de pesos"
        '
        'XtraTabPageEtiqueta
        '
        Me.XtraTabPageEtiqueta.Name = "XtraTabPageEtiqueta"
        Me.XtraTabPageEtiqueta.Size = New System.Drawing.Size(778, 381)
        Me.XtraTabPageEtiqueta.Text = "Etiquetado"
        '
        'TimerPeso
        '
        Me.TimerPeso.Interval = 300
        '
        'FReclasificacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.XtraTabC)
        Me.Controls.Add(Me.PanelId)
        Me.Controls.Add(Me.PanelTop)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FReclasificacion"
        Me.Text = "Reclasificación de una recepción"
        CType(Me.PanelTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTop.ResumeLayout(False)
        Me.PanelTop.PerformLayout()
        CType(Me.PanelId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelId.ResumeLayout(False)
        Me.PanelId.PerformLayout()
        CType(Me.TId.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.XtraTabC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC.ResumeLayout(False)
        Me.XtraTabPageId.ResumeLayout(False)
        CType(Me.PanelDatosId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDatosId.ResumeLayout(False)
        Me.PanelDatosId.PerformLayout()
        CType(Me.CoArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TArticulo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPeso.ResumeLayout(False)
        Me.PanelPeso.PerformLayout()
        CType(Me.PictF8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelTop As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BCerrar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LCodPedido As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLCodPedido As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelId As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TId As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabC As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPageId As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPageRol As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PanelDatosId As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BConfirmar As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLLId As DevExpress.XtraEditors.LabelControl
    Friend WithEvents XtraTabPageEtiqueta As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents CoArticulo As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents BArticulo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TArticulo As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LLArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents PanelPeso As System.Windows.Forms.Panel
    Friend WithEvents LPesoNeto As System.Windows.Forms.Label
    Friend WithEvents CoClasificacion As System.Windows.Forms.ComboBox
    Friend WithEvents LTaraDefecto As System.Windows.Forms.Label
    Friend WithEvents LClasificacion As System.Windows.Forms.Label
    Friend WithEvents LTara As System.Windows.Forms.Label
    Friend WithEvents LUds As System.Windows.Forms.Label
    Friend WithEvents LBruto As System.Windows.Forms.Label
    Friend WithEvents TUd As System.Windows.Forms.TextBox
    Friend WithEvents CoTara As System.Windows.Forms.ComboBox
    Friend WithEvents PictF8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LPesoRecibido As System.Windows.Forms.Label
    Friend WithEvents TPesoBruto As System.Windows.Forms.TextBox
    Friend WithEvents PictF7 As System.Windows.Forms.PictureBox
    Friend WithEvents CoBasculas As System.Windows.Forms.ComboBox
    Friend WithEvents LNumeroSacrificio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LLNumeroSacrificio As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LCont As DevExpress.XtraEditors.LabelControl
    Friend WithEvents BId As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents TimerPeso As Timer
End Class
End Namespace
