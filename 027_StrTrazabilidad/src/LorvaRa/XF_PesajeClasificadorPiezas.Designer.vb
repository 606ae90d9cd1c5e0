Namespace LorvaRa
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XF_PesajeClasificadorPiezas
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
        Me.PanelControl1 = New DevExpress.XtraEditors.PanelControl()
        Me.BDestino7 = New DevExpress.XtraEditors.SimpleButton()
        Me.BDestino6 = New DevExpress.XtraEditors.SimpleButton()
        Me.BDestino5 = New DevExpress.XtraEditors.SimpleButton()
        Me.BDestino4 = New DevExpress.XtraEditors.SimpleButton()
        Me.BDestino3 = New DevExpress.XtraEditors.SimpleButton()
        Me.BDestino2 = New DevExpress.XtraEditors.SimpleButton()
        Me.BDestino1 = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl2 = New DevExpress.XtraEditors.PanelControl()
        Me.BR = New DevExpress.XtraEditors.SimpleButton()
        Me.BBorrado = New DevExpress.XtraEditors.SimpleButton()
        Me.B0 = New DevExpress.XtraEditors.SimpleButton()
        Me.B3 = New DevExpress.XtraEditors.SimpleButton()
        Me.B2 = New DevExpress.XtraEditors.SimpleButton()
        Me.B1 = New DevExpress.XtraEditors.SimpleButton()
        Me.B6 = New DevExpress.XtraEditors.SimpleButton()
        Me.B5 = New DevExpress.XtraEditors.SimpleButton()
        Me.B4 = New DevExpress.XtraEditors.SimpleButton()
        Me.B9 = New DevExpress.XtraEditors.SimpleButton()
        Me.B8 = New DevExpress.XtraEditors.SimpleButton()
        Me.B7 = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelControl4 = New DevExpress.XtraEditors.PanelControl()
        Me.LCodigo = New DevExpress.XtraEditors.LabelControl()
        Me.LNombreArticulo = New DevExpress.XtraEditors.LabelControl()
        Me.LParte = New DevExpress.XtraEditors.LabelControl()
        Me.BSalir = New DevExpress.XtraEditors.SimpleButton()
        Me.BRepetir = New DevExpress.XtraEditors.SimpleButton()
        Me.TLinea = New DevExpress.XtraEditors.TextEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl1.SuspendLayout()
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl2.SuspendLayout()
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelControl4.SuspendLayout()
        CType(Me.TLinea.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControl1
        '
        Me.PanelControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PanelControl1.Appearance.Options.UseBackColor = True
        Me.PanelControl1.Controls.Add(Me.BDestino7)
        Me.PanelControl1.Controls.Add(Me.BDestino6)
        Me.PanelControl1.Controls.Add(Me.BDestino5)
        Me.PanelControl1.Controls.Add(Me.BDestino4)
        Me.PanelControl1.Controls.Add(Me.BDestino3)
        Me.PanelControl1.Controls.Add(Me.BDestino2)
        Me.PanelControl1.Controls.Add(Me.BDestino1)
        Me.PanelControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelControl1.Location = New System.Drawing.Point(0, 0)
        Me.PanelControl1.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PanelControl1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl1.Name = "PanelControl1"
        Me.PanelControl1.Size = New System.Drawing.Size(1008, 170)
        Me.PanelControl1.TabIndex = 0
        '
        'BDestino7
        '
        Me.BDestino7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BDestino7.Appearance.Font = New System.Drawing.Font("Tahoma", 50.0!)
        Me.BDestino7.Appearance.Options.UseFont = True
        Me.BDestino7.Location = New System.Drawing.Point(828, 12)
        Me.BDestino7.Name = "BDestino7"
        Me.BDestino7.Size = New System.Drawing.Size(130, 144)
        Me.BDestino7.TabIndex = 7
        Me.BDestino7.Text = "D7"
        '
        'BDestino6
        '
        Me.BDestino6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BDestino6.Appearance.Font = New System.Drawing.Font("Tahoma", 50.0!)
        Me.BDestino6.Appearance.Options.UseFont = True
        Me.BDestino6.Location = New System.Drawing.Point(692, 12)
        Me.BDestino6.Name = "BDestino6"
        Me.BDestino6.Size = New System.Drawing.Size(130, 144)
        Me.BDestino6.TabIndex = 6
        Me.BDestino6.Text = "D6"
        '
        'BDestino5
        '
        Me.BDestino5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BDestino5.Appearance.Font = New System.Drawing.Font("Tahoma", 50.0!)
        Me.BDestino5.Appearance.Options.UseFont = True
        Me.BDestino5.Location = New System.Drawing.Point(556, 12)
        Me.BDestino5.Name = "BDestino5"
        Me.BDestino5.Size = New System.Drawing.Size(130, 144)
        Me.BDestino5.TabIndex = 5
        Me.BDestino5.Text = "D5"
        '
        'BDestino4
        '
        Me.BDestino4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BDestino4.Appearance.Font = New System.Drawing.Font("Tahoma", 50.0!)
        Me.BDestino4.Appearance.Options.UseFont = True
        Me.BDestino4.Location = New System.Drawing.Point(420, 12)
        Me.BDestino4.Name = "BDestino4"
        Me.BDestino4.Size = New System.Drawing.Size(130, 144)
        Me.BDestino4.TabIndex = 4
        Me.BDestino4.Text = "D4"
        '
        'BDestino3
        '
        Me.BDestino3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BDestino3.Appearance.Font = New System.Drawing.Font("Tahoma", 50.0!)
        Me.BDestino3.Appearance.Options.UseFont = True
        Me.BDestino3.Location = New System.Drawing.Point(284, 12)
        Me.BDestino3.Name = "BDestino3"
        Me.BDestino3.Size = New System.Drawing.Size(130, 144)
        Me.BDestino3.TabIndex = 3
        Me.BDestino3.Text = "D3"
        '
        'BDestino2
        '
        Me.BDestino2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BDestino2.Appearance.Font = New System.Drawing.Font("Tahoma", 50.0!)
        Me.BDestino2.Appearance.Options.UseFont = True
        Me.BDestino2.Location = New System.Drawing.Point(148, 12)
        Me.BDestino2.Name = "BDestino2"
        Me.BDestino2.Size = New System.Drawing.Size(130, 144)
        Me.BDestino2.TabIndex = 2
        Me.BDestino2.Text = "D2"
        '
        'BDestino1
        '
        Me.BDestino1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BDestino1.Appearance.Font = New System.Drawing.Font("Tahoma", 50.0!)
        Me.BDestino1.Appearance.Options.UseFont = True
        Me.BDestino1.Location = New System.Drawing.Point(12, 12)
        Me.BDestino1.Name = "BDestino1"
        Me.BDestino1.Size = New System.Drawing.Size(130, 144)
        Me.BDestino1.TabIndex = 1
        Me.BDestino1.Text = "D1"
        '
        'PanelControl2
        '
        Me.PanelControl2.Appearance.BackColor = System.Drawing.Color.Black
        Me.PanelControl2.Appearance.Options.UseBackColor = True
        Me.PanelControl2.Controls.Add(Me.BR)
        Me.PanelControl2.Controls.Add(Me.BBorrado)
        Me.PanelControl2.Controls.Add(Me.B0)
        Me.PanelControl2.Controls.Add(Me.B3)
        Me.PanelControl2.Controls.Add(Me.B2)
        Me.PanelControl2.Controls.Add(Me.B1)
        Me.PanelControl2.Controls.Add(Me.B6)
        Me.PanelControl2.Controls.Add(Me.B5)
        Me.PanelControl2.Controls.Add(Me.B4)
        Me.PanelControl2.Controls.Add(Me.B9)
        Me.PanelControl2.Controls.Add(Me.B8)
        Me.PanelControl2.Controls.Add(Me.B7)
        Me.PanelControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControl2.Location = New System.Drawing.Point(370, 170)
        Me.PanelControl2.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PanelControl2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl2.Name = "PanelControl2"
        Me.PanelControl2.Size = New System.Drawing.Size(638, 560)
        Me.PanelControl2.TabIndex = 3
        '
        'BR
        '
        Me.BR.Appearance.BackColor = System.Drawing.Color.Gray
        Me.BR.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.BR.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BR.Appearance.Options.UseBackColor = True
        Me.BR.Appearance.Options.UseFont = True
        Me.BR.Appearance.Options.UseForeColor = True
        Me.BR.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.BR.Location = New System.Drawing.Point(32, 417)
        Me.BR.Name = "BR"
        Me.BR.Size = New System.Drawing.Size(185, 128)
        Me.BR.TabIndex = 13
        Me.BR.Text = "R"
        '
        'BBorrado
        '
        Me.BBorrado.Appearance.BackColor = System.Drawing.Color.Gray
        Me.BBorrado.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.BBorrado.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BBorrado.Appearance.Options.UseBackColor = True
        Me.BBorrado.Appearance.Options.UseFont = True
        Me.BBorrado.Appearance.Options.UseForeColor = True
        Me.BBorrado.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.BBorrado.Location = New System.Drawing.Point(414, 417)
        Me.BBorrado.Name = "BBorrado"
        Me.BBorrado.Size = New System.Drawing.Size(185, 128)
        Me.BBorrado.TabIndex = 12
        Me.BBorrado.Text = "<-"
        '
        'B0
        '
        Me.B0.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B0.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B0.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B0.Appearance.Options.UseBackColor = True
        Me.B0.Appearance.Options.UseFont = True
        Me.B0.Appearance.Options.UseForeColor = True
        Me.B0.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B0.Location = New System.Drawing.Point(223, 417)
        Me.B0.Name = "B0"
        Me.B0.Size = New System.Drawing.Size(185, 128)
        Me.B0.TabIndex = 11
        Me.B0.Text = "0"
        '
        'B3
        '
        Me.B3.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B3.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B3.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B3.Appearance.Options.UseBackColor = True
        Me.B3.Appearance.Options.UseFont = True
        Me.B3.Appearance.Options.UseForeColor = True
        Me.B3.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B3.Location = New System.Drawing.Point(414, 283)
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(185, 128)
        Me.B3.TabIndex = 10
        Me.B3.Text = "3"
        '
        'B2
        '
        Me.B2.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B2.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B2.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B2.Appearance.Options.UseBackColor = True
        Me.B2.Appearance.Options.UseFont = True
        Me.B2.Appearance.Options.UseForeColor = True
        Me.B2.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B2.Location = New System.Drawing.Point(223, 283)
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(185, 128)
        Me.B2.TabIndex = 9
        Me.B2.Text = "2"
        '
        'B1
        '
        Me.B1.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B1.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B1.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B1.Appearance.Options.UseBackColor = True
        Me.B1.Appearance.Options.UseFont = True
        Me.B1.Appearance.Options.UseForeColor = True
        Me.B1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B1.Location = New System.Drawing.Point(32, 283)
        Me.B1.Name = "B1"
        Me.B1.Size = New System.Drawing.Size(185, 128)
        Me.B1.TabIndex = 8
        Me.B1.Text = "1"
        '
        'B6
        '
        Me.B6.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B6.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B6.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B6.Appearance.Options.UseBackColor = True
        Me.B6.Appearance.Options.UseFont = True
        Me.B6.Appearance.Options.UseForeColor = True
        Me.B6.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B6.Location = New System.Drawing.Point(414, 149)
        Me.B6.Name = "B6"
        Me.B6.Size = New System.Drawing.Size(185, 128)
        Me.B6.TabIndex = 7
        Me.B6.Text = "6"
        '
        'B5
        '
        Me.B5.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B5.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B5.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B5.Appearance.Options.UseBackColor = True
        Me.B5.Appearance.Options.UseFont = True
        Me.B5.Appearance.Options.UseForeColor = True
        Me.B5.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B5.Location = New System.Drawing.Point(223, 149)
        Me.B5.Name = "B5"
        Me.B5.Size = New System.Drawing.Size(185, 128)
        Me.B5.TabIndex = 6
        Me.B5.Text = "5"
        '
        'B4
        '
        Me.B4.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B4.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B4.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B4.Appearance.Options.UseBackColor = True
        Me.B4.Appearance.Options.UseFont = True
        Me.B4.Appearance.Options.UseForeColor = True
        Me.B4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B4.Location = New System.Drawing.Point(32, 149)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(185, 128)
        Me.B4.TabIndex = 5
        Me.B4.Text = "4"
        '
        'B9
        '
        Me.B9.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B9.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B9.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B9.Appearance.Options.UseBackColor = True
        Me.B9.Appearance.Options.UseFont = True
        Me.B9.Appearance.Options.UseForeColor = True
        Me.B9.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B9.Location = New System.Drawing.Point(414, 15)
        Me.B9.Name = "B9"
        Me.B9.Size = New System.Drawing.Size(185, 128)
        Me.B9.TabIndex = 4
        Me.B9.Text = "9"
        '
        'B8
        '
        Me.B8.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B8.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B8.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B8.Appearance.Options.UseBackColor = True
        Me.B8.Appearance.Options.UseFont = True
        Me.B8.Appearance.Options.UseForeColor = True
        Me.B8.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B8.Location = New System.Drawing.Point(223, 15)
        Me.B8.Name = "B8"
        Me.B8.Size = New System.Drawing.Size(185, 128)
        Me.B8.TabIndex = 3
        Me.B8.Text = "8"
        '
        'B7
        '
        Me.B7.Appearance.BackColor = System.Drawing.Color.Gray
        Me.B7.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!, System.Drawing.FontStyle.Bold)
        Me.B7.Appearance.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B7.Appearance.Options.UseBackColor = True
        Me.B7.Appearance.Options.UseFont = True
        Me.B7.Appearance.Options.UseForeColor = True
        Me.B7.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.B7.Location = New System.Drawing.Point(32, 15)
        Me.B7.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.B7.LookAndFeel.UseDefaultLookAndFeel = False
        Me.B7.Name = "B7"
        Me.B7.Size = New System.Drawing.Size(185, 128)
        Me.B7.TabIndex = 2
        Me.B7.Text = "7"
        '
        'PanelControl4
        '
        Me.PanelControl4.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelControl4.Appearance.Options.UseBackColor = True
        Me.PanelControl4.Controls.Add(Me.LCodigo)
        Me.PanelControl4.Controls.Add(Me.LNombreArticulo)
        Me.PanelControl4.Controls.Add(Me.LParte)
        Me.PanelControl4.Controls.Add(Me.BSalir)
        Me.PanelControl4.Controls.Add(Me.BRepetir)
        Me.PanelControl4.Controls.Add(Me.TLinea)
        Me.PanelControl4.Controls.Add(Me.LabelControl1)
        Me.PanelControl4.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelControl4.Location = New System.Drawing.Point(0, 170)
        Me.PanelControl4.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.PanelControl4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.PanelControl4.Name = "PanelControl4"
        Me.PanelControl4.Size = New System.Drawing.Size(370, 560)
        Me.PanelControl4.TabIndex = 4
        '
        'LCodigo
        '
        Me.LCodigo.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!)
        Me.LCodigo.Location = New System.Drawing.Point(29, 242)
        Me.LCodigo.Name = "LCodigo"
        Me.LCodigo.Size = New System.Drawing.Size(132, 48)
        Me.LCodigo.TabIndex = 7
        Me.LCodigo.Text = "005030"
        '
        'LNombreArticulo
        '
        Me.LNombreArticulo.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.LNombreArticulo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.LNombreArticulo.Location = New System.Drawing.Point(29, 296)
        Me.LNombreArticulo.Name = "LNombreArticulo"
        Me.LNombreArticulo.Size = New System.Drawing.Size(315, 66)
        Me.LNombreArticulo.TabIndex = 6
        Me.LNombreArticulo.Text = "CONTRA VACUNO SIN NERVIO"
        '
        'LParte
        '
        Me.LParte.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!)
        Me.LParte.Location = New System.Drawing.Point(29, 10)
        Me.LParte.Name = "LParte"
        Me.LParte.Size = New System.Drawing.Size(197, 48)
        Me.LParte.TabIndex = 5
        Me.LParte.Text = "PP-XXXXXX"
        '
        'BSalir
        '
        Me.BSalir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSalir.Appearance.Font = New System.Drawing.Font("Tahoma", 12.0!)
        Me.BSalir.Appearance.Options.UseFont = True
        Me.BSalir.Location = New System.Drawing.Point(28, 496)
        Me.BSalir.Name = "BSalir"
        Me.BSalir.Size = New System.Drawing.Size(316, 34)
        Me.BSalir.TabIndex = 4
        Me.BSalir.Text = "(F10) &VOLVER A PANTALLA DE PESAJE"
        '
        'BRepetir
        '
        Me.BRepetir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRepetir.Appearance.Font = New System.Drawing.Font("Tahoma", 20.0!)
        Me.BRepetir.Appearance.Options.UseFont = True
        Me.BRepetir.Location = New System.Drawing.Point(28, 427)
        Me.BRepetir.Name = "BRepetir"
        Me.BRepetir.Size = New System.Drawing.Size(316, 54)
        Me.BRepetir.TabIndex = 3
        Me.BRepetir.Text = "&REPETIR LINEA XX"
        '
        'TLinea
        '
        Me.TLinea.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TLinea.EditValue = ""
        Me.TLinea.Location = New System.Drawing.Point(29, 118)
        Me.TLinea.Name = "TLinea"
        Me.TLinea.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 70.0!)
        Me.TLinea.Properties.Appearance.Options.UseFont = True
        Me.TLinea.Size = New System.Drawing.Size(315, 118)
        Me.TLinea.TabIndex = 1
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 30.0!)
        Me.LabelControl1.Location = New System.Drawing.Point(29, 64)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(244, 48)
        Me.LabelControl1.TabIndex = 0
        Me.LabelControl1.Text = "Nº DE LINEA:"
        '
        'XF_PesajeClasificadorPiezas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.PanelControl2)
        Me.Controls.Add(Me.PanelControl4)
        Me.Controls.Add(Me.PanelControl1)
        Me.KeyPreview = True
        Me.Name = "XF_PesajeClasificadorPiezas"
        Me.Text = "Pesaje clasificador de piezas"
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.PanelControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl2.ResumeLayout(False)
        CType(Me.PanelControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl4.ResumeLayout(False)
        Me.PanelControl4.PerformLayout()
        CType(Me.TLinea.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents BDestino7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDestino6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDestino5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDestino4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDestino3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDestino2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BDestino1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents PanelControl4 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents TLinea As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents B0 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents B7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BSalir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BRepetir As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BR As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BBorrado As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LCodigo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LNombreArticulo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LParte As DevExpress.XtraEditors.LabelControl
End Class
End Namespace
