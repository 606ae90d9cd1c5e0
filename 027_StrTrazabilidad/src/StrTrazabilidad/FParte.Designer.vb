Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FParte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FParte))
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.BGen = New System.Windows.Forms.Button()
        Me.LTipo = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LFCaducidad = New System.Windows.Forms.Label()
        Me.LFFileteado = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LFamilia = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LActa = New System.Windows.Forms.Label()
        Me.LCliente = New System.Windows.Forms.Label()
        Me.LPedido_1 = New System.Windows.Forms.Label()
        Me.LProve = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LPedido_0 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LGanadero = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LPaisCria = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LPaisOrigen = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LPaisDespiece = New System.Windows.Forms.Label()
        Me.LPaisMatanza = New System.Windows.Forms.Label()
        Me.LNrsDespiece = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LFDespiece = New System.Windows.Forms.Label()
        Me.LNrsMatanza = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LFMatanza = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LSerie = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LPartida = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LLote = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LNombre = New System.Windows.Forms.Label()
        Me.LFecha = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LParte = New System.Windows.Forms.Label()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MePt = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtSeleccionCambiar = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeCambiarFicha = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeCambiarBarra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MePtCambiar_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtCambiar_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtCambiar_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtCambiar_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtCambiar_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtCambiar_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtCambiar_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtCambiar_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtCambiar_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MePtCambiar_9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LeerTrazabilidadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BCantidad = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.FrMP = New System.Windows.Forms.GroupBox()
        Me.BOrden_0 = New System.Windows.Forms.Button()
        Me.BBorrar_0 = New System.Windows.Forms.Button()
        Me.BEditar_0 = New System.Windows.Forms.Button()
        Me.BNuevo_0 = New System.Windows.Forms.Button()
        Me.LV_0 = New System.Windows.Forms.ListView()
        Me.FrPT = New System.Windows.Forms.GroupBox()
        Me.BLote2 = New System.Windows.Forms.Button()
        Me.BCambiar = New System.Windows.Forms.Button()
        Me.BOrden_1 = New System.Windows.Forms.Button()
        Me.LV_1 = New System.Windows.Forms.ListView()
        Me.BNuevo_1 = New System.Windows.Forms.Button()
        Me.BEditar_1 = New System.Windows.Forms.Button()
        Me.BBorrar_1 = New System.Windows.Forms.Button()
        Me.BVinculosMP = New System.Windows.Forms.Button()
        Me.BVinculosPT = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.MainMenu1.SuspendLayout()
        Me.FrMP.SuspendLayout()
        Me.FrPT.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.BGen)
        Me.Frame1.Controls.Add(Me.LTipo)
        Me.Frame1.Controls.Add(Me.Label19)
        Me.Frame1.Controls.Add(Me.LFCaducidad)
        Me.Frame1.Controls.Add(Me.LFFileteado)
        Me.Frame1.Controls.Add(Me.Label18)
        Me.Frame1.Controls.Add(Me.Label14)
        Me.Frame1.Controls.Add(Me.LFamilia)
        Me.Frame1.Controls.Add(Me.Label16)
        Me.Frame1.Controls.Add(Me.LActa)
        Me.Frame1.Controls.Add(Me.LCliente)
        Me.Frame1.Controls.Add(Me.LPedido_1)
        Me.Frame1.Controls.Add(Me.LProve)
        Me.Frame1.Controls.Add(Me.Label13)
        Me.Frame1.Controls.Add(Me.LPedido_0)
        Me.Frame1.Controls.Add(Me.Label11)
        Me.Frame1.Controls.Add(Me.LGanadero)
        Me.Frame1.Controls.Add(Me.Label6)
        Me.Frame1.Controls.Add(Me.LPaisCria)
        Me.Frame1.Controls.Add(Me.Label9)
        Me.Frame1.Controls.Add(Me.LPaisOrigen)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Controls.Add(Me.LPaisDespiece)
        Me.Frame1.Controls.Add(Me.LPaisMatanza)
        Me.Frame1.Controls.Add(Me.LNrsDespiece)
        Me.Frame1.Controls.Add(Me.Label15)
        Me.Frame1.Controls.Add(Me.LFDespiece)
        Me.Frame1.Controls.Add(Me.LNrsMatanza)
        Me.Frame1.Controls.Add(Me.Label12)
        Me.Frame1.Controls.Add(Me.LFMatanza)
        Me.Frame1.Controls.Add(Me.Label10)
        Me.Frame1.Controls.Add(Me.Label8)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Controls.Add(Me.LSerie)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Controls.Add(Me.LPartida)
        Me.Frame1.Controls.Add(Me.Label5)
        Me.Frame1.Controls.Add(Me.LLote)
        Me.Frame1.Controls.Add(Me.Label3)
        Me.Frame1.Controls.Add(Me.LNombre)
        Me.Frame1.Controls.Add(Me.LFecha)
        Me.Frame1.Controls.Add(Me.Label2)
        Me.Frame1.Controls.Add(Me.LParte)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(12, 37)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(701, 129)
        Me.Frame1.TabIndex = 1
        Me.Frame1.TabStop = False
        '
        'BGen
        '
        Me.BGen.BackColor = System.Drawing.SystemColors.Control
        Me.BGen.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGen.Location = New System.Drawing.Point(8, 12)
        Me.BGen.Name = "BGen"
        Me.BGen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGen.Size = New System.Drawing.Size(189, 25)
        Me.BGen.TabIndex = 47
        Me.BGen.Text = "Datos &Generales"
        Me.BGen.UseVisualStyleBackColor = False
        '
        'LTipo
        '
        Me.LTipo.BackColor = System.Drawing.SystemColors.Control
        Me.LTipo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LTipo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LTipo.Location = New System.Drawing.Point(627, 12)
        Me.LTipo.Name = "LTipo"
        Me.LTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LTipo.Size = New System.Drawing.Size(70, 21)
        Me.LTipo.TabIndex = 56
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label19.Location = New System.Drawing.Point(588, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(37, 17)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "TIPO"
        '
        'LFCaducidad
        '
        Me.LFCaducidad.BackColor = System.Drawing.SystemColors.Control
        Me.LFCaducidad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFCaducidad.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFCaducidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFCaducidad.Location = New System.Drawing.Point(627, 60)
        Me.LFCaducidad.Name = "LFCaducidad"
        Me.LFCaducidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFCaducidad.Size = New System.Drawing.Size(70, 21)
        Me.LFCaducidad.TabIndex = 53
        '
        'LFFileteado
        '
        Me.LFFileteado.BackColor = System.Drawing.SystemColors.Control
        Me.LFFileteado.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFFileteado.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFFileteado.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFFileteado.Location = New System.Drawing.Point(627, 40)
        Me.LFFileteado.Name = "LFFileteado"
        Me.LFFileteado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFFileteado.Size = New System.Drawing.Size(70, 21)
        Me.LFFileteado.TabIndex = 55
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label18.Location = New System.Drawing.Point(572, 44)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(49, 17)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "Fileteado"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label14.Location = New System.Drawing.Point(572, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(69, 17)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Caducidad"
        '
        'LFamilia
        '
        Me.LFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.LFamilia.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFamilia.Location = New System.Drawing.Point(532, 12)
        Me.LFamilia.Name = "LFamilia"
        Me.LFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFamilia.Size = New System.Drawing.Size(37, 21)
        Me.LFamilia.TabIndex = 22
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label16.Location = New System.Drawing.Point(288, 108)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(29, 13)
        Me.Label16.TabIndex = 51
        Me.Label16.Text = "Acta"
        '
        'LActa
        '
        Me.LActa.BackColor = System.Drawing.SystemColors.Control
        Me.LActa.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LActa.Cursor = System.Windows.Forms.Cursors.Default
        Me.LActa.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LActa.Location = New System.Drawing.Point(340, 104)
        Me.LActa.Name = "LActa"
        Me.LActa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LActa.Size = New System.Drawing.Size(73, 21)
        Me.LActa.TabIndex = 50
        '
        'LCliente
        '
        Me.LCliente.BackColor = System.Drawing.SystemColors.Control
        Me.LCliente.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCliente.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCliente.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCliente.Location = New System.Drawing.Point(187, 104)
        Me.LCliente.Name = "LCliente"
        Me.LCliente.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCliente.Size = New System.Drawing.Size(98, 21)
        Me.LCliente.TabIndex = 26
        '
        'LPedido_1
        '
        Me.LPedido_1.BackColor = System.Drawing.SystemColors.Control
        Me.LPedido_1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPedido_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPedido_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPedido_1.Location = New System.Drawing.Point(187, 84)
        Me.LPedido_1.Name = "LPedido_1"
        Me.LPedido_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPedido_1.Size = New System.Drawing.Size(98, 21)
        Me.LPedido_1.TabIndex = 48
        '
        'LProve
        '
        Me.LProve.BackColor = System.Drawing.SystemColors.Control
        Me.LProve.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LProve.Cursor = System.Windows.Forms.Cursors.Default
        Me.LProve.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LProve.Location = New System.Drawing.Point(187, 60)
        Me.LProve.Name = "LProve"
        Me.LProve.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LProve.Size = New System.Drawing.Size(98, 21)
        Me.LProve.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label13.Location = New System.Drawing.Point(116, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(57, 13)
        Me.Label13.TabIndex = 49
        Me.Label13.Text = "Ped.Venta"
        '
        'LPedido_0
        '
        Me.LPedido_0.BackColor = System.Drawing.SystemColors.Control
        Me.LPedido_0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPedido_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPedido_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPedido_0.Location = New System.Drawing.Point(187, 40)
        Me.LPedido_0.Name = "LPedido_0"
        Me.LPedido_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPedido_0.Size = New System.Drawing.Size(98, 21)
        Me.LPedido_0.TabIndex = 46
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label11.Location = New System.Drawing.Point(116, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(65, 13)
        Me.Label11.TabIndex = 45
        Me.Label11.Text = "Ped.Compra"
        '
        'LGanadero
        '
        Me.LGanadero.BackColor = System.Drawing.SystemColors.Control
        Me.LGanadero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LGanadero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LGanadero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LGanadero.Location = New System.Drawing.Point(492, 104)
        Me.LGanadero.Name = "LGanadero"
        Me.LGanadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LGanadero.Size = New System.Drawing.Size(77, 21)
        Me.LGanadero.TabIndex = 44
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label6.Location = New System.Drawing.Point(436, 108)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "Ganadero"
        '
        'LPaisCria
        '
        Me.LPaisCria.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisCria.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisCria.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisCria.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisCria.Location = New System.Drawing.Point(492, 84)
        Me.LPaisCria.Name = "LPaisCria"
        Me.LPaisCria.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisCria.Size = New System.Drawing.Size(77, 21)
        Me.LPaisCria.TabIndex = 39
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label9.Location = New System.Drawing.Point(436, 88)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(52, 13)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Criado en"
        '
        'LPaisOrigen
        '
        Me.LPaisOrigen.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisOrigen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisOrigen.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisOrigen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisOrigen.Location = New System.Drawing.Point(340, 84)
        Me.LPaisOrigen.Name = "LPaisOrigen"
        Me.LPaisOrigen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisOrigen.Size = New System.Drawing.Size(73, 21)
        Me.LPaisOrigen.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(288, 88)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Origen"
        '
        'LPaisDespiece
        '
        Me.LPaisDespiece.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisDespiece.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisDespiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisDespiece.Location = New System.Drawing.Point(492, 60)
        Me.LPaisDespiece.Name = "LPaisDespiece"
        Me.LPaisDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisDespiece.Size = New System.Drawing.Size(77, 21)
        Me.LPaisDespiece.TabIndex = 34
        '
        'LPaisMatanza
        '
        Me.LPaisMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisMatanza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisMatanza.Location = New System.Drawing.Point(492, 40)
        Me.LPaisMatanza.Name = "LPaisMatanza"
        Me.LPaisMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisMatanza.Size = New System.Drawing.Size(77, 21)
        Me.LPaisMatanza.TabIndex = 35
        '
        'LNrsDespiece
        '
        Me.LNrsDespiece.BackColor = System.Drawing.SystemColors.Control
        Me.LNrsDespiece.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNrsDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNrsDespiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNrsDespiece.Location = New System.Drawing.Point(412, 60)
        Me.LNrsDespiece.Name = "LNrsDespiece"
        Me.LNrsDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNrsDespiece.Size = New System.Drawing.Size(81, 21)
        Me.LNrsDespiece.TabIndex = 33
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label15.Location = New System.Drawing.Point(288, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(52, 13)
        Me.Label15.TabIndex = 32
        Me.Label15.Text = "Despiece"
        '
        'LFDespiece
        '
        Me.LFDespiece.BackColor = System.Drawing.SystemColors.Control
        Me.LFDespiece.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFDespiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFDespiece.Location = New System.Drawing.Point(340, 60)
        Me.LFDespiece.Name = "LFDespiece"
        Me.LFDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFDespiece.Size = New System.Drawing.Size(73, 21)
        Me.LFDespiece.TabIndex = 31
        '
        'LNrsMatanza
        '
        Me.LNrsMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.LNrsMatanza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNrsMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNrsMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNrsMatanza.Location = New System.Drawing.Point(412, 40)
        Me.LNrsMatanza.Name = "LNrsMatanza"
        Me.LNrsMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNrsMatanza.Size = New System.Drawing.Size(81, 21)
        Me.LNrsMatanza.TabIndex = 30
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label12.Location = New System.Drawing.Point(288, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(48, 13)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Matanza"
        '
        'LFMatanza
        '
        Me.LFMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.LFMatanza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFMatanza.Location = New System.Drawing.Point(340, 40)
        Me.LFMatanza.Name = "LFMatanza"
        Me.LFMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFMatanza.Size = New System.Drawing.Size(73, 21)
        Me.LFMatanza.TabIndex = 28
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label10.Location = New System.Drawing.Point(116, 108)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 27
        Me.Label10.Text = "Cliente"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label8.Location = New System.Drawing.Point(116, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 25
        Me.Label8.Text = "Prov."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label4.Location = New System.Drawing.Point(496, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Familia"
        '
        'LSerie
        '
        Me.LSerie.BackColor = System.Drawing.SystemColors.Control
        Me.LSerie.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LSerie.Cursor = System.Windows.Forms.Cursors.Default
        Me.LSerie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LSerie.Location = New System.Drawing.Point(48, 100)
        Me.LSerie.Name = "LSerie"
        Me.LSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LSerie.Size = New System.Drawing.Size(65, 21)
        Me.LSerie.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label7.Location = New System.Drawing.Point(8, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Serie"
        '
        'LPartida
        '
        Me.LPartida.BackColor = System.Drawing.SystemColors.Control
        Me.LPartida.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPartida.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPartida.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPartida.Location = New System.Drawing.Point(48, 80)
        Me.LPartida.Name = "LPartida"
        Me.LPartida.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPartida.Size = New System.Drawing.Size(65, 21)
        Me.LPartida.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(8, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Partida"
        '
        'LLote
        '
        Me.LLote.BackColor = System.Drawing.SystemColors.Control
        Me.LLote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLote.Location = New System.Drawing.Point(48, 60)
        Me.LLote.Name = "LLote"
        Me.LLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLote.Size = New System.Drawing.Size(65, 21)
        Me.LLote.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label3.Location = New System.Drawing.Point(8, 64)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Lote"
        '
        'LNombre
        '
        Me.LNombre.BackColor = System.Drawing.SystemColors.Control
        Me.LNombre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNombre.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNombre.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNombre.Location = New System.Drawing.Point(292, 12)
        Me.LNombre.Name = "LNombre"
        Me.LNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNombre.Size = New System.Drawing.Size(201, 25)
        Me.LNombre.TabIndex = 7
        '
        'LFecha
        '
        Me.LFecha.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFecha.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha.Location = New System.Drawing.Point(48, 40)
        Me.LFecha.Name = "LFecha"
        Me.LFecha.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha.Size = New System.Drawing.Size(65, 21)
        Me.LFecha.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(8, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(37, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Fecha"
        '
        'LParte
        '
        Me.LParte.BackColor = System.Drawing.SystemColors.Control
        Me.LParte.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LParte.Cursor = System.Windows.Forms.Cursors.Default
        Me.LParte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LParte.Location = New System.Drawing.Point(200, 12)
        Me.LParte.Name = "LParte"
        Me.LParte.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LParte.Size = New System.Drawing.Size(89, 25)
        Me.LParte.TabIndex = 4
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MePt})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(806, 24)
        Me.MainMenu1.TabIndex = 44
        '
        'MePt
        '
        Me.MePt.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MePtSeleccionCambiar, Me.LeerTrazabilidadToolStripMenuItem})
        Me.MePt.Name = "MePt"
        Me.MePt.Size = New System.Drawing.Size(31, 20)
        Me.MePt.Text = "PT"
        Me.MePt.Visible = False
        '
        'MePtSeleccionCambiar
        '
        Me.MePtSeleccionCambiar.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeCambiarFicha, Me.MeCambiarBarra1, Me.MePtCambiar_0, Me.MePtCambiar_1, Me.MePtCambiar_2, Me.MePtCambiar_3, Me.MePtCambiar_4, Me.MePtCambiar_5, Me.MePtCambiar_6, Me.MePtCambiar_7, Me.MePtCambiar_8, Me.MePtCambiar_9})
        Me.MePtSeleccionCambiar.Name = "MePtSeleccionCambiar"
        Me.MePtSeleccionCambiar.Size = New System.Drawing.Size(272, 22)
        Me.MePtSeleccionCambiar.Text = "Cambiar selección"
        '
        'MeCambiarFicha
        '
        Me.MeCambiarFicha.Name = "MeCambiarFicha"
        Me.MeCambiarFicha.Size = New System.Drawing.Size(234, 22)
        Me.MeCambiarFicha.Text = "Ficha con los campos a cambiar"
        '
        'MeCambiarBarra1
        '
        Me.MeCambiarBarra1.Name = "MeCambiarBarra1"
        Me.MeCambiarBarra1.Size = New System.Drawing.Size(231, 6)
        '
        'MePtCambiar_0
        '
        Me.MePtCambiar_0.Name = "MePtCambiar_0"
        Me.MePtCambiar_0.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_0.Text = "Pais de origen"
        '
        'MePtCambiar_1
        '
        Me.MePtCambiar_1.Name = "MePtCambiar_1"
        Me.MePtCambiar_1.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_1.Text = "Pais de crianza"
        '
        'MePtCambiar_2
        '
        Me.MePtCambiar_2.Name = "MePtCambiar_2"
        Me.MePtCambiar_2.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_2.Text = "Pais de despiece"
        '
        'MePtCambiar_3
        '
        Me.MePtCambiar_3.Name = "MePtCambiar_3"
        Me.MePtCambiar_3.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_3.Text = "NRS sala despiece"
        '
        'MePtCambiar_4
        '
        Me.MePtCambiar_4.Name = "MePtCambiar_4"
        Me.MePtCambiar_4.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_4.Text = "Pais de sacrificio"
        '
        'MePtCambiar_5
        '
        Me.MePtCambiar_5.Name = "MePtCambiar_5"
        Me.MePtCambiar_5.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_5.Text = "NRS matadero"
        '
        'MePtCambiar_6
        '
        Me.MePtCambiar_6.Name = "MePtCambiar_6"
        Me.MePtCambiar_6.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_6.Text = "Lote"
        '
        'MePtCambiar_7
        '
        Me.MePtCambiar_7.Name = "MePtCambiar_7"
        Me.MePtCambiar_7.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_7.Text = "Lote 2"
        '
        'MePtCambiar_8
        '
        Me.MePtCambiar_8.Name = "MePtCambiar_8"
        Me.MePtCambiar_8.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_8.Text = "Tara barqueta"
        '
        'MePtCambiar_9
        '
        Me.MePtCambiar_9.Name = "MePtCambiar_9"
        Me.MePtCambiar_9.Size = New System.Drawing.Size(234, 22)
        Me.MePtCambiar_9.Text = "Otro campo cualquiera"
        '
        'LeerTrazabilidadToolStripMenuItem
        '
        Me.LeerTrazabilidadToolStripMenuItem.Name = "LeerTrazabilidadToolStripMenuItem"
        Me.LeerTrazabilidadToolStripMenuItem.Size = New System.Drawing.Size(272, 22)
        Me.LeerTrazabilidadToolStripMenuItem.Text = "Leer trazabilidad de un ID de recepción"
        '
        'BCantidad
        '
        Me.BCantidad.BackColor = System.Drawing.SystemColors.Control
        Me.BCantidad.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCantidad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCantidad.Location = New System.Drawing.Point(719, 89)
        Me.BCantidad.Name = "BCantidad"
        Me.BCantidad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCantidad.Size = New System.Drawing.Size(81, 53)
        Me.BCantidad.TabIndex = 46
        Me.BCantidad.Text = "Multiplicar volumen de producción"
        Me.BCantidad.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Location = New System.Drawing.Point(719, 37)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(81, 33)
        Me.BCerrar.TabIndex = 45
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FrMP
        '
        Me.FrMP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrMP.BackColor = System.Drawing.SystemColors.Control
        Me.FrMP.Controls.Add(Me.BVinculosMP)
        Me.FrMP.Controls.Add(Me.BOrden_0)
        Me.FrMP.Controls.Add(Me.BBorrar_0)
        Me.FrMP.Controls.Add(Me.BEditar_0)
        Me.FrMP.Controls.Add(Me.BNuevo_0)
        Me.FrMP.Controls.Add(Me.LV_0)
        Me.FrMP.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrMP.Location = New System.Drawing.Point(12, 172)
        Me.FrMP.Name = "FrMP"
        Me.FrMP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrMP.Size = New System.Drawing.Size(782, 181)
        Me.FrMP.TabIndex = 47
        Me.FrMP.TabStop = False
        Me.FrMP.Text = "MATERIA PRIMA"
        '
        'BOrden_0
        '
        Me.BOrden_0.BackColor = System.Drawing.SystemColors.Control
        Me.BOrden_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BOrden_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BOrden_0.Image = CType(resources.GetObject("BOrden_0.Image"), System.Drawing.Image)
        Me.BOrden_0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BOrden_0.Location = New System.Drawing.Point(4, 140)
        Me.BOrden_0.Name = "BOrden_0"
        Me.BOrden_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BOrden_0.Size = New System.Drawing.Size(61, 37)
        Me.BOrden_0.TabIndex = 40
        Me.BOrden_0.Text = "Orden"
        Me.BOrden_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BOrden_0.UseVisualStyleBackColor = False
        Me.BOrden_0.Visible = False
        '
        'BBorrar_0
        '
        Me.BBorrar_0.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrar_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrar_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrar_0.Image = CType(resources.GetObject("BBorrar_0.Image"), System.Drawing.Image)
        Me.BBorrar_0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BBorrar_0.Location = New System.Drawing.Point(4, 100)
        Me.BBorrar_0.Name = "BBorrar_0"
        Me.BBorrar_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrar_0.Size = New System.Drawing.Size(61, 37)
        Me.BBorrar_0.TabIndex = 15
        Me.BBorrar_0.Text = "Borrar"
        Me.BBorrar_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BBorrar_0.UseVisualStyleBackColor = False
        '
        'BEditar_0
        '
        Me.BEditar_0.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditar_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar_0.Image = CType(resources.GetObject("BEditar_0.Image"), System.Drawing.Image)
        Me.BEditar_0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEditar_0.Location = New System.Drawing.Point(4, 60)
        Me.BEditar_0.Name = "BEditar_0"
        Me.BEditar_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditar_0.Size = New System.Drawing.Size(61, 37)
        Me.BEditar_0.TabIndex = 14
        Me.BEditar_0.Text = "&Editar"
        Me.BEditar_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEditar_0.UseVisualStyleBackColor = False
        '
        'BNuevo_0
        '
        Me.BNuevo_0.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevo_0.Image = CType(resources.GetObject("BNuevo_0.Image"), System.Drawing.Image)
        Me.BNuevo_0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNuevo_0.Location = New System.Drawing.Point(4, 20)
        Me.BNuevo_0.Name = "BNuevo_0"
        Me.BNuevo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevo_0.Size = New System.Drawing.Size(61, 37)
        Me.BNuevo_0.TabIndex = 16
        Me.BNuevo_0.Text = "Nuevo"
        Me.BNuevo_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNuevo_0.UseVisualStyleBackColor = False
        '
        'LV_0
        '
        Me.LV_0.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_0.BackColor = System.Drawing.SystemColors.Window
        Me.LV_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV_0.FullRowSelect = True
        Me.LV_0.GridLines = True
        Me.LV_0.HideSelection = False
        Me.LV_0.Location = New System.Drawing.Point(71, 20)
        Me.LV_0.Name = "LV_0"
        Me.LV_0.Size = New System.Drawing.Size(705, 155)
        Me.LV_0.TabIndex = 20
        Me.LV_0.UseCompatibleStateImageBehavior = False
        Me.LV_0.View = System.Windows.Forms.View.Details
        '
        'FrPT
        '
        Me.FrPT.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FrPT.BackColor = System.Drawing.SystemColors.Control
        Me.FrPT.Controls.Add(Me.BVinculosPT)
        Me.FrPT.Controls.Add(Me.BLote2)
        Me.FrPT.Controls.Add(Me.BCambiar)
        Me.FrPT.Controls.Add(Me.BOrden_1)
        Me.FrPT.Controls.Add(Me.LV_1)
        Me.FrPT.Controls.Add(Me.BNuevo_1)
        Me.FrPT.Controls.Add(Me.BEditar_1)
        Me.FrPT.Controls.Add(Me.BBorrar_1)
        Me.FrPT.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrPT.Location = New System.Drawing.Point(12, 359)
        Me.FrPT.Name = "FrPT"
        Me.FrPT.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrPT.Size = New System.Drawing.Size(782, 267)
        Me.FrPT.TabIndex = 48
        Me.FrPT.TabStop = False
        Me.FrPT.Text = "PRODUCTO TERMINADO"
        '
        'BLote2
        '
        Me.BLote2.BackColor = System.Drawing.SystemColors.Control
        Me.BLote2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLote2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLote2.Image = CType(resources.GetObject("BLote2.Image"), System.Drawing.Image)
        Me.BLote2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BLote2.Location = New System.Drawing.Point(4, 206)
        Me.BLote2.Name = "BLote2"
        Me.BLote2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLote2.Size = New System.Drawing.Size(61, 33)
        Me.BLote2.TabIndex = 59
        Me.BLote2.Text = "Lote2"
        Me.BLote2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BLote2.UseVisualStyleBackColor = False
        '
        'BCambiar
        '
        Me.BCambiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCambiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCambiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCambiar.Image = CType(resources.GetObject("BCambiar.Image"), System.Drawing.Image)
        Me.BCambiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCambiar.Location = New System.Drawing.Point(4, 166)
        Me.BCambiar.Name = "BCambiar"
        Me.BCambiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCambiar.Size = New System.Drawing.Size(61, 34)
        Me.BCambiar.TabIndex = 58
        Me.BCambiar.Text = "Cambiar"
        Me.BCambiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCambiar.UseVisualStyleBackColor = False
        '
        'BOrden_1
        '
        Me.BOrden_1.BackColor = System.Drawing.SystemColors.Control
        Me.BOrden_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BOrden_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BOrden_1.Image = CType(resources.GetObject("BOrden_1.Image"), System.Drawing.Image)
        Me.BOrden_1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BOrden_1.Location = New System.Drawing.Point(4, 128)
        Me.BOrden_1.Name = "BOrden_1"
        Me.BOrden_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BOrden_1.Size = New System.Drawing.Size(61, 32)
        Me.BOrden_1.TabIndex = 41
        Me.BOrden_1.Text = "Orden"
        Me.BOrden_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BOrden_1.UseVisualStyleBackColor = False
        Me.BOrden_1.Visible = False
        '
        'LV_1
        '
        Me.LV_1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV_1.BackColor = System.Drawing.SystemColors.Window
        Me.LV_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV_1.FullRowSelect = True
        Me.LV_1.GridLines = True
        Me.LV_1.HideSelection = False
        Me.LV_1.Location = New System.Drawing.Point(71, 20)
        Me.LV_1.Name = "LV_1"
        Me.LV_1.Size = New System.Drawing.Size(705, 241)
        Me.LV_1.TabIndex = 21
        Me.LV_1.UseCompatibleStateImageBehavior = False
        Me.LV_1.View = System.Windows.Forms.View.Details
        '
        'BNuevo_1
        '
        Me.BNuevo_1.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevo_1.Image = CType(resources.GetObject("BNuevo_1.Image"), System.Drawing.Image)
        Me.BNuevo_1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNuevo_1.Location = New System.Drawing.Point(4, 20)
        Me.BNuevo_1.Name = "BNuevo_1"
        Me.BNuevo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevo_1.Size = New System.Drawing.Size(61, 33)
        Me.BNuevo_1.TabIndex = 19
        Me.BNuevo_1.Text = "Nuevo"
        Me.BNuevo_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNuevo_1.UseVisualStyleBackColor = False
        '
        'BEditar_1
        '
        Me.BEditar_1.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditar_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar_1.Image = CType(resources.GetObject("BEditar_1.Image"), System.Drawing.Image)
        Me.BEditar_1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEditar_1.Location = New System.Drawing.Point(4, 56)
        Me.BEditar_1.Name = "BEditar_1"
        Me.BEditar_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditar_1.Size = New System.Drawing.Size(61, 33)
        Me.BEditar_1.TabIndex = 18
        Me.BEditar_1.Text = "&Editar"
        Me.BEditar_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEditar_1.UseVisualStyleBackColor = False
        '
        'BBorrar_1
        '
        Me.BBorrar_1.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrar_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrar_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrar_1.Image = CType(resources.GetObject("BBorrar_1.Image"), System.Drawing.Image)
        Me.BBorrar_1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BBorrar_1.Location = New System.Drawing.Point(4, 92)
        Me.BBorrar_1.Name = "BBorrar_1"
        Me.BBorrar_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrar_1.Size = New System.Drawing.Size(61, 33)
        Me.BBorrar_1.TabIndex = 17
        Me.BBorrar_1.Text = "Borrar"
        Me.BBorrar_1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BBorrar_1.UseVisualStyleBackColor = False
        '
        'BVinculosMP
        '
        Me.BVinculosMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BVinculosMP.Image = My.Resources.Imagenes.link
        Me.BVinculosMP.Location = New System.Drawing.Point(743, 9)
        Me.BVinculosMP.Name = "BVinculosMP"
        Me.BVinculosMP.Size = New System.Drawing.Size(33, 23)
        Me.BVinculosMP.TabIndex = 121
        Me.BVinculosMP.UseVisualStyleBackColor = True
        '
        'BVinculosPT
        '
        Me.BVinculosPT.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BVinculosPT.Image = My.Resources.Imagenes.link
        Me.BVinculosPT.Location = New System.Drawing.Point(743, 10)
        Me.BVinculosPT.Name = "BVinculosPT"
        Me.BVinculosPT.Size = New System.Drawing.Size(33, 23)
        Me.BVinculosPT.TabIndex = 122
        Me.BVinculosPT.UseVisualStyleBackColor = True
        '
        'FParte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 638)
        Me.Controls.Add(Me.FrPT)
        Me.Controls.Add(Me.FrMP)
        Me.Controls.Add(Me.BCantidad)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.Frame1)
        Me.Name = "FParte"
        Me.Text = "Parte de trabajo"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.FrMP.ResumeLayout(False)
        Me.FrPT.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents BGen As System.Windows.Forms.Button
    Public WithEvents LTipo As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents LFCaducidad As System.Windows.Forms.Label
    Public WithEvents LFFileteado As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents LFamilia As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents LActa As System.Windows.Forms.Label
    Public WithEvents LCliente As System.Windows.Forms.Label
    Public WithEvents LPedido_1 As System.Windows.Forms.Label
    Public WithEvents LProve As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents LPedido_0 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents LGanadero As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents LPaisCria As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents LPaisOrigen As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LPaisDespiece As System.Windows.Forms.Label
    Public WithEvents LPaisMatanza As System.Windows.Forms.Label
    Public WithEvents LNrsDespiece As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents LFDespiece As System.Windows.Forms.Label
    Public WithEvents LNrsMatanza As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents LFMatanza As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents LSerie As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents LPartida As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents LLote As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents LNombre As System.Windows.Forms.Label
    Public WithEvents LFecha As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents LParte As System.Windows.Forms.Label
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents MePt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtSeleccionCambiar As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeCambiarFicha As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeCambiarBarra1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MePtCambiar_0 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtCambiar_1 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtCambiar_2 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtCambiar_3 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtCambiar_4 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtCambiar_5 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtCambiar_6 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtCambiar_7 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtCambiar_8 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MePtCambiar_9 As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents BCantidad As System.Windows.Forms.Button
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents FrMP As System.Windows.Forms.GroupBox
    Public WithEvents BOrden_0 As System.Windows.Forms.Button
    Public WithEvents BBorrar_0 As System.Windows.Forms.Button
    Public WithEvents BEditar_0 As System.Windows.Forms.Button
    Public WithEvents BNuevo_0 As System.Windows.Forms.Button
    Public WithEvents LV_0 As System.Windows.Forms.ListView
    Public WithEvents FrPT As System.Windows.Forms.GroupBox
    Public WithEvents BLote2 As System.Windows.Forms.Button
    Public WithEvents BCambiar As System.Windows.Forms.Button
    Public WithEvents BOrden_1 As System.Windows.Forms.Button
    Public WithEvents LV_1 As System.Windows.Forms.ListView
    Public WithEvents BNuevo_1 As System.Windows.Forms.Button
    Public WithEvents BEditar_1 As System.Windows.Forms.Button
    Public WithEvents BBorrar_1 As System.Windows.Forms.Button
    Friend WithEvents LeerTrazabilidadToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BVinculosMP As Button
    Friend WithEvents BVinculosPT As Button
End Class
End Namespace
