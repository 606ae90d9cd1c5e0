Namespace StrTrazabilidad
Partial Class FEmpresa
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TabC = New System.Windows.Forms.TabControl()
        Me.TabDatos = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TRegMercantil = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TDireccion2 = New System.Windows.Forms.TextBox()
        Me.TDireccion = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TSigla = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.TabGeneral = New System.Windows.Forms.TabPage()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.TFechaMinima = New System.Windows.Forms.TextBox()
        Me.BFechaMaxima = New System.Windows.Forms.Button()
        Me.BFechaMinima = New System.Windows.Forms.Button()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TFechaMaxima = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.TDiasFechaMinima = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TDiasFechaMaxima = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.CoDelegacion = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabCompras = New System.Windows.Forms.TabPage()
        Me.GrVarios = New System.Windows.Forms.GroupBox()
        Me.CoComercialInterno = New System.Windows.Forms.ComboBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.CoAgente3 = New System.Windows.Forms.ComboBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.CoAgente2 = New System.Windows.Forms.ComboBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.CoCentroCoste = New System.Windows.Forms.ComboBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.CoAgente = New System.Windows.Forms.ComboBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.CoTipoIvaCompras = New System.Windows.Forms.ComboBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.CoTipoOperacionCompra = New System.Windows.Forms.ComboBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GrTarifaC = New System.Windows.Forms.GroupBox()
        Me.TTarifaCFecha = New System.Windows.Forms.TextBox()
        Me.RaTarifaCFechaDoc = New System.Windows.Forms.RadioButton()
        Me.RaTarifaCFechaPedido = New System.Windows.Forms.RadioButton()
        Me.RaTarifaCFechaStr = New System.Windows.Forms.RadioButton()
        Me.RaTarifaCFechaSistema = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.CoFormaPago = New System.Windows.Forms.ComboBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.TabVentas = New System.Windows.Forms.TabPage()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.CoTipoIvaVentas = New System.Windows.Forms.ComboBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.CoTipoOperacionVenta = New System.Windows.Forms.ComboBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.TTarifaVFecha = New System.Windows.Forms.TextBox()
        Me.RaTarifaVFechaDoc = New System.Windows.Forms.RadioButton()
        Me.RaTarifaVFechaPedido = New System.Windows.Forms.RadioButton()
        Me.RaTarifaVFechaStr = New System.Windows.Forms.RadioButton()
        Me.RaTarifaVFechaSistema = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.TabConexion = New System.Windows.Forms.TabPage()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TTipoContable = New System.Windows.Forms.TextBox()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.GrConexionPrincipal = New System.Windows.Forms.GroupBox()
        Me.LConexion = New System.Windows.Forms.Label()
        Me.TConexion = New System.Windows.Forms.TextBox()
        Me.ChComprobarEstructura = New System.Windows.Forms.CheckBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.TPassword = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.TBaseDatos = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TServidorSql = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TabImagenes = New System.Windows.Forms.TabPage()
        Me.TabImagen = New System.Windows.Forms.TabControl()
        Me.TabFondo = New System.Windows.Forms.TabPage()
        Me.LColorFondo = New System.Windows.Forms.Label()
        Me.LLColorFondo = New System.Windows.Forms.Label()
        Me.PImagenFondo = New System.Windows.Forms.PictureBox()
        Me.BImagenFondo = New System.Windows.Forms.Button()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.TImagenFondo = New System.Windows.Forms.TextBox()
        Me.TabLogo = New System.Windows.Forms.TabPage()
        Me.PImagenLogo = New System.Windows.Forms.PictureBox()
        Me.BImagenLogo = New System.Windows.Forms.Button()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.TImagenLogo = New System.Windows.Forms.TextBox()
        Me.TabSello = New System.Windows.Forms.TabPage()
        Me.PImagenSello = New System.Windows.Forms.PictureBox()
        Me.BImagenSello = New System.Windows.Forms.Button()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.TImagenSello = New System.Windows.Forms.TextBox()
        Me.TabObservacion = New System.Windows.Forms.TabPage()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.LCampo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.TSB_Datos = New System.Windows.Forms.ToolStripSplitButton()
        Me.DelegacionesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CentrosCosteMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ComprobarEstructuraMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Grabar = New System.Windows.Forms.ToolStripButton()
        Me.TSB_Cancelar = New System.Windows.Forms.ToolStripButton()
        Me.TabC.SuspendLayout()
        Me.TabDatos.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabGeneral.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabCompras.SuspendLayout()
        Me.GrVarios.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GrTarifaC.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TabVentas.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.TabConexion.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GrConexionPrincipal.SuspendLayout()
        Me.TabImagenes.SuspendLayout()
        Me.TabImagen.SuspendLayout()
        Me.TabFondo.SuspendLayout()
        CType(Me.PImagenFondo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabLogo.SuspendLayout()
        CType(Me.PImagenLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSello.SuspendLayout()
        CType(Me.PImagenSello, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabObservacion.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabC
        '
        Me.TabC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabC.Controls.Add(Me.TabDatos)
        Me.TabC.Controls.Add(Me.TabGeneral)
        Me.TabC.Controls.Add(Me.TabCompras)
        Me.TabC.Controls.Add(Me.TabVentas)
        Me.TabC.Controls.Add(Me.TabConexion)
        Me.TabC.Controls.Add(Me.TabImagenes)
        Me.TabC.Controls.Add(Me.TabObservacion)
        Me.TabC.Location = New System.Drawing.Point(7, 38)
        Me.TabC.Name = "TabC"
        Me.TabC.SelectedIndex = 0
        Me.TabC.Size = New System.Drawing.Size(686, 458)
        Me.TabC.TabIndex = 0
        '
        'TabDatos
        '
        Me.TabDatos.Controls.Add(Me.GroupBox5)
        Me.TabDatos.Controls.Add(Me.GroupBox2)
        Me.TabDatos.Controls.Add(Me.GroupBox1)
        Me.TabDatos.Location = New System.Drawing.Point(4, 22)
        Me.TabDatos.Name = "TabDatos"
        Me.TabDatos.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDatos.Size = New System.Drawing.Size(678, 432)
        Me.TabDatos.TabIndex = 0
        Me.TabDatos.Text = "Datos"
        Me.TabDatos.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.Label21)
        Me.GroupBox5.Controls.Add(Me.TextBox17)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.TextBox16)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.TextBox15)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(666, 74)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Principal"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(370, 47)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(35, 13)
        Me.Label21.TabIndex = 4
        Me.Label21.Tag = ""
        Me.Label21.Text = "Siglas"
        '
        'TextBox17
        '
        Me.TextBox17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox17.Location = New System.Drawing.Point(408, 44)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(252, 20)
        Me.TextBox17.TabIndex = 5
        Me.TextBox17.Tag = "Siglas"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 47)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(29, 13)
        Me.Label20.TabIndex = 2
        Me.Label20.Tag = ""
        Me.Label20.Text = "Alias"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(103, 44)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(245, 20)
        Me.TextBox16.TabIndex = 3
        Me.TextBox16.Tag = "Alias"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 26)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(44, 13)
        Me.Label19.TabIndex = 0
        Me.Label19.Tag = ""
        Me.Label19.Text = "Nombre"
        '
        'TextBox15
        '
        Me.TextBox15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox15.Location = New System.Drawing.Point(103, 23)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(557, 20)
        Me.TextBox15.TabIndex = 1
        Me.TextBox15.Tag = "Nombre"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.TextBox14)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.TextBox13)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 352)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(666, 74)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Otros datos"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 43)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 2
        Me.Label15.Tag = ""
        Me.Label15.Text = "Nº registro sanitario"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(110, 40)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(262, 20)
        Me.TextBox14.TabIndex = 3
        Me.TextBox14.Tag = "RegSanitario"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 22)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Tag = ""
        Me.Label14.Text = "Código EAN"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(110, 19)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(262, 20)
        Me.TextBox13.TabIndex = 1
        Me.TextBox13.Tag = "Ean"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.TextBox19)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.TextBox18)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.TextBox12)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.TextBox11)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.TextBox10)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.TRegMercantil)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.TextBox9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.TextBox7)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TextBox8)
        Me.GroupBox1.Controls.Add(Me.TextBox5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.TextBox4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.TDireccion2)
        Me.GroupBox1.Controls.Add(Me.TDireccion)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.TSigla)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TNombre)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 83)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(666, 263)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datos fiscales"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(355, 217)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 13)
        Me.Label23.TabIndex = 30
        Me.Label23.Tag = ""
        Me.Label23.Text = "Fax"
        '
        'TextBox19
        '
        Me.TextBox19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox19.Location = New System.Drawing.Point(408, 214)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(252, 20)
        Me.TextBox19.TabIndex = 31
        Me.TextBox19.Tag = "FaxF"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(355, 154)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(50, 13)
        Me.Label22.TabIndex = 18
        Me.Label22.Tag = ""
        Me.Label22.Text = "Contacto"
        '
        'TextBox18
        '
        Me.TextBox18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox18.Location = New System.Drawing.Point(408, 151)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(252, 20)
        Me.TextBox18.TabIndex = 19
        Me.TextBox18.Tag = "ContactoF"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 217)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(62, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Tag = ""
        Me.Label13.Text = "Dominio .tel"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(103, 214)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(245, 20)
        Me.TextBox12.TabIndex = 29
        Me.TextBox12.Tag = "TelF"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(355, 196)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 13)
        Me.Label12.TabIndex = 26
        Me.Label12.Tag = ""
        Me.Label12.Text = "Email"
        '
        'TextBox11
        '
        Me.TextBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox11.Location = New System.Drawing.Point(408, 193)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(252, 20)
        Me.TextBox11.TabIndex = 27
        Me.TextBox11.Tag = "EmailF"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 196)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(63, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Tag = ""
        Me.Label11.Text = "Página web"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(103, 193)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(245, 20)
        Me.TextBox10.TabIndex = 25
        Me.TextBox10.Tag = "wwwF"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 238)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(91, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Tag = ""
        Me.Label10.Text = "Registro mercantil"
        '
        'TRegMercantil
        '
        Me.TRegMercantil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TRegMercantil.Location = New System.Drawing.Point(103, 235)
        Me.TRegMercantil.Name = "TRegMercantil"
        Me.TRegMercantil.Size = New System.Drawing.Size(557, 20)
        Me.TRegMercantil.TabIndex = 33
        Me.TRegMercantil.Tag = "RegMercantilF"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(355, 175)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Tag = ""
        Me.Label9.Text = "Móvil"
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.Location = New System.Drawing.Point(408, 172)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(252, 20)
        Me.TextBox9.TabIndex = 23
        Me.TextBox9.Tag = "MovilF"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 175)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(49, 13)
        Me.Label8.TabIndex = 20
        Me.Label8.Tag = ""
        Me.Label8.Text = "Teléfono"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(103, 172)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(245, 20)
        Me.TextBox7.TabIndex = 21
        Me.TextBox7.Tag = "TelefonoF"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Tag = ""
        Me.Label7.Text = "CIF"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(103, 151)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(245, 20)
        Me.TextBox8.TabIndex = 17
        Me.TextBox8.Tag = "NIF"
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox5.Location = New System.Drawing.Point(157, 130)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(503, 20)
        Me.TextBox5.TabIndex = 15
        Me.TextBox5.Tag = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 133)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Tag = ""
        Me.Label6.Text = "Pais"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(103, 130)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(53, 20)
        Me.TextBox6.TabIndex = 14
        Me.TextBox6.Tag = "CodPaisF"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TextBox4.Location = New System.Drawing.Point(157, 109)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(503, 20)
        Me.TextBox4.TabIndex = 12
        Me.TextBox4.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 112)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(51, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Tag = ""
        Me.Label5.Text = "Provincia"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(103, 109)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(53, 20)
        Me.TextBox3.TabIndex = 11
        Me.TextBox3.Tag = "CodProvinciaF"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(157, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Tag = ""
        Me.Label4.Text = "Población"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(217, 88)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(443, 20)
        Me.TextBox1.TabIndex = 9
        Me.TextBox1.Tag = "PoblacionF"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 91)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Tag = ""
        Me.Label3.Text = "Código postal"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(103, 88)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(53, 20)
        Me.TextBox2.TabIndex = 7
        Me.TextBox2.Tag = "CodPostalF"
        '
        'TDireccion2
        '
        Me.TDireccion2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDireccion2.Location = New System.Drawing.Point(103, 67)
        Me.TDireccion2.Name = "TDireccion2"
        Me.TDireccion2.Size = New System.Drawing.Size(557, 20)
        Me.TDireccion2.TabIndex = 5
        Me.TDireccion2.Tag = "Direccion2F"
        '
        'TDireccion
        '
        Me.TDireccion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TDireccion.Location = New System.Drawing.Point(157, 46)
        Me.TDireccion.Name = "TDireccion"
        Me.TDireccion.Size = New System.Drawing.Size(503, 20)
        Me.TDireccion.TabIndex = 4
        Me.TDireccion.Tag = "DireccionF"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = ""
        Me.Label2.Text = "Dirección"
        '
        'TSigla
        '
        Me.TSigla.Location = New System.Drawing.Point(103, 46)
        Me.TSigla.Name = "TSigla"
        Me.TSigla.Size = New System.Drawing.Size(53, 20)
        Me.TSigla.TabIndex = 3
        Me.TSigla.Tag = "SiglaF"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = ""
        Me.Label1.Text = "Razón social"
        '
        'TNombre
        '
        Me.TNombre.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TNombre.Location = New System.Drawing.Point(103, 25)
        Me.TNombre.Name = "TNombre"
        Me.TNombre.Size = New System.Drawing.Size(557, 20)
        Me.TNombre.TabIndex = 1
        Me.TNombre.Tag = "RazonSocial"
        '
        'TabGeneral
        '
        Me.TabGeneral.Controls.Add(Me.GroupBox12)
        Me.TabGeneral.Controls.Add(Me.GroupBox4)
        Me.TabGeneral.Controls.Add(Me.GroupBox3)
        Me.TabGeneral.Location = New System.Drawing.Point(4, 22)
        Me.TabGeneral.Name = "TabGeneral"
        Me.TabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TabGeneral.Size = New System.Drawing.Size(678, 432)
        Me.TabGeneral.TabIndex = 1
        Me.TabGeneral.Text = "General"
        Me.TabGeneral.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GroupBox16)
        Me.GroupBox12.Controls.Add(Me.GroupBox15)
        Me.GroupBox12.Location = New System.Drawing.Point(6, 180)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(666, 100)
        Me.GroupBox12.TabIndex = 8
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Control de fecha activa de registro de datos"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.TFechaMinima)
        Me.GroupBox16.Controls.Add(Me.BFechaMaxima)
        Me.GroupBox16.Controls.Add(Me.BFechaMinima)
        Me.GroupBox16.Controls.Add(Me.Label42)
        Me.GroupBox16.Controls.Add(Me.TFechaMaxima)
        Me.GroupBox16.Controls.Add(Me.Label43)
        Me.GroupBox16.Location = New System.Drawing.Point(330, 19)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(278, 67)
        Me.GroupBox16.TabIndex = 44
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "ABSOLUTA (sólo si la relativa está a cero)"
        '
        'TFechaMinima
        '
        Me.TFechaMinima.Location = New System.Drawing.Point(93, 19)
        Me.TFechaMinima.Name = "TFechaMinima"
        Me.TFechaMinima.Size = New System.Drawing.Size(107, 20)
        Me.TFechaMinima.TabIndex = 41
        Me.TFechaMinima.Tag = "FechaMinima"
        '
        'BFechaMaxima
        '
        Me.BFechaMaxima.Location = New System.Drawing.Point(203, 40)
        Me.BFechaMaxima.Name = "BFechaMaxima"
        Me.BFechaMaxima.Size = New System.Drawing.Size(33, 20)
        Me.BFechaMaxima.TabIndex = 39
        Me.BFechaMaxima.Text = "..."
        Me.BFechaMaxima.UseVisualStyleBackColor = True
        '
        'BFechaMinima
        '
        Me.BFechaMinima.Location = New System.Drawing.Point(203, 19)
        Me.BFechaMinima.Name = "BFechaMinima"
        Me.BFechaMinima.Size = New System.Drawing.Size(33, 20)
        Me.BFechaMinima.TabIndex = 42
        Me.BFechaMinima.Text = "..."
        Me.BFechaMinima.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(13, 43)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(75, 13)
        Me.Label42.TabIndex = 37
        Me.Label42.Tag = ""
        Me.Label42.Text = "Fecha máxima"
        '
        'TFechaMaxima
        '
        Me.TFechaMaxima.Location = New System.Drawing.Point(93, 40)
        Me.TFechaMaxima.Name = "TFechaMaxima"
        Me.TFechaMaxima.Size = New System.Drawing.Size(107, 20)
        Me.TFechaMaxima.TabIndex = 38
        Me.TFechaMaxima.Tag = "FechaMaxima"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(13, 22)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(74, 13)
        Me.Label43.TabIndex = 40
        Me.Label43.Tag = ""
        Me.Label43.Text = "Fecha mínima"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.TDiasFechaMinima)
        Me.GroupBox15.Controls.Add(Me.Label52)
        Me.GroupBox15.Controls.Add(Me.TDiasFechaMaxima)
        Me.GroupBox15.Controls.Add(Me.Label56)
        Me.GroupBox15.Location = New System.Drawing.Point(19, 19)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(295, 67)
        Me.GroupBox15.TabIndex = 43
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "RELATIVAS: Respecto a la fecha actual"
        '
        'TDiasFechaMinima
        '
        Me.TDiasFechaMinima.Location = New System.Drawing.Point(181, 19)
        Me.TDiasFechaMinima.Name = "TDiasFechaMinima"
        Me.TDiasFechaMinima.Size = New System.Drawing.Size(78, 20)
        Me.TDiasFechaMinima.TabIndex = 45
        Me.TDiasFechaMinima.Tag = "DiasFechaMinima"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(14, 43)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(166, 13)
        Me.Label52.TabIndex = 42
        Me.Label52.Tag = ""
        Me.Label52.Text = "Días posteriores a la fecha actual"
        '
        'TDiasFechaMaxima
        '
        Me.TDiasFechaMaxima.Location = New System.Drawing.Point(181, 40)
        Me.TDiasFechaMaxima.Name = "TDiasFechaMaxima"
        Me.TDiasFechaMaxima.Size = New System.Drawing.Size(78, 20)
        Me.TDiasFechaMaxima.TabIndex = 43
        Me.TDiasFechaMaxima.Tag = "DiasFechaMaxima"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(14, 23)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(161, 13)
        Me.Label56.TabIndex = 44
        Me.Label56.Tag = ""
        Me.Label56.Text = "Días anteriores a la fecha actual"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 109)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(666, 65)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(123, 13)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(141, 21)
        Me.ComboBox1.TabIndex = 36
        Me.ComboBox1.Tag = "FormatoPeso"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(16, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 13)
        Me.Label17.TabIndex = 35
        Me.Label17.Tag = ""
        Me.Label17.Text = "Formato de pesos"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.ComboBox2)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.CoDelegacion)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(666, 97)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Valores por defecto"
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(123, 35)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(141, 21)
        Me.ComboBox2.TabIndex = 38
        Me.ComboBox2.Tag = "MonedaDefecto"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(16, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(46, 13)
        Me.Label18.TabIndex = 37
        Me.Label18.Tag = ""
        Me.Label18.Text = "Moneda"
        '
        'CoDelegacion
        '
        Me.CoDelegacion.FormattingEnabled = True
        Me.CoDelegacion.Location = New System.Drawing.Point(123, 13)
        Me.CoDelegacion.Name = "CoDelegacion"
        Me.CoDelegacion.Size = New System.Drawing.Size(141, 21)
        Me.CoDelegacion.TabIndex = 36
        Me.CoDelegacion.Tag = "DelegacionDefecto"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(16, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(61, 13)
        Me.Label16.TabIndex = 35
        Me.Label16.Tag = ""
        Me.Label16.Text = "Delegación"
        '
        'TabCompras
        '
        Me.TabCompras.Controls.Add(Me.GrVarios)
        Me.TabCompras.Controls.Add(Me.GroupBox11)
        Me.TabCompras.Controls.Add(Me.GrTarifaC)
        Me.TabCompras.Controls.Add(Me.GroupBox6)
        Me.TabCompras.Location = New System.Drawing.Point(4, 22)
        Me.TabCompras.Name = "TabCompras"
        Me.TabCompras.Size = New System.Drawing.Size(678, 432)
        Me.TabCompras.TabIndex = 3
        Me.TabCompras.Text = "Compras"
        Me.TabCompras.UseVisualStyleBackColor = True
        '
        'GrVarios
        '
        Me.GrVarios.Controls.Add(Me.CoComercialInterno)
        Me.GrVarios.Controls.Add(Me.Label49)
        Me.GrVarios.Controls.Add(Me.CoAgente3)
        Me.GrVarios.Controls.Add(Me.Label48)
        Me.GrVarios.Controls.Add(Me.CoAgente2)
        Me.GrVarios.Controls.Add(Me.Label47)
        Me.GrVarios.Controls.Add(Me.CoCentroCoste)
        Me.GrVarios.Controls.Add(Me.Label46)
        Me.GrVarios.Controls.Add(Me.CoAgente)
        Me.GrVarios.Controls.Add(Me.Label50)
        Me.GrVarios.Location = New System.Drawing.Point(486, 99)
        Me.GrVarios.Name = "GrVarios"
        Me.GrVarios.Size = New System.Drawing.Size(182, 141)
        Me.GrVarios.TabIndex = 46
        Me.GrVarios.TabStop = False
        Me.GrVarios.Text = "Varios"
        Me.GrVarios.Visible = False
        '
        'CoComercialInterno
        '
        Me.CoComercialInterno.FormattingEnabled = True
        Me.CoComercialInterno.Location = New System.Drawing.Point(78, 89)
        Me.CoComercialInterno.Name = "CoComercialInterno"
        Me.CoComercialInterno.Size = New System.Drawing.Size(98, 21)
        Me.CoComercialInterno.TabIndex = 35
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(6, 92)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(66, 13)
        Me.Label49.TabIndex = 34
        Me.Label49.Text = "Com. interno"
        '
        'CoAgente3
        '
        Me.CoAgente3.FormattingEnabled = True
        Me.CoAgente3.Location = New System.Drawing.Point(78, 67)
        Me.CoAgente3.Name = "CoAgente3"
        Me.CoAgente3.Size = New System.Drawing.Size(98, 21)
        Me.CoAgente3.TabIndex = 33
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(6, 70)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(50, 13)
        Me.Label48.TabIndex = 32
        Me.Label48.Text = "Agente 3"
        '
        'CoAgente2
        '
        Me.CoAgente2.FormattingEnabled = True
        Me.CoAgente2.Location = New System.Drawing.Point(78, 45)
        Me.CoAgente2.Name = "CoAgente2"
        Me.CoAgente2.Size = New System.Drawing.Size(98, 21)
        Me.CoAgente2.TabIndex = 31
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 48)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(50, 13)
        Me.Label47.TabIndex = 30
        Me.Label47.Text = "Agente 2"
        '
        'CoCentroCoste
        '
        Me.CoCentroCoste.FormattingEnabled = True
        Me.CoCentroCoste.Location = New System.Drawing.Point(78, 111)
        Me.CoCentroCoste.Name = "CoCentroCoste"
        Me.CoCentroCoste.Size = New System.Drawing.Size(98, 21)
        Me.CoCentroCoste.TabIndex = 29
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 114)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(67, 13)
        Me.Label46.TabIndex = 28
        Me.Label46.Text = "Centro coste"
        '
        'CoAgente
        '
        Me.CoAgente.FormattingEnabled = True
        Me.CoAgente.Location = New System.Drawing.Point(78, 23)
        Me.CoAgente.Name = "CoAgente"
        Me.CoAgente.Size = New System.Drawing.Size(98, 21)
        Me.CoAgente.TabIndex = 27
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 26)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(41, 13)
        Me.Label50.TabIndex = 26
        Me.Label50.Text = "Agente"
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.CoTipoIvaCompras)
        Me.GroupBox11.Controls.Add(Me.Label51)
        Me.GroupBox11.Controls.Add(Me.CoTipoOperacionCompra)
        Me.GroupBox11.Controls.Add(Me.Label53)
        Me.GroupBox11.Location = New System.Drawing.Point(3, 210)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(289, 74)
        Me.GroupBox11.TabIndex = 45
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Impuestos"
        '
        'CoTipoIvaCompras
        '
        Me.CoTipoIvaCompras.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoIvaCompras.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoIvaCompras.FormattingEnabled = True
        Me.CoTipoIvaCompras.Location = New System.Drawing.Point(110, 45)
        Me.CoTipoIvaCompras.Name = "CoTipoIvaCompras"
        Me.CoTipoIvaCompras.Size = New System.Drawing.Size(167, 22)
        Me.CoTipoIvaCompras.TabIndex = 27
        Me.CoTipoIvaCompras.Tag = "TipoIvaCompra"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(11, 47)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(88, 13)
        Me.Label51.TabIndex = 26
        Me.Label51.Text = "Tipo iva compras"
        '
        'CoTipoOperacionCompra
        '
        Me.CoTipoOperacionCompra.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoOperacionCompra.DropDownWidth = 250
        Me.CoTipoOperacionCompra.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoOperacionCompra.FormattingEnabled = True
        Me.CoTipoOperacionCompra.Location = New System.Drawing.Point(110, 22)
        Me.CoTipoOperacionCompra.Name = "CoTipoOperacionCompra"
        Me.CoTipoOperacionCompra.Size = New System.Drawing.Size(167, 22)
        Me.CoTipoOperacionCompra.TabIndex = 24
        Me.CoTipoOperacionCompra.Tag = "RegIvaCompra"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(11, 26)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(93, 13)
        Me.Label53.TabIndex = 20
        Me.Label53.Text = "Tipo de operación"
        '
        'GrTarifaC
        '
        Me.GrTarifaC.Controls.Add(Me.TTarifaCFecha)
        Me.GrTarifaC.Controls.Add(Me.RaTarifaCFechaDoc)
        Me.GrTarifaC.Controls.Add(Me.RaTarifaCFechaPedido)
        Me.GrTarifaC.Controls.Add(Me.RaTarifaCFechaStr)
        Me.GrTarifaC.Controls.Add(Me.RaTarifaCFechaSistema)
        Me.GrTarifaC.Location = New System.Drawing.Point(3, 99)
        Me.GrTarifaC.Name = "GrTarifaC"
        Me.GrTarifaC.Size = New System.Drawing.Size(289, 104)
        Me.GrTarifaC.TabIndex = 43
        Me.GrTarifaC.TabStop = False
        Me.GrTarifaC.Text = "Cálculo de tarifas en documentos"
        '
        'TTarifaCFecha
        '
        Me.TTarifaCFecha.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TTarifaCFecha.Location = New System.Drawing.Point(224, 16)
        Me.TTarifaCFecha.Name = "TTarifaCFecha"
        Me.TTarifaCFecha.Size = New System.Drawing.Size(53, 20)
        Me.TTarifaCFecha.TabIndex = 6
        Me.TTarifaCFecha.Tag = "TarifaCFecha"
        Me.TTarifaCFecha.Visible = False
        '
        'RaTarifaCFechaDoc
        '
        Me.RaTarifaCFechaDoc.AutoSize = True
        Me.RaTarifaCFechaDoc.Location = New System.Drawing.Point(9, 81)
        Me.RaTarifaCFechaDoc.Name = "RaTarifaCFechaDoc"
        Me.RaTarifaCFechaDoc.Size = New System.Drawing.Size(126, 17)
        Me.RaTarifaCFechaDoc.TabIndex = 3
        Me.RaTarifaCFechaDoc.TabStop = True
        Me.RaTarifaCFechaDoc.Text = "Fecha de documento"
        Me.RaTarifaCFechaDoc.UseVisualStyleBackColor = True
        '
        'RaTarifaCFechaPedido
        '
        Me.RaTarifaCFechaPedido.AutoSize = True
        Me.RaTarifaCFechaPedido.Location = New System.Drawing.Point(9, 59)
        Me.RaTarifaCFechaPedido.Name = "RaTarifaCFechaPedido"
        Me.RaTarifaCFechaPedido.Size = New System.Drawing.Size(268, 17)
        Me.RaTarifaCFechaPedido.TabIndex = 2
        Me.RaTarifaCFechaPedido.TabStop = True
        Me.RaTarifaCFechaPedido.Text = "Fecha de pedido (o del cocumento en su ausencia)"
        Me.RaTarifaCFechaPedido.UseVisualStyleBackColor = True
        '
        'RaTarifaCFechaStr
        '
        Me.RaTarifaCFechaStr.AutoSize = True
        Me.RaTarifaCFechaStr.Location = New System.Drawing.Point(9, 37)
        Me.RaTarifaCFechaStr.Name = "RaTarifaCFechaStr"
        Me.RaTarifaCFechaStr.Size = New System.Drawing.Size(143, 17)
        Me.RaTarifaCFechaStr.TabIndex = 1
        Me.RaTarifaCFechaStr.TabStop = True
        Me.RaTarifaCFechaStr.Text = "Fecha de LorvaRa"
        Me.RaTarifaCFechaStr.UseVisualStyleBackColor = True
        '
        'RaTarifaCFechaSistema
        '
        Me.RaTarifaCFechaSistema.AutoSize = True
        Me.RaTarifaCFechaSistema.Location = New System.Drawing.Point(9, 17)
        Me.RaTarifaCFechaSistema.Name = "RaTarifaCFechaSistema"
        Me.RaTarifaCFechaSistema.Size = New System.Drawing.Size(108, 17)
        Me.RaTarifaCFechaSistema.TabIndex = 0
        Me.RaTarifaCFechaSistema.TabStop = True
        Me.RaTarifaCFechaSistema.Text = "Fecha de sistema"
        Me.RaTarifaCFechaSistema.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.CoFormaPago)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.ComboBox5)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.Label35)
        Me.GroupBox6.Controls.Add(Me.ComboBox3)
        Me.GroupBox6.Controls.Add(Me.Label25)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(664, 90)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Valores por defecto"
        '
        'CoFormaPago
        '
        Me.CoFormaPago.FormattingEnabled = True
        Me.CoFormaPago.Location = New System.Drawing.Point(117, 63)
        Me.CoFormaPago.Name = "CoFormaPago"
        Me.CoFormaPago.Size = New System.Drawing.Size(88, 21)
        Me.CoFormaPago.TabIndex = 45
        Me.CoFormaPago.Tag = "FormaPagoCompra"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 66)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(63, 13)
        Me.Label44.TabIndex = 44
        Me.Label44.Text = "Forma pago"
        '
        'ComboBox5
        '
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Location = New System.Drawing.Point(117, 41)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox5.TabIndex = 41
        Me.ComboBox5.Tag = "TarifaCompra"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 44)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(34, 13)
        Me.Label40.TabIndex = 40
        Me.Label40.Tag = ""
        Me.Label40.Text = "Tarifa"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label35.Location = New System.Drawing.Point(211, 22)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(358, 13)
        Me.Label35.TabIndex = 39
        Me.Label35.Tag = ""
        Me.Label35.Text = "Parámetro TipoProveDefecto para personalizar por puesto, usuario o perfil."
        '
        'ComboBox3
        '
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(117, 19)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox3.TabIndex = 38
        Me.ComboBox3.Tag = "TipoProDefecto"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(6, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(94, 13)
        Me.Label25.TabIndex = 37
        Me.Label25.Tag = ""
        Me.Label25.Text = "Tipo de proveedor"
        '
        'TabVentas
        '
        Me.TabVentas.Controls.Add(Me.GroupBox13)
        Me.TabVentas.Controls.Add(Me.GroupBox14)
        Me.TabVentas.Controls.Add(Me.GroupBox8)
        Me.TabVentas.Controls.Add(Me.GroupBox7)
        Me.TabVentas.Location = New System.Drawing.Point(4, 22)
        Me.TabVentas.Name = "TabVentas"
        Me.TabVentas.Size = New System.Drawing.Size(678, 432)
        Me.TabVentas.TabIndex = 2
        Me.TabVentas.Text = "Ventas"
        Me.TabVentas.UseVisualStyleBackColor = True
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.ComboBox11)
        Me.GroupBox13.Controls.Add(Me.Label55)
        Me.GroupBox13.Controls.Add(Me.ComboBox12)
        Me.GroupBox13.Controls.Add(Me.Label58)
        Me.GroupBox13.Controls.Add(Me.ComboBox13)
        Me.GroupBox13.Controls.Add(Me.Label59)
        Me.GroupBox13.Controls.Add(Me.ComboBox14)
        Me.GroupBox13.Controls.Add(Me.Label60)
        Me.GroupBox13.Controls.Add(Me.ComboBox15)
        Me.GroupBox13.Controls.Add(Me.Label61)
        Me.GroupBox13.Location = New System.Drawing.Point(486, 100)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(182, 141)
        Me.GroupBox13.TabIndex = 48
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Varios"
        Me.GroupBox13.Visible = False
        '
        'ComboBox11
        '
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Location = New System.Drawing.Point(78, 89)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(98, 21)
        Me.ComboBox11.TabIndex = 35
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 92)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(66, 13)
        Me.Label55.TabIndex = 34
        Me.Label55.Text = "Com. interno"
        '
        'ComboBox12
        '
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Location = New System.Drawing.Point(78, 67)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(98, 21)
        Me.ComboBox12.TabIndex = 33
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 70)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(50, 13)
        Me.Label58.TabIndex = 32
        Me.Label58.Text = "Agente 3"
        '
        'ComboBox13
        '
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Location = New System.Drawing.Point(78, 45)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(98, 21)
        Me.ComboBox13.TabIndex = 31
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(6, 48)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(50, 13)
        Me.Label59.TabIndex = 30
        Me.Label59.Text = "Agente 2"
        '
        'ComboBox14
        '
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Location = New System.Drawing.Point(78, 111)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(98, 21)
        Me.ComboBox14.TabIndex = 29
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(6, 114)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(67, 13)
        Me.Label60.TabIndex = 28
        Me.Label60.Text = "Centro coste"
        '
        'ComboBox15
        '
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Location = New System.Drawing.Point(78, 23)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(98, 21)
        Me.ComboBox15.TabIndex = 27
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(6, 26)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(41, 13)
        Me.Label61.TabIndex = 26
        Me.Label61.Text = "Agente"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.CoTipoIvaVentas)
        Me.GroupBox14.Controls.Add(Me.Label54)
        Me.GroupBox14.Controls.Add(Me.CoTipoOperacionVenta)
        Me.GroupBox14.Controls.Add(Me.Label63)
        Me.GroupBox14.Location = New System.Drawing.Point(3, 210)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(289, 75)
        Me.GroupBox14.TabIndex = 47
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Impuestos"
        '
        'CoTipoIvaVentas
        '
        Me.CoTipoIvaVentas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoIvaVentas.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoIvaVentas.FormattingEnabled = True
        Me.CoTipoIvaVentas.Location = New System.Drawing.Point(110, 45)
        Me.CoTipoIvaVentas.Name = "CoTipoIvaVentas"
        Me.CoTipoIvaVentas.Size = New System.Drawing.Size(167, 22)
        Me.CoTipoIvaVentas.TabIndex = 29
        Me.CoTipoIvaVentas.Tag = "TipoIvaVenta"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(11, 47)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(80, 13)
        Me.Label54.TabIndex = 28
        Me.Label54.Text = "Tipo iva ventas"
        '
        'CoTipoOperacionVenta
        '
        Me.CoTipoOperacionVenta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipoOperacionVenta.DropDownWidth = 250
        Me.CoTipoOperacionVenta.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTipoOperacionVenta.FormattingEnabled = True
        Me.CoTipoOperacionVenta.Location = New System.Drawing.Point(110, 22)
        Me.CoTipoOperacionVenta.Name = "CoTipoOperacionVenta"
        Me.CoTipoOperacionVenta.Size = New System.Drawing.Size(167, 22)
        Me.CoTipoOperacionVenta.TabIndex = 24
        Me.CoTipoOperacionVenta.Tag = "RegIvaVenta"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(11, 26)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(93, 13)
        Me.Label63.TabIndex = 20
        Me.Label63.Text = "Tipo de operación"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TTarifaVFecha)
        Me.GroupBox8.Controls.Add(Me.RaTarifaVFechaDoc)
        Me.GroupBox8.Controls.Add(Me.RaTarifaVFechaPedido)
        Me.GroupBox8.Controls.Add(Me.RaTarifaVFechaStr)
        Me.GroupBox8.Controls.Add(Me.RaTarifaVFechaSistema)
        Me.GroupBox8.Location = New System.Drawing.Point(3, 100)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(289, 104)
        Me.GroupBox8.TabIndex = 44
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Cálculo de tarifas en documentos"
        '
        'TTarifaVFecha
        '
        Me.TTarifaVFecha.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TTarifaVFecha.Location = New System.Drawing.Point(224, 16)
        Me.TTarifaVFecha.Name = "TTarifaVFecha"
        Me.TTarifaVFecha.Size = New System.Drawing.Size(53, 20)
        Me.TTarifaVFecha.TabIndex = 7
        Me.TTarifaVFecha.Tag = "TarifaVFecha"
        Me.TTarifaVFecha.Visible = False
        '
        'RaTarifaVFechaDoc
        '
        Me.RaTarifaVFechaDoc.AutoSize = True
        Me.RaTarifaVFechaDoc.Location = New System.Drawing.Point(9, 81)
        Me.RaTarifaVFechaDoc.Name = "RaTarifaVFechaDoc"
        Me.RaTarifaVFechaDoc.Size = New System.Drawing.Size(126, 17)
        Me.RaTarifaVFechaDoc.TabIndex = 3
        Me.RaTarifaVFechaDoc.TabStop = True
        Me.RaTarifaVFechaDoc.Text = "Fecha de documento"
        Me.RaTarifaVFechaDoc.UseVisualStyleBackColor = True
        '
        'RaTarifaVFechaPedido
        '
        Me.RaTarifaVFechaPedido.AutoSize = True
        Me.RaTarifaVFechaPedido.Location = New System.Drawing.Point(9, 59)
        Me.RaTarifaVFechaPedido.Name = "RaTarifaVFechaPedido"
        Me.RaTarifaVFechaPedido.Size = New System.Drawing.Size(268, 17)
        Me.RaTarifaVFechaPedido.TabIndex = 2
        Me.RaTarifaVFechaPedido.TabStop = True
        Me.RaTarifaVFechaPedido.Text = "Fecha de pedido (o del cocumento en su ausencia)"
        Me.RaTarifaVFechaPedido.UseVisualStyleBackColor = True
        '
        'RaTarifaVFechaStr
        '
        Me.RaTarifaVFechaStr.AutoSize = True
        Me.RaTarifaVFechaStr.Location = New System.Drawing.Point(9, 37)
        Me.RaTarifaVFechaStr.Name = "RaTarifaVFechaStr"
        Me.RaTarifaVFechaStr.Size = New System.Drawing.Size(143, 17)
        Me.RaTarifaVFechaStr.TabIndex = 1
        Me.RaTarifaVFechaStr.TabStop = True
        Me.RaTarifaVFechaStr.Text = "Fecha de LorvaRa"
        Me.RaTarifaVFechaStr.UseVisualStyleBackColor = True
        '
        'RaTarifaVFechaSistema
        '
        Me.RaTarifaVFechaSistema.AutoSize = True
        Me.RaTarifaVFechaSistema.Location = New System.Drawing.Point(9, 17)
        Me.RaTarifaVFechaSistema.Name = "RaTarifaVFechaSistema"
        Me.RaTarifaVFechaSistema.Size = New System.Drawing.Size(108, 17)
        Me.RaTarifaVFechaSistema.TabIndex = 0
        Me.RaTarifaVFechaSistema.TabStop = True
        Me.RaTarifaVFechaSistema.Text = "Fecha de sistema"
        Me.RaTarifaVFechaSistema.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ComboBox7)
        Me.GroupBox7.Controls.Add(Me.Label45)
        Me.GroupBox7.Controls.Add(Me.ComboBox6)
        Me.GroupBox7.Controls.Add(Me.Label41)
        Me.GroupBox7.Controls.Add(Me.Label36)
        Me.GroupBox7.Controls.Add(Me.ComboBox4)
        Me.GroupBox7.Controls.Add(Me.Label26)
        Me.GroupBox7.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(664, 91)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Valores por defecto"
        '
        'ComboBox7
        '
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Location = New System.Drawing.Point(110, 63)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox7.TabIndex = 47
        Me.ComboBox7.Tag = "FormaPagoVenta"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(6, 66)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(63, 13)
        Me.Label45.TabIndex = 46
        Me.Label45.Text = "Forma pago"
        '
        'ComboBox6
        '
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Location = New System.Drawing.Point(110, 41)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox6.TabIndex = 43
        Me.ComboBox6.Tag = "TarifaVenta"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 44)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(34, 13)
        Me.Label41.TabIndex = 42
        Me.Label41.Tag = ""
        Me.Label41.Text = "Tarifa"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label36.Location = New System.Drawing.Point(204, 22)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(362, 13)
        Me.Label36.TabIndex = 40
        Me.Label36.Tag = ""
        Me.Label36.Text = "Parámetro TipoClienteDefecto para personalizar por puesto, usuario o perfil."
        '
        'ComboBox4
        '
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Location = New System.Drawing.Point(110, 19)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(88, 21)
        Me.ComboBox4.TabIndex = 38
        Me.ComboBox4.Tag = "TipoCliDefecto"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(77, 13)
        Me.Label26.TabIndex = 37
        Me.Label26.Tag = ""
        Me.Label26.Text = "Tipo de cliente"
        '
        'TabConexion
        '
        Me.TabConexion.Controls.Add(Me.GroupBox10)
        Me.TabConexion.Controls.Add(Me.GroupBox9)
        Me.TabConexion.Controls.Add(Me.GrConexionPrincipal)
        Me.TabConexion.Location = New System.Drawing.Point(4, 22)
        Me.TabConexion.Name = "TabConexion"
        Me.TabConexion.Size = New System.Drawing.Size(678, 432)
        Me.TabConexion.TabIndex = 4
        Me.TabConexion.Text = "Conexión"
        Me.TabConexion.UseVisualStyleBackColor = True
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.GroupBox17)
        Me.GroupBox10.Controls.Add(Me.TextBox29)
        Me.GroupBox10.Controls.Add(Me.Label34)
        Me.GroupBox10.Controls.Add(Me.TextBox28)
        Me.GroupBox10.Controls.Add(Me.Label33)
        Me.GroupBox10.Controls.Add(Me.TextBox27)
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 293)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(664, 118)
        Me.GroupBox10.TabIndex = 4
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Nexus"
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.TextBox22)
        Me.GroupBox17.Controls.Add(Me.Label64)
        Me.GroupBox17.Controls.Add(Me.Label57)
        Me.GroupBox17.Controls.Add(Me.TextBox21)
        Me.GroupBox17.Controls.Add(Me.TTipoContable)
        Me.GroupBox17.Controls.Add(Me.Label62)
        Me.GroupBox17.Location = New System.Drawing.Point(410, 12)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(220, 100)
        Me.GroupBox17.TabIndex = 55
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Tipo contable"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(124, 63)
        Me.TextBox22.MaxLength = 50
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(66, 20)
        Me.TextBox22.TabIndex = 56
        Me.TextBox22.Tag = "CampoTipoContableProNexus"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 66)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(117, 13)
        Me.Label64.TabIndex = 55
        Me.Label64.Tag = ""
        Me.Label64.Text = "Campo en proveedores"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(6, 24)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(72, 13)
        Me.Label57.TabIndex = 51
        Me.Label57.Tag = ""
        Me.Label57.Text = "Tipo contable"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(124, 42)
        Me.TextBox21.MaxLength = 50
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(66, 20)
        Me.TextBox21.TabIndex = 54
        Me.TextBox21.Tag = "CampoTipoContableCliNexus"
        '
        'TTipoContable
        '
        Me.TTipoContable.Location = New System.Drawing.Point(124, 21)
        Me.TTipoContable.MaxLength = 3
        Me.TTipoContable.Name = "TTipoContable"
        Me.TTipoContable.Size = New System.Drawing.Size(66, 20)
        Me.TTipoContable.TabIndex = 52
        Me.TTipoContable.Tag = "TipoContableNexus"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(6, 45)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(94, 13)
        Me.Label62.TabIndex = 53
        Me.Label62.Tag = ""
        Me.Label62.Text = "Campo en clientes"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(159, 75)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(245, 20)
        Me.TextBox29.TabIndex = 50
        Me.TextBox29.Tag = "ConexionNexus"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(64, 78)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(90, 13)
        Me.Label34.TabIndex = 49
        Me.Label34.Tag = ""
        Me.Label34.Text = "Cadena conexión"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(159, 54)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(245, 20)
        Me.TextBox28.TabIndex = 48
        Me.TextBox28.Tag = "EmpresaNexus"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(64, 57)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(81, 13)
        Me.Label33.TabIndex = 47
        Me.Label33.Tag = ""
        Me.Label33.Text = "Empresa Nexus"
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(159, 33)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(245, 20)
        Me.TextBox27.TabIndex = 46
        Me.TextBox27.Tag = "BaseDatosNexus"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(64, 36)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(70, 13)
        Me.Label32.TabIndex = 45
        Me.Label32.Tag = ""
        Me.Label32.Text = "BBDD Nexus"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox20)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Location = New System.Drawing.Point(3, 214)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(664, 73)
        Me.GroupBox9.TabIndex = 3
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Conexión a la base de datos de datos antiguos"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(159, 33)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(245, 20)
        Me.TextBox20.TabIndex = 46
        Me.TextBox20.Tag = "BaseDatosBak"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(64, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(59, 13)
        Me.Label24.TabIndex = 45
        Me.Label24.Tag = ""
        Me.Label24.Text = "BBDD Bak"
        '
        'GrConexionPrincipal
        '
        Me.GrConexionPrincipal.Controls.Add(Me.LConexion)
        Me.GrConexionPrincipal.Controls.Add(Me.TConexion)
        Me.GrConexionPrincipal.Controls.Add(Me.ChComprobarEstructura)
        Me.GrConexionPrincipal.Controls.Add(Me.TextBox25)
        Me.GrConexionPrincipal.Controls.Add(Me.Label31)
        Me.GrConexionPrincipal.Controls.Add(Me.TPassword)
        Me.GrConexionPrincipal.Controls.Add(Me.Label30)
        Me.GrConexionPrincipal.Controls.Add(Me.TUsuario)
        Me.GrConexionPrincipal.Controls.Add(Me.Label29)
        Me.GrConexionPrincipal.Controls.Add(Me.TBaseDatos)
        Me.GrConexionPrincipal.Controls.Add(Me.Label28)
        Me.GrConexionPrincipal.Controls.Add(Me.TServidorSql)
        Me.GrConexionPrincipal.Controls.Add(Me.Label27)
        Me.GrConexionPrincipal.Location = New System.Drawing.Point(3, 3)
        Me.GrConexionPrincipal.Name = "GrConexionPrincipal"
        Me.GrConexionPrincipal.Size = New System.Drawing.Size(664, 205)
        Me.GrConexionPrincipal.TabIndex = 2
        Me.GrConexionPrincipal.TabStop = False
        Me.GrConexionPrincipal.Text = "Conexión principal"
        '
        'LConexion
        '
        Me.LConexion.AutoSize = True
        Me.LConexion.Location = New System.Drawing.Point(49, 170)
        Me.LConexion.Name = "LConexion"
        Me.LConexion.Size = New System.Drawing.Size(105, 13)
        Me.LConexion.TabIndex = 50
        Me.LConexion.Tag = ""
        Me.LConexion.Text = "Cadena de conexión"
        '
        'TConexion
        '
        Me.TConexion.Enabled = False
        Me.TConexion.Location = New System.Drawing.Point(159, 167)
        Me.TConexion.Name = "TConexion"
        Me.TConexion.Size = New System.Drawing.Size(499, 20)
        Me.TConexion.TabIndex = 49
        Me.TConexion.Tag = "Conexion"
        '
        'ChComprobarEstructura
        '
        Me.ChComprobarEstructura.AutoSize = True
        Me.ChComprobarEstructura.Location = New System.Drawing.Point(159, 143)
        Me.ChComprobarEstructura.Name = "ChComprobarEstructura"
        Me.ChComprobarEstructura.Size = New System.Drawing.Size(198, 17)
        Me.ChComprobarEstructura.TabIndex = 5
        Me.ChComprobarEstructura.Tag = "NoComprobarEstructura"
        Me.ChComprobarEstructura.Text = "Omitir comprobación de la estructura"
        Me.ChComprobarEstructura.UseVisualStyleBackColor = True
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(159, 119)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(245, 20)
        Me.TextBox25.TabIndex = 48
        Me.TextBox25.Tag = "Orden"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(64, 122)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(36, 13)
        Me.Label31.TabIndex = 47
        Me.Label31.Tag = ""
        Me.Label31.Text = "Orden"
        '
        'TPassword
        '
        Me.TPassword.Location = New System.Drawing.Point(159, 98)
        Me.TPassword.Name = "TPassword"
        Me.TPassword.Size = New System.Drawing.Size(245, 20)
        Me.TPassword.TabIndex = 44
        Me.TPassword.Tag = "Password"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(64, 101)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(61, 13)
        Me.Label30.TabIndex = 43
        Me.Label30.Tag = ""
        Me.Label30.Text = "Contraseña"
        '
        'TUsuario
        '
        Me.TUsuario.Location = New System.Drawing.Point(159, 77)
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.Size = New System.Drawing.Size(245, 20)
        Me.TUsuario.TabIndex = 42
        Me.TUsuario.Tag = "Usuario"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(64, 80)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(43, 13)
        Me.Label29.TabIndex = 41
        Me.Label29.Tag = ""
        Me.Label29.Text = "Usuario"
        '
        'TBaseDatos
        '
        Me.TBaseDatos.Location = New System.Drawing.Point(159, 56)
        Me.TBaseDatos.Name = "TBaseDatos"
        Me.TBaseDatos.Size = New System.Drawing.Size(245, 20)
        Me.TBaseDatos.TabIndex = 40
        Me.TBaseDatos.Tag = "BaseDatos"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(64, 59)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(75, 13)
        Me.Label28.TabIndex = 39
        Me.Label28.Tag = ""
        Me.Label28.Text = "Base de datos"
        '
        'TServidorSql
        '
        Me.TServidorSql.Location = New System.Drawing.Point(159, 35)
        Me.TServidorSql.Name = "TServidorSql"
        Me.TServidorSql.Size = New System.Drawing.Size(245, 20)
        Me.TServidorSql.TabIndex = 38
        Me.TServidorSql.Tag = "Servidor"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(64, 38)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 13)
        Me.Label27.TabIndex = 37
        Me.Label27.Tag = ""
        Me.Label27.Text = "Servidor SQL"
        '
        'TabImagenes
        '
        Me.TabImagenes.Controls.Add(Me.TabImagen)
        Me.TabImagenes.Location = New System.Drawing.Point(4, 22)
        Me.TabImagenes.Name = "TabImagenes"
        Me.TabImagenes.Size = New System.Drawing.Size(678, 432)
        Me.TabImagenes.TabIndex = 6
        Me.TabImagenes.Text = "Imágenes"
        Me.TabImagenes.UseVisualStyleBackColor = True
        '
        'TabImagen
        '
        Me.TabImagen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabImagen.Controls.Add(Me.TabFondo)
        Me.TabImagen.Controls.Add(Me.TabLogo)
        Me.TabImagen.Controls.Add(Me.TabSello)
        Me.TabImagen.Location = New System.Drawing.Point(3, 3)
        Me.TabImagen.Name = "TabImagen"
        Me.TabImagen.SelectedIndex = 0
        Me.TabImagen.Size = New System.Drawing.Size(672, 426)
        Me.TabImagen.TabIndex = 0
        '
        'TabFondo
        '
        Me.TabFondo.Controls.Add(Me.LColorFondo)
        Me.TabFondo.Controls.Add(Me.LLColorFondo)
        Me.TabFondo.Controls.Add(Me.PImagenFondo)
        Me.TabFondo.Controls.Add(Me.BImagenFondo)
        Me.TabFondo.Controls.Add(Me.Label37)
        Me.TabFondo.Controls.Add(Me.TImagenFondo)
        Me.TabFondo.Location = New System.Drawing.Point(4, 22)
        Me.TabFondo.Name = "TabFondo"
        Me.TabFondo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFondo.Size = New System.Drawing.Size(664, 400)
        Me.TabFondo.TabIndex = 0
        Me.TabFondo.Text = "Fondo"
        Me.TabFondo.UseVisualStyleBackColor = True
        '
        'LColorFondo
        '
        Me.LColorFondo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LColorFondo.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.LColorFondo.Location = New System.Drawing.Point(613, 11)
        Me.LColorFondo.Name = "LColorFondo"
        Me.LColorFondo.Size = New System.Drawing.Size(45, 20)
        Me.LColorFondo.TabIndex = 26
        Me.LColorFondo.Tag = ""
        '
        'LLColorFondo
        '
        Me.LLColorFondo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LLColorFondo.AutoSize = True
        Me.LLColorFondo.Location = New System.Drawing.Point(534, 15)
        Me.LLColorFondo.Name = "LLColorFondo"
        Me.LLColorFondo.Size = New System.Drawing.Size(76, 13)
        Me.LLColorFondo.TabIndex = 25
        Me.LLColorFondo.Tag = ""
        Me.LLColorFondo.Text = "Color de fondo"
        '
        'PImagenFondo
        '
        Me.PImagenFondo.Location = New System.Drawing.Point(6, 37)
        Me.PImagenFondo.Name = "PImagenFondo"
        Me.PImagenFondo.Size = New System.Drawing.Size(653, 357)
        Me.PImagenFondo.TabIndex = 24
        Me.PImagenFondo.TabStop = False
        '
        'BImagenFondo
        '
        Me.BImagenFondo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BImagenFondo.Location = New System.Drawing.Point(494, 11)
        Me.BImagenFondo.Name = "BImagenFondo"
        Me.BImagenFondo.Size = New System.Drawing.Size(33, 20)
        Me.BImagenFondo.TabIndex = 6
        Me.BImagenFondo.Text = "..."
        Me.BImagenFondo.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(6, 14)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(87, 13)
        Me.Label37.TabIndex = 4
        Me.Label37.Tag = ""
        Me.Label37.Text = "Imágen de fondo"
        '
        'TImagenFondo
        '
        Me.TImagenFondo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TImagenFondo.Location = New System.Drawing.Point(95, 11)
        Me.TImagenFondo.Name = "TImagenFondo"
        Me.TImagenFondo.Size = New System.Drawing.Size(398, 20)
        Me.TImagenFondo.TabIndex = 5
        Me.TImagenFondo.Tag = "ImagenFondo"
        '
        'TabLogo
        '
        Me.TabLogo.Controls.Add(Me.PImagenLogo)
        Me.TabLogo.Controls.Add(Me.BImagenLogo)
        Me.TabLogo.Controls.Add(Me.Label38)
        Me.TabLogo.Controls.Add(Me.TImagenLogo)
        Me.TabLogo.Location = New System.Drawing.Point(4, 22)
        Me.TabLogo.Name = "TabLogo"
        Me.TabLogo.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLogo.Size = New System.Drawing.Size(664, 400)
        Me.TabLogo.TabIndex = 1
        Me.TabLogo.Text = "Logo"
        Me.TabLogo.UseVisualStyleBackColor = True
        '
        'PImagenLogo
        '
        Me.PImagenLogo.Location = New System.Drawing.Point(6, 35)
        Me.PImagenLogo.Name = "PImagenLogo"
        Me.PImagenLogo.Size = New System.Drawing.Size(653, 357)
        Me.PImagenLogo.TabIndex = 28
        Me.PImagenLogo.TabStop = False
        '
        'BImagenLogo
        '
        Me.BImagenLogo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BImagenLogo.Location = New System.Drawing.Point(626, 9)
        Me.BImagenLogo.Name = "BImagenLogo"
        Me.BImagenLogo.Size = New System.Drawing.Size(33, 20)
        Me.BImagenLogo.TabIndex = 27
        Me.BImagenLogo.Text = "..."
        Me.BImagenLogo.UseVisualStyleBackColor = True
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 12)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(31, 13)
        Me.Label38.TabIndex = 25
        Me.Label38.Tag = ""
        Me.Label38.Text = "Logo"
        '
        'TImagenLogo
        '
        Me.TImagenLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TImagenLogo.Location = New System.Drawing.Point(43, 9)
        Me.TImagenLogo.Name = "TImagenLogo"
        Me.TImagenLogo.Size = New System.Drawing.Size(581, 20)
        Me.TImagenLogo.TabIndex = 26
        Me.TImagenLogo.Tag = "ImagenLogo"
        '
        'TabSello
        '
        Me.TabSello.Controls.Add(Me.PImagenSello)
        Me.TabSello.Controls.Add(Me.BImagenSello)
        Me.TabSello.Controls.Add(Me.Label39)
        Me.TabSello.Controls.Add(Me.TImagenSello)
        Me.TabSello.Location = New System.Drawing.Point(4, 22)
        Me.TabSello.Name = "TabSello"
        Me.TabSello.Size = New System.Drawing.Size(664, 400)
        Me.TabSello.TabIndex = 2
        Me.TabSello.Text = "Sello"
        Me.TabSello.UseVisualStyleBackColor = True
        '
        'PImagenSello
        '
        Me.PImagenSello.Location = New System.Drawing.Point(6, 35)
        Me.PImagenSello.Name = "PImagenSello"
        Me.PImagenSello.Size = New System.Drawing.Size(653, 357)
        Me.PImagenSello.TabIndex = 28
        Me.PImagenSello.TabStop = False
        '
        'BImagenSello
        '
        Me.BImagenSello.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BImagenSello.Location = New System.Drawing.Point(626, 9)
        Me.BImagenSello.Name = "BImagenSello"
        Me.BImagenSello.Size = New System.Drawing.Size(33, 20)
        Me.BImagenSello.TabIndex = 27
        Me.BImagenSello.Text = "..."
        Me.BImagenSello.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(6, 12)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(30, 13)
        Me.Label39.TabIndex = 25
        Me.Label39.Tag = ""
        Me.Label39.Text = "Sello"
        '
        'TImagenSello
        '
        Me.TImagenSello.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TImagenSello.Location = New System.Drawing.Point(42, 9)
        Me.TImagenSello.Name = "TImagenSello"
        Me.TImagenSello.Size = New System.Drawing.Size(582, 20)
        Me.TImagenSello.TabIndex = 26
        Me.TImagenSello.Tag = "ImagenSello"
        '
        'TabObservacion
        '
        Me.TabObservacion.Controls.Add(Me.TextBox26)
        Me.TabObservacion.Location = New System.Drawing.Point(4, 22)
        Me.TabObservacion.Name = "TabObservacion"
        Me.TabObservacion.Size = New System.Drawing.Size(678, 432)
        Me.TabObservacion.TabIndex = 5
        Me.TabObservacion.Text = "Observaciones"
        Me.TabObservacion.UseVisualStyleBackColor = True
        '
        'TextBox26
        '
        Me.TextBox26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox26.Location = New System.Drawing.Point(0, 0)
        Me.TextBox26.Multiline = True
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBox26.Size = New System.Drawing.Size(678, 432)
        Me.TextBox26.TabIndex = 39
        Me.TextBox26.Tag = "Observacion"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.LCampo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 499)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(698, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(49, 17)
        Me.ToolStripStatusLabel1.Text = "Campo:"
        '
        'LCampo
        '
        Me.LCampo.Name = "LCampo"
        Me.LCampo.Size = New System.Drawing.Size(13, 17)
        Me.LCampo.Text = ".."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSB_Datos, Me.ToolStripSeparator1, Me.TSB_Grabar, Me.TSB_Cancelar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(698, 25)
        Me.ToolStrip1.TabIndex = 23
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'TSB_Datos
        '
        Me.TSB_Datos.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.TSB_Datos.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DelegacionesMenuItem, Me.CentrosCosteMenuItem, Me.ToolStripSeparator2, Me.ComprobarEstructuraMenuItem})
        Me.TSB_Datos.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Datos.Name = "TSB_Datos"
        Me.TSB_Datos.Size = New System.Drawing.Size(95, 22)
        Me.TSB_Datos.Text = "Datos básicos"
        '
        'DelegacionesMenuItem
        '
        Me.DelegacionesMenuItem.Name = "DelegacionesMenuItem"
        Me.DelegacionesMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.DelegacionesMenuItem.Text = "Delegaciones"
        '
        'CentrosCosteMenuItem
        '
        Me.CentrosCosteMenuItem.Name = "CentrosCosteMenuItem"
        Me.CentrosCosteMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.CentrosCosteMenuItem.Text = "Centros de coste"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(188, 6)
        '
        'ComprobarEstructuraMenuItem
        '
        Me.ComprobarEstructuraMenuItem.Name = "ComprobarEstructuraMenuItem"
        Me.ComprobarEstructuraMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.ComprobarEstructuraMenuItem.Text = "Comprobar estructura"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Grabar
        '
        Me.TSB_Grabar.Image = My.Resources.Imagenes.saveHS
        Me.TSB_Grabar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Grabar.Name = "TSB_Grabar"
        Me.TSB_Grabar.Size = New System.Drawing.Size(127, 22)
        Me.TSB_Grabar.Text = "(F3) &Grabar y cerrar"
        '
        'TSB_Cancelar
        '
        Me.TSB_Cancelar.Image = My.Resources.Imagenes.Cancelar
        Me.TSB_Cancelar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cancelar.Name = "TSB_Cancelar"
        Me.TSB_Cancelar.Size = New System.Drawing.Size(73, 22)
        Me.TSB_Cancelar.Text = "&Cancelar"
        '
        'FEmpresa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(698, 521)
        Me.ControlBox = False
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.TabC)
        Me.KeyPreview = True
        Me.Name = "FEmpresa"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Propiedades de la empresa"
        Me.TabC.ResumeLayout(False)
        Me.TabDatos.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabGeneral.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabCompras.ResumeLayout(False)
        Me.GrVarios.ResumeLayout(False)
        Me.GrVarios.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GrTarifaC.ResumeLayout(False)
        Me.GrTarifaC.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.TabVentas.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabConexion.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GrConexionPrincipal.ResumeLayout(False)
        Me.GrConexionPrincipal.PerformLayout()
        Me.TabImagenes.ResumeLayout(False)
        Me.TabImagen.ResumeLayout(False)
        Me.TabFondo.ResumeLayout(False)
        Me.TabFondo.PerformLayout()
        CType(Me.PImagenFondo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabLogo.ResumeLayout(False)
        Me.TabLogo.PerformLayout()
        CType(Me.PImagenLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSello.ResumeLayout(False)
        Me.TabSello.PerformLayout()
        CType(Me.PImagenSello, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabObservacion.ResumeLayout(False)
        Me.TabObservacion.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
