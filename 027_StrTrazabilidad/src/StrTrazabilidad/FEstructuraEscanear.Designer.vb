Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FEstructuraEscanear
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.FrDatos = New System.Windows.Forms.GroupBox()
        Me.LBultos = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.LNrsDespiece = New System.Windows.Forms.Label()
        Me.LPaisDes = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.LPaisCri = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LPaisOri = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.LPaisMat = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.LFechaPref = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.LFechaCad = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.LFechaProd = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LLote = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LNRSMatadero = New System.Windows.Forms.Label()
        Me.LOrdenMatanza = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.LFechaMatanza = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LPesoNeto = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LCodArticulo = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TId = New System.Windows.Forms.TextBox()
        Me.CoEstructura = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LCont = New System.Windows.Forms.Label()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.LNumeroCodigosTotal = New System.Windows.Forms.Label()
        Me.LNumeroCodigo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LProveedor = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LEstructura = New System.Windows.Forms.Label()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.FrDatos.SuspendLayout()
        Me.SuspendLayout()
        '
        'FrDatos
        '
        Me.FrDatos.BackColor = System.Drawing.SystemColors.Control
        Me.FrDatos.Controls.Add(Me.LBultos)
        Me.FrDatos.Controls.Add(Me.Label20)
        Me.FrDatos.Controls.Add(Me.LNrsDespiece)
        Me.FrDatos.Controls.Add(Me.LPaisDes)
        Me.FrDatos.Controls.Add(Me.Label21)
        Me.FrDatos.Controls.Add(Me.Label19)
        Me.FrDatos.Controls.Add(Me.LPaisCri)
        Me.FrDatos.Controls.Add(Me.Label18)
        Me.FrDatos.Controls.Add(Me.LPaisOri)
        Me.FrDatos.Controls.Add(Me.Label17)
        Me.FrDatos.Controls.Add(Me.LPaisMat)
        Me.FrDatos.Controls.Add(Me.Label16)
        Me.FrDatos.Controls.Add(Me.LFechaPref)
        Me.FrDatos.Controls.Add(Me.Label15)
        Me.FrDatos.Controls.Add(Me.LFechaCad)
        Me.FrDatos.Controls.Add(Me.Label14)
        Me.FrDatos.Controls.Add(Me.LFechaProd)
        Me.FrDatos.Controls.Add(Me.Label12)
        Me.FrDatos.Controls.Add(Me.LLote)
        Me.FrDatos.Controls.Add(Me.Label10)
        Me.FrDatos.Controls.Add(Me.LNRSMatadero)
        Me.FrDatos.Controls.Add(Me.LOrdenMatanza)
        Me.FrDatos.Controls.Add(Me.Label13)
        Me.FrDatos.Controls.Add(Me.Label11)
        Me.FrDatos.Controls.Add(Me.LFechaMatanza)
        Me.FrDatos.Controls.Add(Me.Label9)
        Me.FrDatos.Controls.Add(Me.LPesoNeto)
        Me.FrDatos.Controls.Add(Me.Label8)
        Me.FrDatos.Controls.Add(Me.LCodArticulo)
        Me.FrDatos.Controls.Add(Me.Label6)
        Me.FrDatos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrDatos.Location = New System.Drawing.Point(144, 149)
        Me.FrDatos.Name = "FrDatos"
        Me.FrDatos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrDatos.Size = New System.Drawing.Size(397, 209)
        Me.FrDatos.TabIndex = 56
        Me.FrDatos.TabStop = False
        '
        'LBultos
        '
        Me.LBultos.BackColor = System.Drawing.SystemColors.Control
        Me.LBultos.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LBultos.Cursor = System.Windows.Forms.Cursors.Default
        Me.LBultos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LBultos.Location = New System.Drawing.Point(68, 156)
        Me.LBultos.Name = "LBultos"
        Me.LBultos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LBultos.Size = New System.Drawing.Size(85, 21)
        Me.LBultos.TabIndex = 42
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(4, 160)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(81, 17)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Bultos"
        '
        'LNrsDespiece
        '
        Me.LNrsDespiece.BackColor = System.Drawing.SystemColors.Control
        Me.LNrsDespiece.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNrsDespiece.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNrsDespiece.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNrsDespiece.Location = New System.Drawing.Point(304, 180)
        Me.LNrsDespiece.Name = "LNrsDespiece"
        Me.LNrsDespiece.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNrsDespiece.Size = New System.Drawing.Size(85, 21)
        Me.LNrsDespiece.TabIndex = 38
        '
        'LPaisDes
        '
        Me.LPaisDes.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisDes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisDes.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisDes.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisDes.Location = New System.Drawing.Point(304, 156)
        Me.LPaisDes.Name = "LPaisDes"
        Me.LPaisDes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisDes.Size = New System.Drawing.Size(85, 21)
        Me.LPaisDes.TabIndex = 40
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(224, 160)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(81, 17)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Pais despiece"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(224, 184)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(81, 17)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "NRS despiece"
        '
        'LPaisCri
        '
        Me.LPaisCri.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisCri.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisCri.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisCri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisCri.Location = New System.Drawing.Point(304, 36)
        Me.LPaisCri.Name = "LPaisCri"
        Me.LPaisCri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisCri.Size = New System.Drawing.Size(85, 21)
        Me.LPaisCri.TabIndex = 36
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(224, 40)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(81, 17)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Pais crianza"
        '
        'LPaisOri
        '
        Me.LPaisOri.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisOri.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisOri.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisOri.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisOri.Location = New System.Drawing.Point(304, 12)
        Me.LPaisOri.Name = "LPaisOri"
        Me.LPaisOri.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisOri.Size = New System.Drawing.Size(85, 21)
        Me.LPaisOri.TabIndex = 34
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(224, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(81, 17)
        Me.Label17.TabIndex = 35
        Me.Label17.Text = "Pais origen"
        '
        'LPaisMat
        '
        Me.LPaisMat.BackColor = System.Drawing.SystemColors.Control
        Me.LPaisMat.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPaisMat.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPaisMat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPaisMat.Location = New System.Drawing.Point(304, 60)
        Me.LPaisMat.Name = "LPaisMat"
        Me.LPaisMat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPaisMat.Size = New System.Drawing.Size(85, 21)
        Me.LPaisMat.TabIndex = 32
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(224, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(81, 17)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Pais matanza"
        '
        'LFechaPref
        '
        Me.LFechaPref.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaPref.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaPref.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaPref.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaPref.Location = New System.Drawing.Point(68, 132)
        Me.LFechaPref.Name = "LFechaPref"
        Me.LFechaPref.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaPref.Size = New System.Drawing.Size(85, 21)
        Me.LFechaPref.TabIndex = 30
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(4, 136)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(81, 17)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "Fecha pref."
        '
        'LFechaCad
        '
        Me.LFechaCad.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaCad.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaCad.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaCad.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaCad.Location = New System.Drawing.Point(68, 108)
        Me.LFechaCad.Name = "LFechaCad"
        Me.LFechaCad.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaCad.Size = New System.Drawing.Size(85, 21)
        Me.LFechaCad.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(4, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(81, 17)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "Fecha cad."
        '
        'LFechaProd
        '
        Me.LFechaProd.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaProd.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaProd.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaProd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaProd.Location = New System.Drawing.Point(68, 60)
        Me.LFechaProd.Name = "LFechaProd"
        Me.LFechaProd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaProd.Size = New System.Drawing.Size(85, 21)
        Me.LFechaProd.TabIndex = 26
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(4, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(81, 17)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Fecha prod."
        '
        'LLote
        '
        Me.LLote.BackColor = System.Drawing.SystemColors.Control
        Me.LLote.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LLote.Cursor = System.Windows.Forms.Cursors.Default
        Me.LLote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LLote.Location = New System.Drawing.Point(68, 84)
        Me.LLote.Name = "LLote"
        Me.LLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LLote.Size = New System.Drawing.Size(85, 21)
        Me.LLote.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(4, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(81, 17)
        Me.Label10.TabIndex = 25
        Me.Label10.Text = "Lote"
        '
        'LNRSMatadero
        '
        Me.LNRSMatadero.BackColor = System.Drawing.SystemColors.Control
        Me.LNRSMatadero.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNRSMatadero.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNRSMatadero.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNRSMatadero.Location = New System.Drawing.Point(304, 84)
        Me.LNRSMatadero.Name = "LNRSMatadero"
        Me.LNRSMatadero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNRSMatadero.Size = New System.Drawing.Size(85, 21)
        Me.LNRSMatadero.TabIndex = 22
        '
        'LOrdenMatanza
        '
        Me.LOrdenMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.LOrdenMatanza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LOrdenMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LOrdenMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LOrdenMatanza.Location = New System.Drawing.Point(304, 132)
        Me.LOrdenMatanza.Name = "LOrdenMatanza"
        Me.LOrdenMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LOrdenMatanza.Size = New System.Drawing.Size(85, 21)
        Me.LOrdenMatanza.TabIndex = 20
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(224, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(81, 17)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "NRS matadero"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(224, 136)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(81, 17)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Orden matanza"
        '
        'LFechaMatanza
        '
        Me.LFechaMatanza.BackColor = System.Drawing.SystemColors.Control
        Me.LFechaMatanza.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LFechaMatanza.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFechaMatanza.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFechaMatanza.Location = New System.Drawing.Point(304, 108)
        Me.LFechaMatanza.Name = "LFechaMatanza"
        Me.LFechaMatanza.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFechaMatanza.Size = New System.Drawing.Size(85, 21)
        Me.LFechaMatanza.TabIndex = 18
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(224, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(81, 17)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Fecha matanza"
        '
        'LPesoNeto
        '
        Me.LPesoNeto.BackColor = System.Drawing.SystemColors.Control
        Me.LPesoNeto.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPesoNeto.Cursor = System.Windows.Forms.Cursors.Default
        Me.LPesoNeto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LPesoNeto.Location = New System.Drawing.Point(68, 36)
        Me.LPesoNeto.Name = "LPesoNeto"
        Me.LPesoNeto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LPesoNeto.Size = New System.Drawing.Size(85, 21)
        Me.LPesoNeto.TabIndex = 16
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(4, 40)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(81, 17)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Peso neto"
        '
        'LCodArticulo
        '
        Me.LCodArticulo.BackColor = System.Drawing.SystemColors.Control
        Me.LCodArticulo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCodArticulo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCodArticulo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCodArticulo.Location = New System.Drawing.Point(68, 12)
        Me.LCodArticulo.Name = "LCodArticulo"
        Me.LCodArticulo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCodArticulo.Size = New System.Drawing.Size(85, 21)
        Me.LCodArticulo.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(4, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(81, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Cod artículo"
        '
        'TId
        '
        Me.TId.AcceptsReturn = True
        Me.TId.BackColor = System.Drawing.Color.Yellow
        Me.TId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TId.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TId.Location = New System.Drawing.Point(144, 93)
        Me.TId.MaxLength = 0
        Me.TId.Name = "TId"
        Me.TId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TId.Size = New System.Drawing.Size(326, 29)
        Me.TId.TabIndex = 54
        '
        'CoEstructura
        '
        Me.CoEstructura.BackColor = System.Drawing.SystemColors.Window
        Me.CoEstructura.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoEstructura.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoEstructura.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoEstructura.Location = New System.Drawing.Point(144, 61)
        Me.CoEstructura.Name = "CoEstructura"
        Me.CoEstructura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoEstructura.Size = New System.Drawing.Size(277, 21)
        Me.CoEstructura.TabIndex = 46
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(32, 297)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(97, 17)
        Me.Label7.TabIndex = 61
        Me.Label7.Text = "Uds escaneadas"
        '
        'LCont
        '
        Me.LCont.BackColor = System.Drawing.SystemColors.Control
        Me.LCont.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LCont.Cursor = System.Windows.Forms.Cursors.Default
        Me.LCont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LCont.Location = New System.Drawing.Point(32, 317)
        Me.LCont.Name = "LCont"
        Me.LCont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LCont.Size = New System.Drawing.Size(93, 41)
        Me.LCont.TabIndex = 60
        Me.LCont.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LInfo
        '
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LInfo.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LInfo.Location = New System.Drawing.Point(144, 125)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LInfo.Size = New System.Drawing.Size(397, 21)
        Me.LInfo.TabIndex = 57
        Me.LInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'LNumeroCodigosTotal
        '
        Me.LNumeroCodigosTotal.BackColor = System.Drawing.SystemColors.Control
        Me.LNumeroCodigosTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNumeroCodigosTotal.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNumeroCodigosTotal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNumeroCodigosTotal.Location = New System.Drawing.Point(508, 93)
        Me.LNumeroCodigosTotal.Name = "LNumeroCodigosTotal"
        Me.LNumeroCodigosTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNumeroCodigosTotal.Size = New System.Drawing.Size(33, 33)
        Me.LNumeroCodigosTotal.TabIndex = 59
        '
        'LNumeroCodigo
        '
        Me.LNumeroCodigo.BackColor = System.Drawing.SystemColors.Control
        Me.LNumeroCodigo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LNumeroCodigo.Cursor = System.Windows.Forms.Cursors.Default
        Me.LNumeroCodigo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LNumeroCodigo.Location = New System.Drawing.Point(476, 93)
        Me.LNumeroCodigo.Name = "LNumeroCodigo"
        Me.LNumeroCodigo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LNumeroCodigo.Size = New System.Drawing.Size(33, 33)
        Me.LNumeroCodigo.TabIndex = 58
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label5.Location = New System.Drawing.Point(12, 97)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(129, 21)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "CODIGO BARRAS"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(264, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(153, 21)
        Me.Label4.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(144, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(273, 21)
        Me.Label3.TabIndex = 51
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(129, 21)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "DOCUMENTO"
        '
        'LProveedor
        '
        Me.LProveedor.BackColor = System.Drawing.SystemColors.Control
        Me.LProveedor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LProveedor.Cursor = System.Windows.Forms.Cursors.Default
        Me.LProveedor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LProveedor.Location = New System.Drawing.Point(144, 33)
        Me.LProveedor.Name = "LProveedor"
        Me.LProveedor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LProveedor.Size = New System.Drawing.Size(121, 21)
        Me.LProveedor.TabIndex = 49
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label1.Location = New System.Drawing.Point(12, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(129, 21)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "PROVEEDOR"
        '
        'LEstructura
        '
        Me.LEstructura.BackColor = System.Drawing.SystemColors.Control
        Me.LEstructura.Cursor = System.Windows.Forms.Cursors.Default
        Me.LEstructura.ForeColor = System.Drawing.SystemColors.Highlight
        Me.LEstructura.Location = New System.Drawing.Point(12, 61)
        Me.LEstructura.Name = "LEstructura"
        Me.LEstructura.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LEstructura.Size = New System.Drawing.Size(129, 21)
        Me.LEstructura.TabIndex = 47
        Me.LEstructura.Text = "ESTRUCTURA"
        '
        'BCerrar
        '
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(476, 5)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(65, 37)
        Me.BCerrar.TabIndex = 55
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'FEstructuraEscanear
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(556, 366)
        Me.Controls.Add(Me.FrDatos)
        Me.Controls.Add(Me.BCerrar)
        Me.Controls.Add(Me.TId)
        Me.Controls.Add(Me.CoEstructura)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LCont)
        Me.Controls.Add(Me.LInfo)
        Me.Controls.Add(Me.LNumeroCodigosTotal)
        Me.Controls.Add(Me.LNumeroCodigo)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LProveedor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LEstructura)
        Me.Name = "FEstructuraEscanear"
        Me.Text = "Escanear recepción"
        Me.FrDatos.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents FrDatos As System.Windows.Forms.GroupBox
    Public WithEvents LBultos As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents LNrsDespiece As System.Windows.Forms.Label
    Public WithEvents LPaisDes As System.Windows.Forms.Label
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents LPaisCri As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents LPaisOri As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents LPaisMat As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents LFechaPref As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents LFechaCad As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents LFechaProd As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents LLote As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents LNRSMatadero As System.Windows.Forms.Label
    Public WithEvents LOrdenMatanza As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents LFechaMatanza As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents LPesoNeto As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents LCodArticulo As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents TId As System.Windows.Forms.TextBox
    Public WithEvents CoEstructura As System.Windows.Forms.ComboBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents LCont As System.Windows.Forms.Label
    Public WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents LNumeroCodigosTotal As System.Windows.Forms.Label
    Public WithEvents LNumeroCodigo As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents LProveedor As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents LEstructura As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
End Namespace
