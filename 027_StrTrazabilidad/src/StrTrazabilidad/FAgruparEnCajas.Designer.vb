Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FAgruparEnCajas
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FAgruparEnCajas))
        Me.LPaisCrianza = New System.Windows.Forms.Label()
        Me.LPaisOrigen = New System.Windows.Forms.Label()
        Me.LNrsMat = New System.Windows.Forms.Label()
        Me.LLote = New System.Windows.Forms.Label()
        Me.LCrotal = New System.Windows.Forms.Label()
        Me.LFecha = New System.Windows.Forms.Label()
        Me.LVArt = New System.Windows.Forms.ListView()
        Me.LVArt_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LVArt_ColumnHeader_2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LVArt_ColumnHeader_3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LAgrupa = New System.Windows.Forms.ListBox()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.LArticulo_1 = New System.Windows.Forms.Label()
        Me.LGrupo = New System.Windows.Forms.Label()
        Me.LArticulo_0 = New System.Windows.Forms.Label()
        Me.LFamilia = New System.Windows.Forms.Label()
        Me.LFechaMatanza = New System.Windows.Forms.Label()
        Me.LAnimal = New System.Windows.Forms.Label()
        Me.LDif = New System.Windows.Forms.Label()
        Me.LNetoElem = New System.Windows.Forms.Label()
        Me.l_l_0 = New System.Windows.Forms.Label()
        Me.ChOld = New System.Windows.Forms.CheckBox()
        Me.BCerrarAgrupacion = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImF_5 = New System.Windows.Forms.PictureBox()
        Me.ImF_2 = New System.Windows.Forms.PictureBox()
        Me.GrPeso = New System.Windows.Forms.GroupBox()
        Me.LInfoCom = New System.Windows.Forms.Label()
        Me.LBruto = New System.Windows.Forms.Label()
        Me.TUd = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LUds = New System.Windows.Forms.Label()
        Me.CoBasculas = New System.Windows.Forms.ComboBox()
        Me.ChCoBasculas = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.TPesoTotal = New System.Windows.Forms.TextBox()
        Me.LTara = New System.Windows.Forms.Label()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.LPesoRecibido = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CoTara = New System.Windows.Forms.ComboBox()
        Me.TimerPeso = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LEtiqueta = New System.Windows.Forms.Label()
        Me.CoEtiquetadora = New System.Windows.Forms.ComboBox()
        Me.CoEtiqueta = New System.Windows.Forms.ComboBox()
        Me.LKJ = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.BVerEtiqueta = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.TFecha = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BBorrarLista = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSB_Cerrar = New System.Windows.Forms.ToolStripButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LEstado = New System.Windows.Forms.Label()
        Me.ChEtiDatosProcesados = New System.Windows.Forms.CheckBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TArticuloAgrupacion = New System.Windows.Forms.TextBox()
        Me.BArticuloAgrupacion = New System.Windows.Forms.Button()
        Me.LArticuloAgrupacion = New System.Windows.Forms.Label()
        CType(Me.ImF_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ImF_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrPeso.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LPaisCrianza
        '
        Me.LPaisCrianza.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisCrianza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisCrianza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisCrianza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LPaisCrianza.Location = New System.Drawing.Point(344, 44)
        Me.LPaisCrianza.Name = "LPaisCrianza"
        Me.LPaisCrianza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisCrianza.Size = New System.Drawing.Size(69, 22)
        Me.LPaisCrianza.TabIndex = 49
        '
        'LPaisOrigen
        '
        Me.LPaisOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisOrigen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisOrigen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LPaisOrigen.Location = New System.Drawing.Point(274, 44)
        Me.LPaisOrigen.Name = "LPaisOrigen"
        Me.LPaisOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisOrigen.Size = New System.Drawing.Size(69, 22)
        Me.LPaisOrigen.TabIndex = 47
        '
        'LNrsMat
        '
        Me.LNrsMat.BackColor = System.Drawing.SystemColors.Control
        Me.LNrsMat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNrsMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNrsMat.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LNrsMat.Location = New System.Drawing.Point(189, 121)
        Me.LNrsMat.Name = "LNrsMat"
        Me.LNrsMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNrsMat.Size = New System.Drawing.Size(137, 22)
        Me.LNrsMat.TabIndex = 48
        '
        'LLote
        '
        Me.LLote.BackColor = System.Drawing.SystemColors.Control
        Me.LLote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLote.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LLote.Location = New System.Drawing.Point(98, 44)
        Me.LLote.Name = "LLote"
        Me.LLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLote.Size = New System.Drawing.Size(45, 22)
        Me.LLote.TabIndex = 42
        '
        'LCrotal
        '
        Me.LCrotal.BackColor = System.Drawing.SystemColors.Control
        Me.LCrotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCrotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCrotal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LCrotal.Location = New System.Drawing.Point(144, 44)
        Me.LCrotal.Name = "LCrotal"
        Me.LCrotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCrotal.Size = New System.Drawing.Size(129, 22)
        Me.LCrotal.TabIndex = 44
        '
        'LFecha
        '
        Me.LFecha.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LFecha.Location = New System.Drawing.Point(12, 44)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha.Size = New System.Drawing.Size(85, 22)
        Me.LFecha.TabIndex = 43
        '
        'LVArt
        '
        Me.LVArt.BackColor = System.Drawing.SystemColors.Control
        Me.LVArt.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LVArt_ColumnHeader_1, Me.LVArt_ColumnHeader_2, Me.LVArt_ColumnHeader_3})
        Me.LVArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LVArt.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LVArt.HideSelection = False
        Me.LVArt.Location = New System.Drawing.Point(12, 146)
        Me.LVArt.Name = "LVArt"
        Me.LVArt.Size = New System.Drawing.Size(339, 78)
        Me.LVArt.TabIndex = 66
        Me.LVArt.TabStop = False
        Me.LVArt.UseCompatibleStateImageBehavior = False
        Me.LVArt.View = System.Windows.Forms.View.Details
        '
        'LVArt_ColumnHeader_1
        '
        Me.LVArt_ColumnHeader_1.Text = "Código"
        Me.LVArt_ColumnHeader_1.Width = 89
        '
        'LVArt_ColumnHeader_2
        '
        Me.LVArt_ColumnHeader_2.Text = "Nombre"
        Me.LVArt_ColumnHeader_2.Width = 130
        '
        'LVArt_ColumnHeader_3
        '
        Me.LVArt_ColumnHeader_3.Text = "Neto"
        Me.LVArt_ColumnHeader_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.LVArt_ColumnHeader_3.Width = 95
        '
        'LAgrupa
        '
        Me.LAgrupa.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LAgrupa.BackColor = System.Drawing.SystemColors.Window
        Me.LAgrupa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAgrupa.Font = New System.Drawing.Font("Courier New", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LAgrupa.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LAgrupa.ItemHeight = 17
        Me.LAgrupa.Location = New System.Drawing.Point(363, 151)
        Me.LAgrupa.Name = "LAgrupa"
        Me.LAgrupa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAgrupa.Size = New System.Drawing.Size(249, 225)
        Me.LAgrupa.TabIndex = 2
        Me.LAgrupa.TabStop = False
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TId.BackColor = System.Drawing.SystemColors.Window
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(415, 114)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(197, 29)
        Me.TId.TabIndex = 1
        '
        'LArticulo_1
        '
        Me.LArticulo_1.BackColor = System.Drawing.SystemColors.Control
        Me.LArticulo_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArticulo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArticulo_1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LArticulo_1.Location = New System.Drawing.Point(234, 83)
        Me.LArticulo_1.Name = "LArticulo_1"
        Me.LArticulo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArticulo_1.Size = New System.Drawing.Size(378, 22)
        Me.LArticulo_1.TabIndex = 64
        '
        'LGrupo
        '
        Me.LGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.LGrupo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LGrupo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGrupo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LGrupo.Location = New System.Drawing.Point(144, 83)
        Me.LGrupo.Name = "LGrupo"
        Me.LGrupo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGrupo.Size = New System.Drawing.Size(89, 22)
        Me.LGrupo.TabIndex = 69
        '
        'LArticulo_0
        '
        Me.LArticulo_0.BackColor = System.Drawing.SystemColors.Control
        Me.LArticulo_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LArticulo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArticulo_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LArticulo_0.Location = New System.Drawing.Point(46, 83)
        Me.LArticulo_0.Name = "LArticulo_0"
        Me.LArticulo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArticulo_0.Size = New System.Drawing.Size(97, 22)
        Me.LArticulo_0.TabIndex = 63
        '
        'LFamilia
        '
        Me.LFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.LFamilia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFamilia.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LFamilia.Location = New System.Drawing.Point(12, 83)
        Me.LFamilia.Name = "LFamilia"
        Me.LFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFamilia.Size = New System.Drawing.Size(33, 22)
        Me.LFamilia.TabIndex = 68
        '
        'LFechaMatanza
        '
        Me.LFechaMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaMatanza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaMatanza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LFechaMatanza.Location = New System.Drawing.Point(12, 121)
        Me.LFechaMatanza.Name = "LFechaMatanza"
        Me.LFechaMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaMatanza.Size = New System.Drawing.Size(102, 22)
        Me.LFechaMatanza.TabIndex = 67
        '
        'LAnimal
        '
        Me.LAnimal.BackColor = System.Drawing.SystemColors.Control
        Me.LAnimal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LAnimal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LAnimal.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LAnimal.Location = New System.Drawing.Point(115, 121)
        Me.LAnimal.Name = "LAnimal"
        Me.LAnimal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LAnimal.Size = New System.Drawing.Size(73, 22)
        Me.LAnimal.TabIndex = 65
        '
        'LDif
        '
        Me.LDif.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LDif.BackColor = System.Drawing.Color.Yellow
        Me.LDif.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDif.Cursor = System.Windows.Forms.Cursors.Default
        Me.LDif.Font = New System.Drawing.Font("Times New Roman", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LDif.ForeColor = System.Drawing.Color.Black
        Me.LDif.Location = New System.Drawing.Point(436, 424)
        Me.LDif.Name = "LDif"
        Me.LDif.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LDif.Size = New System.Drawing.Size(176, 41)
        Me.LDif.TabIndex = 62
        Me.LDif.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LNetoElem
        '
        Me.LNetoElem.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LNetoElem.BackColor = System.Drawing.Color.Yellow
        Me.LNetoElem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNetoElem.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNetoElem.Font = New System.Drawing.Font("Times New Roman", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LNetoElem.ForeColor = System.Drawing.Color.Black
        Me.LNetoElem.Location = New System.Drawing.Point(436, 380)
        Me.LNetoElem.Name = "LNetoElem"
        Me.LNetoElem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNetoElem.Size = New System.Drawing.Size(176, 41)
        Me.LNetoElem.TabIndex = 61
        Me.LNetoElem.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'l_l_0
        '
        Me.l_l_0.AutoSize = True
        Me.l_l_0.BackColor = System.Drawing.SystemColors.Control
        Me.l_l_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.l_l_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l_l_0.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.l_l_0.Location = New System.Drawing.Point(386, 120)
        Me.l_l_0.Name = "l_l_0"
        Me.l_l_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.l_l_0.Size = New System.Drawing.Size(28, 20)
        Me.l_l_0.TabIndex = 53
        Me.l_l_0.Text = "ID"
        '
        'ChOld
        '
        Me.ChOld.AutoSize = True
        Me.ChOld.BackColor = System.Drawing.SystemColors.Control
        Me.ChOld.Cursor = System.Windows.Forms.Cursors.Default
        Me.ChOld.Enabled = False
        Me.ChOld.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ChOld.Location = New System.Drawing.Point(22, 505)
        Me.ChOld.Name = "ChOld"
        Me.ChOld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChOld.Size = New System.Drawing.Size(102, 17)
        Me.ChOld.TabIndex = 79
        Me.ChOld.Text = "Formato antiguo"
        Me.ChOld.UseVisualStyleBackColor = False
        '
        'BCerrarAgrupacion
        '
        Me.BCerrarAgrupacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrarAgrupacion.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrarAgrupacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrarAgrupacion.Enabled = False
        Me.BCerrarAgrupacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrarAgrupacion.Location = New System.Drawing.Point(415, 476)
        Me.BCerrarAgrupacion.Name = "BCerrarAgrupacion"
        Me.BCerrarAgrupacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrarAgrupacion.Size = New System.Drawing.Size(197, 33)
        Me.BCerrarAgrupacion.TabIndex = 77
        Me.BCerrarAgrupacion.Text = "CERRAR AGRUPACION"
        Me.BCerrarAgrupacion.UseVisualStyleBackColor = False
        '
        'ImF_5
        '
        Me.ImF_5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ImF_5.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_5.Image = My.Resources.Imagenes.GraficoF5
        Me.ImF_5.Location = New System.Drawing.Point(380, 482)
        Me.ImF_5.Name = "ImF_5"
        Me.ImF_5.Size = New System.Drawing.Size(24, 24)
        Me.ImF_5.TabIndex = 81
        Me.ImF_5.TabStop = False
        '
        'ImF_2
        '
        Me.ImF_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.ImF_2.Image = My.Resources.Imagenes.GraficoF2
        Me.ImF_2.Location = New System.Drawing.Point(363, 119)
        Me.ImF_2.Name = "ImF_2"
        Me.ImF_2.Size = New System.Drawing.Size(24, 24)
        Me.ImF_2.TabIndex = 74
        Me.ImF_2.TabStop = False
        '
        'GrPeso
        '
        Me.GrPeso.Controls.Add(Me.LInfoCom)
        Me.GrPeso.Controls.Add(Me.LBruto)
        Me.GrPeso.Controls.Add(Me.TUd)
        Me.GrPeso.Controls.Add(Me.Label6)
        Me.GrPeso.Controls.Add(Me.LUds)
        Me.GrPeso.Controls.Add(Me.CoBasculas)
        Me.GrPeso.Controls.Add(Me.ChCoBasculas)
        Me.GrPeso.Controls.Add(Me.PictureBox1)
        Me.GrPeso.Controls.Add(Me.PictureBox2)
        Me.GrPeso.Controls.Add(Me.TPesoTotal)
        Me.GrPeso.Controls.Add(Me.LTara)
        Me.GrPeso.Controls.Add(Me.LPesoNeto)
        Me.GrPeso.Controls.Add(Me.LPesoRecibido)
        Me.GrPeso.Controls.Add(Me.Label4)
        Me.GrPeso.Controls.Add(Me.CoTara)
        Me.GrPeso.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrPeso.Location = New System.Drawing.Point(12, 230)
        Me.GrPeso.Name = "GrPeso"
        Me.GrPeso.Size = New System.Drawing.Size(339, 194)
        Me.GrPeso.TabIndex = 83
        Me.GrPeso.TabStop = False
        Me.GrPeso.Text = "PESAJE"
        '
        'LInfoCom
        '
        Me.LInfoCom.BackColor = System.Drawing.SystemColors.Control
        Me.LInfoCom.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfoCom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LInfoCom.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LInfoCom.Location = New System.Drawing.Point(21, 104)
        Me.LInfoCom.Name = "LInfoCom"
        Me.LInfoCom.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfoCom.Size = New System.Drawing.Size(61, 21)
        Me.LInfoCom.TabIndex = 54
        '
        'LBruto
        '
        Me.LBruto.BackColor = System.Drawing.SystemColors.Control
        Me.LBruto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBruto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBruto.Location = New System.Drawing.Point(20, 83)
        Me.LBruto.Name = "LBruto"
        Me.LBruto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBruto.Size = New System.Drawing.Size(61, 21)
        Me.LBruto.TabIndex = 31
        Me.LBruto.Text = "Bruto"
        '
        'TUd
        '
        Me.TUd.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TUd.Location = New System.Drawing.Point(108, 150)
        Me.TUd.Name = "TUd"
        Me.TUd.Size = New System.Drawing.Size(64, 38)
        Me.TUd.TabIndex = 52
        Me.TUd.TabStop = False
        Me.TUd.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(21, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 13)
        Me.Label6.TabIndex = 51
        Me.Label6.Text = "Número"
        Me.Label6.Visible = False
        '
        'LUds
        '
        Me.LUds.AutoSize = True
        Me.LUds.BackColor = System.Drawing.SystemColors.ControlLight
        Me.LUds.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUds.Location = New System.Drawing.Point(178, 168)
        Me.LUds.Name = "LUds"
        Me.LUds.Size = New System.Drawing.Size(33, 13)
        Me.LUds.TabIndex = 53
        Me.LUds.Text = "UDS"
        Me.LUds.Visible = False
        '
        'CoBasculas
        '
        Me.CoBasculas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoBasculas.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CoBasculas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBasculas.Enabled = False
        Me.CoBasculas.Location = New System.Drawing.Point(109, 18)
        Me.CoBasculas.Name = "CoBasculas"
        Me.CoBasculas.Size = New System.Drawing.Size(210, 21)
        Me.CoBasculas.TabIndex = 1
        Me.CoBasculas.TabStop = False
        '
        'ChCoBasculas
        '
        Me.ChCoBasculas.AutoSize = True
        Me.ChCoBasculas.BackColor = System.Drawing.Color.Transparent
        Me.ChCoBasculas.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChCoBasculas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ChCoBasculas.Location = New System.Drawing.Point(20, 20)
        Me.ChCoBasculas.Name = "ChCoBasculas"
        Me.ChCoBasculas.Size = New System.Drawing.Size(71, 17)
        Me.ChCoBasculas.TabIndex = 0
        Me.ChCoBasculas.TabStop = False
        Me.ChCoBasculas.Text = "Báscula"
        Me.ChCoBasculas.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox1.Image = My.Resources.Imagenes.GraficoF3
        Me.PictureBox1.Location = New System.Drawing.Point(83, 49)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.TabIndex = 50
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox2.Image = My.Resources.Imagenes.GraficoF4
        Me.PictureBox2.Location = New System.Drawing.Point(83, 80)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.TabIndex = 48
        Me.PictureBox2.TabStop = False
        '
        'TPesoTotal
        '
        Me.TPesoTotal.AcceptsReturn = True
        Me.TPesoTotal.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TPesoTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPesoTotal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPesoTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPesoTotal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPesoTotal.Location = New System.Drawing.Point(109, 78)
        Me.TPesoTotal.MaxLength = 0
        Me.TPesoTotal.Name = "TPesoTotal"
        Me.TPesoTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPesoTotal.Size = New System.Drawing.Size(210, 29)
        Me.TPesoTotal.TabIndex = 32
        Me.TPesoTotal.TabStop = False
        '
        'LTara
        '
        Me.LTara.AutoSize = True
        Me.LTara.BackColor = System.Drawing.SystemColors.Control
        Me.LTara.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTara.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTara.Location = New System.Drawing.Point(21, 50)
        Me.LTara.Name = "LTara"
        Me.LTara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTara.Size = New System.Drawing.Size(33, 13)
        Me.LTara.TabIndex = 29
        Me.LTara.Text = "Tara"
        '
        'LPesoNeto
        '
        Me.LPesoNeto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPesoNeto.BackColor = System.Drawing.Color.Yellow
        Me.LPesoNeto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPesoNeto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNeto.Font = New System.Drawing.Font("Times New Roman", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNeto.ForeColor = System.Drawing.Color.Black
        Me.LPesoNeto.Location = New System.Drawing.Point(109, 110)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNeto.Size = New System.Drawing.Size(210, 77)
        Me.LPesoNeto.TabIndex = 34
        Me.LPesoNeto.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LPesoRecibido
        '
        Me.LPesoRecibido.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LPesoRecibido.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LPesoRecibido.Location = New System.Drawing.Point(325, 78)
        Me.LPesoRecibido.Name = "LPesoRecibido"
        Me.LPesoRecibido.Size = New System.Drawing.Size(8, 8)
        Me.LPesoRecibido.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(21, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(34, 13)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "Neto"
        '
        'CoTara
        '
        Me.CoTara.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CoTara.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CoTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTara.Location = New System.Drawing.Point(109, 47)
        Me.CoTara.Name = "CoTara"
        Me.CoTara.Size = New System.Drawing.Size(210, 28)
        Me.CoTara.TabIndex = 3
        Me.CoTara.TabStop = False
        '
        'TimerPeso
        '
        Me.TimerPeso.Interval = 300
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.LEtiqueta)
        Me.GroupBox1.Controls.Add(Me.CoEtiquetadora)
        Me.GroupBox1.Controls.Add(Me.CoEtiqueta)
        Me.GroupBox1.Controls.Add(Me.LKJ)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.BVerEtiqueta)
        Me.GroupBox1.Controls.Add(Me.PictureBox3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 431)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(339, 68)
        Me.GroupBox1.TabIndex = 84
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ETIQUETADO"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(12, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(54, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Etiqueta"
        '
        'LEtiqueta
        '
        Me.LEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.LEtiqueta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LEtiqueta.Location = New System.Drawing.Point(241, 41)
        Me.LEtiqueta.Name = "LEtiqueta"
        Me.LEtiqueta.Size = New System.Drawing.Size(88, 21)
        Me.LEtiqueta.TabIndex = 6
        Me.LEtiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CoEtiquetadora
        '
        Me.CoEtiquetadora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiquetadora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiquetadora.Location = New System.Drawing.Point(109, 41)
        Me.CoEtiquetadora.Name = "CoEtiquetadora"
        Me.CoEtiquetadora.Size = New System.Drawing.Size(126, 21)
        Me.CoEtiquetadora.TabIndex = 5
        Me.CoEtiquetadora.TabStop = False
        '
        'CoEtiqueta
        '
        Me.CoEtiqueta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiqueta.Location = New System.Drawing.Point(109, 16)
        Me.CoEtiqueta.Name = "CoEtiqueta"
        Me.CoEtiqueta.Size = New System.Drawing.Size(126, 24)
        Me.CoEtiqueta.TabIndex = 1
        Me.CoEtiqueta.TabStop = False
        '
        'LKJ
        '
        Me.LKJ.AutoSize = True
        Me.LKJ.BackColor = System.Drawing.SystemColors.Control
        Me.LKJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LKJ.Location = New System.Drawing.Point(238, 21)
        Me.LKJ.Name = "LKJ"
        Me.LKJ.Size = New System.Drawing.Size(21, 13)
        Me.LKJ.TabIndex = 2
        Me.LKJ.Text = "KJ"
        Me.LKJ.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(12, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(79, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Etiquetadora"
        '
        'BVerEtiqueta
        '
        Me.BVerEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.BVerEtiqueta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BVerEtiqueta.Image = CType(resources.GetObject("BVerEtiqueta.Image"), System.Drawing.Image)
        Me.BVerEtiqueta.Location = New System.Drawing.Point(293, 10)
        Me.BVerEtiqueta.Name = "BVerEtiqueta"
        Me.BVerEtiqueta.Size = New System.Drawing.Size(36, 24)
        Me.BVerEtiqueta.TabIndex = 3
        Me.BVerEtiqueta.TabStop = False
        Me.BVerEtiqueta.UseVisualStyleBackColor = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureBox3.Image = My.Resources.Imagenes.GraficoF9
        Me.PictureBox3.Location = New System.Drawing.Point(83, 16)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.TabIndex = 51
        Me.PictureBox3.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.TFecha, Me.ToolStripSeparator1, Me.BBorrarLista, Me.ToolStripSeparator2, Me.TSB_Cerrar})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(629, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(55, 22)
        Me.ToolStripLabel1.Text = "F1-Fecha"
        '
        'TFecha
        '
        Me.TFecha.Enabled = False
        Me.TFecha.Name = "TFecha"
        Me.TFecha.Size = New System.Drawing.Size(70, 25)
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BBorrarLista
        '
        Me.BBorrarLista.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.BBorrarLista.Image = CType(resources.GetObject("BBorrarLista.Image"), System.Drawing.Image)
        Me.BBorrarLista.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BBorrarLista.Name = "BBorrarLista"
        Me.BBorrarLista.Size = New System.Drawing.Size(84, 22)
        Me.BBorrarLista.Text = "F6-Borrar lista"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSB_Cerrar
        '
        Me.TSB_Cerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.TSB_Cerrar.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSB_Cerrar.Name = "TSB_Cerrar"
        Me.TSB_Cerrar.Size = New System.Drawing.Size(82, 22)
        Me.TSB_Cerrar.Text = "F11-Cerrar"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(360, 393)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 86
        Me.Label1.Text = "Peso piezas"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(360, 437)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(65, 13)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Diferencia"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(9, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 88
        Me.Label5.Text = "Familia   Artículo"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(12, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(37, 13)
        Me.Label9.TabIndex = 89
        Me.Label9.Text = "Fecha"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(96, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(28, 13)
        Me.Label10.TabIndex = 90
        Me.Label10.Text = "Lote"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(141, 31)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(34, 13)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "Crotal"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(271, 31)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(38, 13)
        Me.Label12.TabIndex = 92
        Me.Label12.Text = "Origen"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(337, 31)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 93
        Me.Label13.Text = "Crianza"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(196, 108)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(77, 13)
        Me.Label14.TabIndex = 94
        Me.Label14.Text = "NRS matadero"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(12, 108)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(80, 13)
        Me.Label15.TabIndex = 95
        Me.Label15.Text = "Fecha matanza"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(117, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(62, 13)
        Me.Label16.TabIndex = 96
        Me.Label16.Text = "Nº matanza"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(410, 31)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(40, 13)
        Me.Label17.TabIndex = 98
        Me.Label17.Text = "Estado"
        '
        'LEstado
        '
        Me.LEstado.BackColor = System.Drawing.SystemColors.Control
        Me.LEstado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LEstado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEstado.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LEstado.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LEstado.Location = New System.Drawing.Point(413, 44)
        Me.LEstado.Name = "LEstado"
        Me.LEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEstado.Size = New System.Drawing.Size(37, 22)
        Me.LEstado.TabIndex = 97
        Me.LEstado.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ChEtiDatosProcesados
        '
        Me.ChEtiDatosProcesados.AutoSize = True
        Me.ChEtiDatosProcesados.Location = New System.Drawing.Point(139, 505)
        Me.ChEtiDatosProcesados.Name = "ChEtiDatosProcesados"
        Me.ChEtiDatosProcesados.Size = New System.Drawing.Size(192, 17)
        Me.ChEtiDatosProcesados.TabIndex = 99
        Me.ChEtiDatosProcesados.Text = "Etiquetar con los datos procesados"
        Me.ChEtiDatosProcesados.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(452, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(126, 13)
        Me.Label18.TabIndex = 100
        Me.Label18.Text = "Artículo de la agrupación"
        '
        'TArticuloAgrupacion
        '
        Me.TArticuloAgrupacion.AcceptsReturn = True
        Me.TArticuloAgrupacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TArticuloAgrupacion.BackColor = System.Drawing.SystemColors.Window
        Me.TArticuloAgrupacion.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TArticuloAgrupacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TArticuloAgrupacion.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TArticuloAgrupacion.Location = New System.Drawing.Point(456, 44)
        Me.TArticuloAgrupacion.MaxLength = 0
        Me.TArticuloAgrupacion.Name = "TArticuloAgrupacion"
        Me.TArticuloAgrupacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TArticuloAgrupacion.Size = New System.Drawing.Size(113, 23)
        Me.TArticuloAgrupacion.TabIndex = 101
        '
        'BArticuloAgrupacion
        '
        Me.BArticuloAgrupacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BArticuloAgrupacion.BackColor = System.Drawing.SystemColors.Control
        Me.BArticuloAgrupacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.BArticuloAgrupacion.Enabled = False
        Me.BArticuloAgrupacion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BArticuloAgrupacion.Location = New System.Drawing.Point(572, 44)
        Me.BArticuloAgrupacion.Name = "BArticuloAgrupacion"
        Me.BArticuloAgrupacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BArticuloAgrupacion.Size = New System.Drawing.Size(33, 22)
        Me.BArticuloAgrupacion.TabIndex = 102
        Me.BArticuloAgrupacion.Text = "..."
        Me.BArticuloAgrupacion.UseVisualStyleBackColor = False
        '
        'LArticuloAgrupacion
        '
        Me.LArticuloAgrupacion.BackColor = System.Drawing.SystemColors.Control
        Me.LArticuloAgrupacion.Cursor = System.Windows.Forms.Cursors.Default
        Me.LArticuloAgrupacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LArticuloAgrupacion.Location = New System.Drawing.Point(234, 62)
        Me.LArticuloAgrupacion.Name = "LArticuloAgrupacion"
        Me.LArticuloAgrupacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LArticuloAgrupacion.Size = New System.Drawing.Size(378, 22)
        Me.LArticuloAgrupacion.TabIndex = 103
        '
        'FAgruparEnCajas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 533)
        Me.Controls.Add(Me.BArticuloAgrupacion)
        Me.Controls.Add(Me.TArticuloAgrupacion)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.ChEtiDatosProcesados)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.LEstado)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GrPeso)
        Me.Controls.Add(Me.ChOld)
        Me.Controls.Add(Me.BCerrarAgrupacion)
        Me.Controls.Add(Me.ImF_5)
        Me.Controls.Add(Me.LVArt)
        Me.Controls.Add(Me.LAgrupa)
        Me.Controls.Add(Me.TId)
        Me.Controls.Add(Me.LArticulo_1)
        Me.Controls.Add(Me.LGrupo)
        Me.Controls.Add(Me.LArticulo_0)
        Me.Controls.Add(Me.LFamilia)
        Me.Controls.Add(Me.LFechaMatanza)
        Me.Controls.Add(Me.LAnimal)
        Me.Controls.Add(Me.LDif)
        Me.Controls.Add(Me.LNetoElem)
        Me.Controls.Add(Me.ImF_2)
        Me.Controls.Add(Me.LPaisCrianza)
        Me.Controls.Add(Me.LPaisOrigen)
        Me.Controls.Add(Me.LNrsMat)
        Me.Controls.Add(Me.LLote)
        Me.Controls.Add(Me.LCrotal)
        Me.Controls.Add(Me.LFecha)
        Me.Controls.Add(Me.l_l_0)
        Me.Controls.Add(Me.LArticuloAgrupacion)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.Name = "FAgruparEnCajas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Agrupación en cajas"
        CType(Me.ImF_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ImF_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrPeso.ResumeLayout(False)
        Me.GrPeso.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents LPaisCrianza As System.Windows.Forms.Label
    Public WithEvents LPaisOrigen As System.Windows.Forms.Label
    Public WithEvents LNrsMat As System.Windows.Forms.Label
    Public WithEvents LLote As System.Windows.Forms.Label
    Public WithEvents LCrotal As System.Windows.Forms.Label
    Public WithEvents LFecha As System.Windows.Forms.Label
    Public WithEvents LVArt As System.Windows.Forms.ListView
    Public WithEvents LVArt_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents LVArt_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Public WithEvents LVArt_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
    Public WithEvents LAgrupa As System.Windows.Forms.ListBox
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents LArticulo_1 As System.Windows.Forms.Label
    Public WithEvents LGrupo As System.Windows.Forms.Label
    Public WithEvents LArticulo_0 As System.Windows.Forms.Label
    Public WithEvents LFamilia As System.Windows.Forms.Label
    Public WithEvents LFechaMatanza As System.Windows.Forms.Label
    Public WithEvents LAnimal As System.Windows.Forms.Label
    Public WithEvents LDif As System.Windows.Forms.Label
    Public WithEvents LNetoElem As System.Windows.Forms.Label
    Public WithEvents l_l_0 As System.Windows.Forms.Label
    Public WithEvents ImF_2 As System.Windows.Forms.PictureBox
    Public WithEvents ChOld As System.Windows.Forms.CheckBox
    Public WithEvents BCerrarAgrupacion As System.Windows.Forms.Button
    Public WithEvents ImF_5 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GrPeso As System.Windows.Forms.GroupBox
    Public WithEvents LInfoCom As System.Windows.Forms.Label
    Public WithEvents LBruto As System.Windows.Forms.Label
    Friend WithEvents TUd As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LUds As System.Windows.Forms.Label
    Friend WithEvents CoBasculas As System.Windows.Forms.ComboBox
    Friend WithEvents ChCoBasculas As System.Windows.Forms.CheckBox
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents TPesoTotal As System.Windows.Forms.TextBox
    Public WithEvents LTara As System.Windows.Forms.Label
    Public WithEvents LPesoNeto As System.Windows.Forms.Label
    Friend WithEvents LPesoRecibido As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CoTara As System.Windows.Forms.ComboBox
    Friend WithEvents TimerPeso As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LEtiqueta As System.Windows.Forms.Label
    Friend WithEvents CoEtiquetadora As System.Windows.Forms.ComboBox
    Friend WithEvents CoEtiqueta As System.Windows.Forms.ComboBox
    Friend WithEvents LKJ As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BVerEtiqueta As System.Windows.Forms.Button
    Public WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents TFecha As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BBorrarLista As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSB_Cerrar As System.Windows.Forms.ToolStripButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents LEstado As System.Windows.Forms.Label
    Friend WithEvents ChEtiDatosProcesados As System.Windows.Forms.CheckBox
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents TArticuloAgrupacion As System.Windows.Forms.TextBox
    Public WithEvents BArticuloAgrupacion As System.Windows.Forms.Button
    Public WithEvents LArticuloAgrupacion As System.Windows.Forms.Label
End Class
End Namespace
