Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMatanzaPorcinoPesaje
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FMatanzaPorcinoPesaje))
        Me.GrPartida = New System.Windows.Forms.GroupBox()
        Me.LLinea = New System.Windows.Forms.Label()
        Me.BCerrarPartida = New System.Windows.Forms.Button()
        Me.BPartidaAnterior = New System.Windows.Forms.Button()
        Me.TPartida = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LProveedor = New System.Windows.Forms.Label()
        Me.BPartidaSiguiente = New System.Windows.Forms.Button()
        Me.TProveedor = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GrClasificacion = New System.Windows.Forms.GroupBox()
        Me.LTimer = New System.Windows.Forms.Label()
        Me.BActivarBizerbaST = New System.Windows.Forms.Button()
        Me.LFatometer = New System.Windows.Forms.Label()
        Me.ListTcp = New System.Windows.Forms.ListBox()
        Me.BActivarLectura = New System.Windows.Forms.Button()
        Me.BClasificacion = New System.Windows.Forms.Button()
        Me.StrPanelPeso = New StrControles.StrPanel()
        Me.TPesoMinimo = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ChPreguntarUnidades = New System.Windows.Forms.CheckBox()
        Me.PictF8 = New System.Windows.Forms.PictureBox()
        Me.TUd = New System.Windows.Forms.TextBox()
        Me.LPesoRecibido = New System.Windows.Forms.Label()
        Me.PictF7 = New System.Windows.Forms.PictureBox()
        Me.CoBasculas = New System.Windows.Forms.ComboBox()
        Me.TPesoBruto = New System.Windows.Forms.TextBox()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CoTara = New System.Windows.Forms.ComboBox()
        Me.LBruto = New System.Windows.Forms.Label()
        Me.LTara = New System.Windows.Forms.Label()
        Me.StrPanelEti = New StrControles.StrPanel()
        Me.CoEtiquetadora = New System.Windows.Forms.ComboBox()
        Me.LKJ = New System.Windows.Forms.Label()
        Me.LEtiqueta = New System.Windows.Forms.Label()
        Me.BVerEtiqueta = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.CoEtiqueta = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GrUltimo = New System.Windows.Forms.GroupBox()
        Me.LSiguienteNumero = New System.Windows.Forms.Label()
        Me.LActualClasificacion = New System.Windows.Forms.Label()
        Me.LActualPeso = New System.Windows.Forms.Label()
        Me.BRegistrarDecomiso = New System.Windows.Forms.Button()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me.LCola = New System.Windows.Forms.Label()
        Me.BSiguiente = New System.Windows.Forms.Button()
        Me.BAnterior = New System.Windows.Forms.Button()
        Me.BRepetirEtiquetas = New System.Windows.Forms.Button()
        Me.LUltimoNumero = New System.Windows.Forms.Label()
        Me.LLUltimoNumero = New System.Windows.Forms.Label()
        Me.LUltimoId = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TimerPeso = New System.Windows.Forms.Timer(Me.components)
        Me.LCont = New System.Windows.Forms.Label()
        Me.LUdsEvdebex = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BResumenDiario = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LGuia = New System.Windows.Forms.Label()
        Me.LExplotacion = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TimerBizerbaST = New System.Windows.Forms.Timer(Me.components)
        Me.ChMaquila = New DevExpress.XtraEditors.CheckEdit()
        Me.BRepetir = New DevExpress.XtraEditors.SimpleButton()
        Me.GrPartida.SuspendLayout()
        Me.GrClasificacion.SuspendLayout()
        Me.StrPanelPeso.SuspendLayout()
        CType(Me.PictF8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictF7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StrPanelEti.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GrUltimo.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ChMaquila.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GrPartida
        '
        Me.GrPartida.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrPartida.Controls.Add(Me.LLinea)
        Me.GrPartida.Controls.Add(Me.BCerrarPartida)
        Me.GrPartida.Controls.Add(Me.BPartidaAnterior)
        Me.GrPartida.Controls.Add(Me.TPartida)
        Me.GrPartida.Controls.Add(Me.Label2)
        Me.GrPartida.Controls.Add(Me.LProveedor)
        Me.GrPartida.Controls.Add(Me.BPartidaSiguiente)
        Me.GrPartida.Controls.Add(Me.TProveedor)
        Me.GrPartida.Controls.Add(Me.Label1)
        Me.GrPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrPartida.Location = New System.Drawing.Point(12, 12)
        Me.GrPartida.Name = "GrPartida"
        Me.GrPartida.Size = New System.Drawing.Size(655, 112)
        Me.GrPartida.TabIndex = 0
        Me.GrPartida.TabStop = False
        Me.GrPartida.Text = "PARTIDA"
        '
        'LLinea
        '
        Me.LLinea.AutoSize = True
        Me.LLinea.Location = New System.Drawing.Point(262, 68)
        Me.LLinea.Name = "LLinea"
        Me.LLinea.Size = New System.Drawing.Size(28, 24)
        Me.LLinea.TabIndex = 7
        Me.LLinea.Text = "..."
        '
        'BCerrarPartida
        '
        Me.BCerrarPartida.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCerrarPartida.Location = New System.Drawing.Point(562, 65)
        Me.BCerrarPartida.Name = "BCerrarPartida"
        Me.BCerrarPartida.Size = New System.Drawing.Size(82, 41)
        Me.BCerrarPartida.TabIndex = 5
        Me.BCerrarPartida.Text = "Cerrar"
        Me.BCerrarPartida.UseVisualStyleBackColor = True
        '
        'BPartidaAnterior
        '
        Me.BPartidaAnterior.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BPartidaAnterior.Location = New System.Drawing.Point(320, 65)
        Me.BPartidaAnterior.Name = "BPartidaAnterior"
        Me.BPartidaAnterior.Size = New System.Drawing.Size(62, 41)
        Me.BPartidaAnterior.TabIndex = 6
        Me.BPartidaAnterior.Text = "<<"
        Me.BPartidaAnterior.UseVisualStyleBackColor = True
        '
        'TPartida
        '
        Me.TPartida.Location = New System.Drawing.Point(147, 65)
        Me.TPartida.Name = "TPartida"
        Me.TPartida.Size = New System.Drawing.Size(100, 29)
        Me.TPartida.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 24)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Partida"
        '
        'LProveedor
        '
        Me.LProveedor.AutoSize = True
        Me.LProveedor.Location = New System.Drawing.Point(262, 33)
        Me.LProveedor.Name = "LProveedor"
        Me.LProveedor.Size = New System.Drawing.Size(28, 24)
        Me.LProveedor.TabIndex = 3
        Me.LProveedor.Text = "..."
        '
        'BPartidaSiguiente
        '
        Me.BPartidaSiguiente.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BPartidaSiguiente.Location = New System.Drawing.Point(388, 65)
        Me.BPartidaSiguiente.Name = "BPartidaSiguiente"
        Me.BPartidaSiguiente.Size = New System.Drawing.Size(168, 41)
        Me.BPartidaSiguiente.TabIndex = 2
        Me.BPartidaSiguiente.Text = "(F1) >> Siguiente"
        Me.BPartidaSiguiente.UseVisualStyleBackColor = True
        '
        'TProveedor
        '
        Me.TProveedor.Location = New System.Drawing.Point(147, 30)
        Me.TProveedor.Name = "TProveedor"
        Me.TProveedor.Size = New System.Drawing.Size(100, 29)
        Me.TProveedor.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Proveedor"
        '
        'GrClasificacion
        '
        Me.GrClasificacion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GrClasificacion.Controls.Add(Me.BRepetir)
        Me.GrClasificacion.Controls.Add(Me.LTimer)
        Me.GrClasificacion.Controls.Add(Me.BActivarBizerbaST)
        Me.GrClasificacion.Controls.Add(Me.LFatometer)
        Me.GrClasificacion.Controls.Add(Me.ListTcp)
        Me.GrClasificacion.Controls.Add(Me.BActivarLectura)
        Me.GrClasificacion.Controls.Add(Me.BClasificacion)
        Me.GrClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrClasificacion.Location = New System.Drawing.Point(12, 130)
        Me.GrClasificacion.Name = "GrClasificacion"
        Me.GrClasificacion.Size = New System.Drawing.Size(865, 211)
        Me.GrClasificacion.TabIndex = 1
        Me.GrClasificacion.TabStop = False
        Me.GrClasificacion.Text = "CLASIFICACION"
        '
        'LTimer
        '
        Me.LTimer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LTimer.BackColor = System.Drawing.Color.Lime
        Me.LTimer.Location = New System.Drawing.Point(837, 26)
        Me.LTimer.Name = "LTimer"
        Me.LTimer.Size = New System.Drawing.Size(10, 46)
        Me.LTimer.TabIndex = 32
        Me.LTimer.Text = "."
        Me.LTimer.Visible = False
        '
        'BActivarBizerbaST
        '
        Me.BActivarBizerbaST.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BActivarBizerbaST.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BActivarBizerbaST.Location = New System.Drawing.Point(617, 20)
        Me.BActivarBizerbaST.Name = "BActivarBizerbaST"
        Me.BActivarBizerbaST.Size = New System.Drawing.Size(238, 59)
        Me.BActivarBizerbaST.TabIndex = 29
        Me.BActivarBizerbaST.Text = "Activar BIZERBA ST"
        Me.BActivarBizerbaST.UseVisualStyleBackColor = True
        Me.BActivarBizerbaST.Visible = False
        '
        'LFatometer
        '
        Me.LFatometer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LFatometer.AutoSize = True
        Me.LFatometer.BackColor = System.Drawing.Color.Red
        Me.LFatometer.ForeColor = System.Drawing.Color.White
        Me.LFatometer.Location = New System.Drawing.Point(19, 182)
        Me.LFatometer.Name = "LFatometer"
        Me.LFatometer.Size = New System.Drawing.Size(28, 24)
        Me.LFatometer.TabIndex = 28
        Me.LFatometer.Text = "..."
        Me.LFatometer.Visible = False
        '
        'ListTcp
        '
        Me.ListTcp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListTcp.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListTcp.FormattingEnabled = True
        Me.ListTcp.ItemHeight = 16
        Me.ListTcp.Location = New System.Drawing.Point(617, 85)
        Me.ListTcp.Name = "ListTcp"
        Me.ListTcp.ScrollAlwaysVisible = True
        Me.ListTcp.Size = New System.Drawing.Size(238, 116)
        Me.ListTcp.TabIndex = 7
        Me.ListTcp.Visible = False
        '
        'BActivarLectura
        '
        Me.BActivarLectura.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BActivarLectura.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BActivarLectura.Location = New System.Drawing.Point(617, 20)
        Me.BActivarLectura.Name = "BActivarLectura"
        Me.BActivarLectura.Size = New System.Drawing.Size(238, 59)
        Me.BActivarLectura.TabIndex = 6
        Me.BActivarLectura.Text = "ACTIVAR LECTURA DE PESOS"
        Me.BActivarLectura.UseVisualStyleBackColor = True
        Me.BActivarLectura.Visible = False
        '
        'BClasificacion
        '
        Me.BClasificacion.Location = New System.Drawing.Point(14, 28)
        Me.BClasificacion.Name = "BClasificacion"
        Me.BClasificacion.Size = New System.Drawing.Size(139, 82)
        Me.BClasificacion.TabIndex = 5
        Me.BClasificacion.Text = "...."
        Me.BClasificacion.UseVisualStyleBackColor = True
        '
        'StrPanelPeso
        '
        Me.StrPanelPeso.BordeTexto = StrControles.StrPanel.StrBorderStyle.Negro3D
        Me.StrPanelPeso.CentrarTitulo = False
        Me.StrPanelPeso.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanelPeso.Controls.Add(Me.TPesoMinimo)
        Me.StrPanelPeso.Controls.Add(Me.Label4)
        Me.StrPanelPeso.Controls.Add(Me.ChPreguntarUnidades)
        Me.StrPanelPeso.Controls.Add(Me.PictF8)
        Me.StrPanelPeso.Controls.Add(Me.TUd)
        Me.StrPanelPeso.Controls.Add(Me.LPesoRecibido)
        Me.StrPanelPeso.Controls.Add(Me.PictF7)
        Me.StrPanelPeso.Controls.Add(Me.CoBasculas)
        Me.StrPanelPeso.Controls.Add(Me.TPesoBruto)
        Me.StrPanelPeso.Controls.Add(Me.LPesoNeto)
        Me.StrPanelPeso.Controls.Add(Me.Label5)
        Me.StrPanelPeso.Controls.Add(Me.CoTara)
        Me.StrPanelPeso.Controls.Add(Me.LBruto)
        Me.StrPanelPeso.Controls.Add(Me.LTara)
        Me.StrPanelPeso.Grosor = 1.0!
        Me.StrPanelPeso.Location = New System.Drawing.Point(12, 445)
        Me.StrPanelPeso.MargenDerecha = 1.0!
        Me.StrPanelPeso.MargenInferior = 1.0!
        Me.StrPanelPeso.MargenIzquierda = 1.0!
        Me.StrPanelPeso.MargenSuperior = 1.0!
        Me.StrPanelPeso.Name = "StrPanelPeso"
        Me.StrPanelPeso.Radio = 10.0!
        Me.StrPanelPeso.RellenarFondo = True
        Me.StrPanelPeso.Size = New System.Drawing.Size(456, 131)
        Me.StrPanelPeso.TabIndex = 3
        Me.StrPanelPeso.Text = Nothing
        '
        'TPesoMinimo
        '
        Me.TPesoMinimo.Location = New System.Drawing.Point(306, 102)
        Me.TPesoMinimo.Name = "TPesoMinimo"
        Me.TPesoMinimo.Size = New System.Drawing.Size(130, 20)
        Me.TPesoMinimo.TabIndex = 29
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(229, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Peso mínimo:"
        '
        'ChPreguntarUnidades
        '
        Me.ChPreguntarUnidades.AutoSize = True
        Me.ChPreguntarUnidades.Location = New System.Drawing.Point(40, 107)
        Me.ChPreguntarUnidades.Name = "ChPreguntarUnidades"
        Me.ChPreguntarUnidades.Size = New System.Drawing.Size(153, 17)
        Me.ChPreguntarUnidades.TabIndex = 30
        Me.ChPreguntarUnidades.Text = "PREGUNTAR UNIDADES"
        Me.ChPreguntarUnidades.UseVisualStyleBackColor = True
        '
        'PictF8
        '
        Me.PictF8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF8.Image = CType(resources.GetObject("PictF8.Image"), System.Drawing.Image)
        Me.PictF8.Location = New System.Drawing.Point(11, 63)
        Me.PictF8.Name = "PictF8"
        Me.PictF8.Size = New System.Drawing.Size(24, 24)
        Me.PictF8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF8.TabIndex = 26
        Me.PictF8.TabStop = False
        '
        'TUd
        '
        Me.TUd.Location = New System.Drawing.Point(92, 0)
        Me.TUd.Name = "TUd"
        Me.TUd.Size = New System.Drawing.Size(132, 20)
        Me.TUd.TabIndex = 27
        Me.TUd.Visible = False
        '
        'LPesoRecibido
        '
        Me.LPesoRecibido.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LPesoRecibido.Location = New System.Drawing.Point(440, 48)
        Me.LPesoRecibido.Name = "LPesoRecibido"
        Me.LPesoRecibido.Size = New System.Drawing.Size(8, 8)
        Me.LPesoRecibido.TabIndex = 21
        '
        'PictF7
        '
        Me.PictF7.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictF7.Image = CType(resources.GetObject("PictF7.Image"), System.Drawing.Image)
        Me.PictF7.Location = New System.Drawing.Point(11, 26)
        Me.PictF7.Name = "PictF7"
        Me.PictF7.Size = New System.Drawing.Size(24, 24)
        Me.PictF7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictF7.TabIndex = 25
        Me.PictF7.TabStop = False
        '
        'CoBasculas
        '
        Me.CoBasculas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBasculas.Location = New System.Drawing.Point(232, 8)
        Me.CoBasculas.Name = "CoBasculas"
        Me.CoBasculas.Size = New System.Drawing.Size(204, 21)
        Me.CoBasculas.TabIndex = 9
        '
        'TPesoBruto
        '
        Me.TPesoBruto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TPesoBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TPesoBruto.Location = New System.Drawing.Point(92, 56)
        Me.TPesoBruto.Name = "TPesoBruto"
        Me.TPesoBruto.Size = New System.Drawing.Size(132, 38)
        Me.TPesoBruto.TabIndex = 3
        Me.TPesoBruto.Text = "8888.888"
        '
        'LPesoNeto
        '
        Me.LPesoNeto.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LPesoNeto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LPesoNeto.Font = New System.Drawing.Font("Times New Roman", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPesoNeto.ForeColor = System.Drawing.Color.Maroon
        Me.LPesoNeto.Location = New System.Drawing.Point(232, 48)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.Size = New System.Drawing.Size(204, 48)
        Me.LPesoNeto.TabIndex = 11
        Me.LPesoNeto.Text = "8888.888"
        Me.LPesoNeto.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(240, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 23)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "PESO NETO (KG)"
        '
        'CoTara
        '
        Me.CoTara.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CoTara.Enabled = False
        Me.CoTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoTara.Location = New System.Drawing.Point(92, 24)
        Me.CoTara.Name = "CoTara"
        Me.CoTara.Size = New System.Drawing.Size(132, 28)
        Me.CoTara.TabIndex = 1
        '
        'LBruto
        '
        Me.LBruto.AutoSize = True
        Me.LBruto.BackColor = System.Drawing.SystemColors.Control
        Me.LBruto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBruto.Location = New System.Drawing.Point(36, 69)
        Me.LBruto.Name = "LBruto"
        Me.LBruto.Size = New System.Drawing.Size(50, 13)
        Me.LBruto.TabIndex = 2
        Me.LBruto.Text = "&BRUTO"
        '
        'LTara
        '
        Me.LTara.AutoSize = True
        Me.LTara.BackColor = System.Drawing.SystemColors.Control
        Me.LTara.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LTara.Location = New System.Drawing.Point(36, 32)
        Me.LTara.Name = "LTara"
        Me.LTara.Size = New System.Drawing.Size(40, 13)
        Me.LTara.TabIndex = 0
        Me.LTara.Text = "TARA"
        '
        'StrPanelEti
        '
        Me.StrPanelEti.BordeTexto = StrControles.StrPanel.StrBorderStyle.Negro3D
        Me.StrPanelEti.CentrarTitulo = False
        Me.StrPanelEti.ColorRelleno = System.Drawing.SystemColors.Control
        Me.StrPanelEti.Controls.Add(Me.CoEtiquetadora)
        Me.StrPanelEti.Controls.Add(Me.LKJ)
        Me.StrPanelEti.Controls.Add(Me.LEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.BVerEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.Label8)
        Me.StrPanelEti.Controls.Add(Me.PictureBox10)
        Me.StrPanelEti.Controls.Add(Me.CoEtiqueta)
        Me.StrPanelEti.Controls.Add(Me.Label7)
        Me.StrPanelEti.Grosor = 1.0!
        Me.StrPanelEti.Location = New System.Drawing.Point(571, 471)
        Me.StrPanelEti.MargenDerecha = 1.0!
        Me.StrPanelEti.MargenInferior = 1.0!
        Me.StrPanelEti.MargenIzquierda = 1.0!
        Me.StrPanelEti.MargenSuperior = 1.0!
        Me.StrPanelEti.Name = "StrPanelEti"
        Me.StrPanelEti.Radio = 10.0!
        Me.StrPanelEti.RellenarFondo = True
        Me.StrPanelEti.Size = New System.Drawing.Size(306, 109)
        Me.StrPanelEti.TabIndex = 8
        Me.StrPanelEti.Text = Nothing
        '
        'CoEtiquetadora
        '
        Me.CoEtiquetadora.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiquetadora.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiquetadora.Location = New System.Drawing.Point(84, 34)
        Me.CoEtiquetadora.Name = "CoEtiquetadora"
        Me.CoEtiquetadora.Size = New System.Drawing.Size(105, 21)
        Me.CoEtiquetadora.TabIndex = 5
        '
        'LKJ
        '
        Me.LKJ.AutoSize = True
        Me.LKJ.BackColor = System.Drawing.SystemColors.Control
        Me.LKJ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LKJ.Location = New System.Drawing.Point(195, 12)
        Me.LKJ.Name = "LKJ"
        Me.LKJ.Size = New System.Drawing.Size(19, 13)
        Me.LKJ.TabIndex = 2
        Me.LKJ.Text = "KJ"
        Me.LKJ.Visible = False
        '
        'LEtiqueta
        '
        Me.LEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.LEtiqueta.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.LEtiqueta.Location = New System.Drawing.Point(195, 32)
        Me.LEtiqueta.Name = "LEtiqueta"
        Me.LEtiqueta.Size = New System.Drawing.Size(108, 21)
        Me.LEtiqueta.TabIndex = 6
        Me.LEtiqueta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BVerEtiqueta
        '
        Me.BVerEtiqueta.BackColor = System.Drawing.SystemColors.Control
        Me.BVerEtiqueta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BVerEtiqueta.Image = CType(resources.GetObject("BVerEtiqueta.Image"), System.Drawing.Image)
        Me.BVerEtiqueta.Location = New System.Drawing.Point(255, 5)
        Me.BVerEtiqueta.Name = "BVerEtiqueta"
        Me.BVerEtiqueta.Size = New System.Drawing.Size(36, 24)
        Me.BVerEtiqueta.TabIndex = 3
        Me.BVerEtiqueta.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Location = New System.Drawing.Point(11, 37)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 13)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Etiquetadora"
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(-134, 44)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 16
        Me.PictureBox10.TabStop = False
        '
        'CoEtiqueta
        '
        Me.CoEtiqueta.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEtiqueta.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CoEtiqueta.Location = New System.Drawing.Point(84, 9)
        Me.CoEtiqueta.Name = "CoEtiqueta"
        Me.CoEtiqueta.Size = New System.Drawing.Size(105, 24)
        Me.CoEtiqueta.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Location = New System.Drawing.Point(11, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Etiqueta"
        '
        'GrUltimo
        '
        Me.GrUltimo.Controls.Add(Me.LSiguienteNumero)
        Me.GrUltimo.Controls.Add(Me.LActualClasificacion)
        Me.GrUltimo.Controls.Add(Me.LActualPeso)
        Me.GrUltimo.Controls.Add(Me.BRegistrarDecomiso)
        Me.GrUltimo.Controls.Add(Me.BBorrar)
        Me.GrUltimo.Controls.Add(Me.LCola)
        Me.GrUltimo.Controls.Add(Me.BSiguiente)
        Me.GrUltimo.Controls.Add(Me.BAnterior)
        Me.GrUltimo.Controls.Add(Me.BRepetirEtiquetas)
        Me.GrUltimo.Controls.Add(Me.LUltimoNumero)
        Me.GrUltimo.Controls.Add(Me.LLUltimoNumero)
        Me.GrUltimo.Controls.Add(Me.LUltimoId)
        Me.GrUltimo.Controls.Add(Me.Label3)
        Me.GrUltimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GrUltimo.Location = New System.Drawing.Point(12, 347)
        Me.GrUltimo.Name = "GrUltimo"
        Me.GrUltimo.Size = New System.Drawing.Size(738, 80)
        Me.GrUltimo.TabIndex = 25
        Me.GrUltimo.TabStop = False
        Me.GrUltimo.Text = "ÚLTIMO ANIMAL SACRIFICADO"
        '
        'LSiguienteNumero
        '
        Me.LSiguienteNumero.AutoSize = True
        Me.LSiguienteNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSiguienteNumero.ForeColor = System.Drawing.Color.Red
        Me.LSiguienteNumero.Location = New System.Drawing.Point(163, 45)
        Me.LSiguienteNumero.Name = "LSiguienteNumero"
        Me.LSiguienteNumero.Size = New System.Drawing.Size(30, 26)
        Me.LSiguienteNumero.TabIndex = 32
        Me.LSiguienteNumero.Text = "..."
        '
        'LActualClasificacion
        '
        Me.LActualClasificacion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LActualClasificacion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LActualClasificacion.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LActualClasificacion.Location = New System.Drawing.Point(199, 20)
        Me.LActualClasificacion.Name = "LActualClasificacion"
        Me.LActualClasificacion.Size = New System.Drawing.Size(53, 27)
        Me.LActualClasificacion.TabIndex = 31
        Me.LActualClasificacion.Text = "00000"
        Me.LActualClasificacion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LActualPeso
        '
        Me.LActualPeso.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LActualPeso.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LActualPeso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LActualPeso.Location = New System.Drawing.Point(251, 20)
        Me.LActualPeso.Name = "LActualPeso"
        Me.LActualPeso.Size = New System.Drawing.Size(81, 27)
        Me.LActualPeso.TabIndex = 30
        Me.LActualPeso.Text = "999"
        Me.LActualPeso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BRegistrarDecomiso
        '
        Me.BRegistrarDecomiso.Location = New System.Drawing.Point(650, 20)
        Me.BRegistrarDecomiso.Name = "BRegistrarDecomiso"
        Me.BRegistrarDecomiso.Size = New System.Drawing.Size(77, 47)
        Me.BRegistrarDecomiso.TabIndex = 29
        Me.BRegistrarDecomiso.TabStop = False
        Me.BRegistrarDecomiso.Text = "Registrar decomiso"
        Me.BRegistrarDecomiso.UseVisualStyleBackColor = True
        '
        'BBorrar
        '
        Me.BBorrar.Image = My.Resources.Imagenes.DeleteHS
        Me.BBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BBorrar.Location = New System.Drawing.Point(333, 20)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.Size = New System.Drawing.Size(70, 47)
        Me.BBorrar.TabIndex = 7
        Me.BBorrar.TabStop = False
        Me.BBorrar.Text = "Borrar"
        Me.BBorrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BBorrar.UseVisualStyleBackColor = True
        '
        'LCola
        '
        Me.LCola.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCola.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCola.Location = New System.Drawing.Point(251, 45)
        Me.LCola.Name = "LCola"
        Me.LCola.Size = New System.Drawing.Size(81, 27)
        Me.LCola.TabIndex = 28
        Me.LCola.Text = "999"
        Me.LCola.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BSiguiente
        '
        Me.BSiguiente.Location = New System.Drawing.Point(457, 20)
        Me.BSiguiente.Name = "BSiguiente"
        Me.BSiguiente.Size = New System.Drawing.Size(48, 47)
        Me.BSiguiente.TabIndex = 6
        Me.BSiguiente.Text = ">>"
        Me.BSiguiente.UseVisualStyleBackColor = True
        '
        'BAnterior
        '
        Me.BAnterior.Location = New System.Drawing.Point(409, 20)
        Me.BAnterior.Name = "BAnterior"
        Me.BAnterior.Size = New System.Drawing.Size(48, 47)
        Me.BAnterior.TabIndex = 5
        Me.BAnterior.Text = "<<"
        Me.BAnterior.UseVisualStyleBackColor = True
        '
        'BRepetirEtiquetas
        '
        Me.BRepetirEtiquetas.Location = New System.Drawing.Point(511, 20)
        Me.BRepetirEtiquetas.Name = "BRepetirEtiquetas"
        Me.BRepetirEtiquetas.Size = New System.Drawing.Size(133, 47)
        Me.BRepetirEtiquetas.TabIndex = 4
        Me.BRepetirEtiquetas.Text = "Repetir etiquetas"
        Me.BRepetirEtiquetas.UseVisualStyleBackColor = True
        '
        'LUltimoNumero
        '
        Me.LUltimoNumero.AutoSize = True
        Me.LUltimoNumero.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUltimoNumero.Location = New System.Drawing.Point(32, 45)
        Me.LUltimoNumero.Name = "LUltimoNumero"
        Me.LUltimoNumero.Size = New System.Drawing.Size(30, 26)
        Me.LUltimoNumero.TabIndex = 3
        Me.LUltimoNumero.Text = "..."
        '
        'LLUltimoNumero
        '
        Me.LLUltimoNumero.AutoSize = True
        Me.LLUltimoNumero.Location = New System.Drawing.Point(11, 54)
        Me.LLUltimoNumero.Name = "LLUltimoNumero"
        Me.LLUltimoNumero.Size = New System.Drawing.Size(25, 13)
        Me.LLUltimoNumero.TabIndex = 2
        Me.LLUltimoNumero.Text = "Nº:"
        '
        'LUltimoId
        '
        Me.LUltimoId.AutoSize = True
        Me.LUltimoId.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUltimoId.Location = New System.Drawing.Point(32, 17)
        Me.LUltimoId.Name = "LUltimoId"
        Me.LUltimoId.Size = New System.Drawing.Size(30, 26)
        Me.LUltimoId.TabIndex = 1
        Me.LUltimoId.Text = "..."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "ID:"
        '
        'TimerPeso
        '
        Me.TimerPeso.Interval = 300
        '
        'LCont
        '
        Me.LCont.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LCont.Font = New System.Drawing.Font("Microsoft Sans Serif", 60.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCont.Location = New System.Drawing.Point(673, 9)
        Me.LCont.Name = "LCont"
        Me.LCont.Size = New System.Drawing.Size(216, 87)
        Me.LCont.TabIndex = 26
        Me.LCont.Text = "9999"
        Me.LCont.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LUdsEvdebex
        '
        Me.LUdsEvdebex.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LUdsEvdebex.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LUdsEvdebex.Location = New System.Drawing.Point(673, 91)
        Me.LUdsEvdebex.Name = "LUdsEvdebex"
        Me.LUdsEvdebex.Size = New System.Drawing.Size(216, 27)
        Me.LUdsEvdebex.TabIndex = 27
        Me.LUdsEvdebex.Text = "999"
        Me.LUdsEvdebex.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BResumenDiario)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(756, 347)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(121, 79)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "RESUMEN"
        '
        'BResumenDiario
        '
        Me.BResumenDiario.Location = New System.Drawing.Point(6, 19)
        Me.BResumenDiario.Name = "BResumenDiario"
        Me.BResumenDiario.Size = New System.Drawing.Size(107, 47)
        Me.BResumenDiario.TabIndex = 5
        Me.BResumenDiario.Text = "Resumen diario"
        Me.BResumenDiario.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(501, 445)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Guía"
        '
        'LGuia
        '
        Me.LGuia.AutoSize = True
        Me.LGuia.Location = New System.Drawing.Point(538, 445)
        Me.LGuia.Name = "LGuia"
        Me.LGuia.Size = New System.Drawing.Size(16, 13)
        Me.LGuia.TabIndex = 29
        Me.LGuia.Text = "..."
        '
        'LExplotacion
        '
        Me.LExplotacion.AutoSize = True
        Me.LExplotacion.Location = New System.Drawing.Point(753, 445)
        Me.LExplotacion.Name = "LExplotacion"
        Me.LExplotacion.Size = New System.Drawing.Size(16, 13)
        Me.LExplotacion.TabIndex = 31
        Me.LExplotacion.Text = "..."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(685, 445)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Explotación"
        '
        'TimerBizerbaST
        '
        Me.TimerBizerbaST.Interval = 2000
        '
        'ChMaquila
        '
        Me.ChMaquila.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ChMaquila.Location = New System.Drawing.Point(740, 116)
        Me.ChMaquila.Name = "ChMaquila"
        Me.ChMaquila.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ChMaquila.Properties.Appearance.Options.UseFont = True
        Me.ChMaquila.Properties.Caption = "MAQUILA"
        Me.ChMaquila.Size = New System.Drawing.Size(75, 19)
        Me.ChMaquila.TabIndex = 8
        '
        'BRepetir
        '
        Me.BRepetir.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BRepetir.ImageOptions.Image = CType(resources.GetObject("BRepetir.ImageOptions.Image"), System.Drawing.Image)
        Me.BRepetir.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.BRepetir.Location = New System.Drawing.Point(536, 20)
        Me.BRepetir.Name = "BRepetir"
        Me.BRepetir.Size = New System.Drawing.Size(75, 59)
        Me.BRepetir.TabIndex = 33
        Me.BRepetir.ToolTip = "Repetir"
        Me.BRepetir.Visible = False
        '
        'FMatanzaPorcinoPesaje
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(890, 588)
        Me.Controls.Add(Me.ChMaquila)
        Me.Controls.Add(Me.LExplotacion)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LGuia)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LUdsEvdebex)
        Me.Controls.Add(Me.LCont)
        Me.Controls.Add(Me.GrUltimo)
        Me.Controls.Add(Me.StrPanelEti)
        Me.Controls.Add(Me.StrPanelPeso)
        Me.Controls.Add(Me.GrClasificacion)
        Me.Controls.Add(Me.GrPartida)
        Me.Name = "FMatanzaPorcinoPesaje"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pesaje de matanza"
        Me.GrPartida.ResumeLayout(False)
        Me.GrPartida.PerformLayout()
        Me.GrClasificacion.ResumeLayout(False)
        Me.GrClasificacion.PerformLayout()
        Me.StrPanelPeso.ResumeLayout(False)
        Me.StrPanelPeso.PerformLayout()
        CType(Me.PictF8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictF7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StrPanelEti.ResumeLayout(False)
        Me.StrPanelEti.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrUltimo.ResumeLayout(False)
        Me.GrUltimo.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ChMaquila.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrPartida As System.Windows.Forms.GroupBox
    Friend WithEvents TPartida As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LProveedor As System.Windows.Forms.Label
    Friend WithEvents BPartidaSiguiente As System.Windows.Forms.Button
    Friend WithEvents TProveedor As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GrClasificacion As System.Windows.Forms.GroupBox
    Friend WithEvents StrPanelPeso As StrControles.StrPanel
    Friend WithEvents PictF8 As System.Windows.Forms.PictureBox
    Friend WithEvents LPesoRecibido As System.Windows.Forms.Label
    Friend WithEvents PictF7 As System.Windows.Forms.PictureBox
    Friend WithEvents CoBasculas As System.Windows.Forms.ComboBox
    Friend WithEvents TPesoBruto As System.Windows.Forms.TextBox
    Friend WithEvents LPesoNeto As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CoTara As System.Windows.Forms.ComboBox
    Friend WithEvents LBruto As System.Windows.Forms.Label
    Friend WithEvents LTara As System.Windows.Forms.Label
    Friend WithEvents StrPanelEti As StrControles.StrPanel
    Friend WithEvents CoEtiquetadora As System.Windows.Forms.ComboBox
    Friend WithEvents LKJ As System.Windows.Forms.Label
    Friend WithEvents BVerEtiqueta As System.Windows.Forms.Button
    Friend WithEvents LEtiqueta As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents CoEtiqueta As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GrUltimo As System.Windows.Forms.GroupBox
    Friend WithEvents LUltimoNumero As System.Windows.Forms.Label
    Friend WithEvents LLUltimoNumero As System.Windows.Forms.Label
    Friend WithEvents LUltimoId As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TimerPeso As System.Windows.Forms.Timer
    Friend WithEvents BRepetirEtiquetas As System.Windows.Forms.Button
    Friend WithEvents BPartidaAnterior As System.Windows.Forms.Button
    Friend WithEvents BSiguiente As System.Windows.Forms.Button
    Friend WithEvents BAnterior As System.Windows.Forms.Button
    Friend WithEvents TUd As System.Windows.Forms.TextBox
    Friend WithEvents LCont As System.Windows.Forms.Label
    Friend WithEvents LUdsEvdebex As System.Windows.Forms.Label
    Friend WithEvents BClasificacion As System.Windows.Forms.Button
    Friend WithEvents BCerrarPartida As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents BResumenDiario As System.Windows.Forms.Button
    Friend WithEvents BBorrar As System.Windows.Forms.Button
    Friend WithEvents BActivarLectura As System.Windows.Forms.Button
    Friend WithEvents ListTcp As System.Windows.Forms.ListBox
    Friend WithEvents LCola As System.Windows.Forms.Label
    Friend WithEvents BRegistrarDecomiso As System.Windows.Forms.Button
    Friend WithEvents LFatometer As System.Windows.Forms.Label
    Friend WithEvents TPesoMinimo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LActualClasificacion As System.Windows.Forms.Label
    Friend WithEvents LActualPeso As System.Windows.Forms.Label
    Friend WithEvents LSiguienteNumero As System.Windows.Forms.Label
    Friend WithEvents ChPreguntarUnidades As System.Windows.Forms.CheckBox
    Friend WithEvents LLinea As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LGuia As System.Windows.Forms.Label
    Friend WithEvents LExplotacion As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents BActivarBizerbaST As System.Windows.Forms.Button
    Friend WithEvents TimerBizerbaST As System.Windows.Forms.Timer
    Friend WithEvents LTimer As System.Windows.Forms.Label
    Friend WithEvents ChMaquila As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents BRepetir As DevExpress.XtraEditors.SimpleButton
End Class
End Namespace
