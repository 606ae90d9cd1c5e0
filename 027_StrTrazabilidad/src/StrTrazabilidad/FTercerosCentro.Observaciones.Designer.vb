Namespace StrTrazabilidad
Partial Class FTercerosCentro
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTercerosCentro))
        Me.Label213.BackColor = System.Drawing.Color.Transparent
        Me.Label213.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label213.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label213.Location = New System.Drawing.Point(13, 69)
        Me.Label213.Name = "Label213"
        Me.Label213.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label213.Size = New System.Drawing.Size(76, 13)
        Me.Label213.TabIndex = 41
        Me.Label213.Text = "Centro coste 3"
        '
        'Label214
        '
        Me.Label214.AutoSize = True
        Me.Label214.BackColor = System.Drawing.Color.Transparent
        Me.Label214.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label214.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label214.Location = New System.Drawing.Point(13, 24)
        Me.Label214.Name = "Label214"
        Me.Label214.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label214.Size = New System.Drawing.Size(67, 13)
        Me.Label214.TabIndex = 31
        Me.Label214.Text = "Centro coste"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GrAnaliticaCli)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(311, 334)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Ventas"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GrAnaliticaCli
        '
        Me.GrAnaliticaCli.Controls.Add(Me.BCentroCoste)
        Me.GrAnaliticaCli.Controls.Add(Me.BCentroCoste3)
        Me.GrAnaliticaCli.Controls.Add(Me.Label210)
        Me.GrAnaliticaCli.Controls.Add(Me.TCentroCoste)
        Me.GrAnaliticaCli.Controls.Add(Me.Label46)
        Me.GrAnaliticaCli.Controls.Add(Me.TCentroCoste3)
        Me.GrAnaliticaCli.Controls.Add(Me.TCentroCoste2)
        Me.GrAnaliticaCli.Controls.Add(Me.BCentroCoste2)
        Me.GrAnaliticaCli.Controls.Add(Me.Label211)
        Me.GrAnaliticaCli.Location = New System.Drawing.Point(55, 117)
        Me.GrAnaliticaCli.Name = "GrAnaliticaCli"
        Me.GrAnaliticaCli.Size = New System.Drawing.Size(200, 100)
        Me.GrAnaliticaCli.TabIndex = 37
        Me.GrAnaliticaCli.TabStop = False
        Me.GrAnaliticaCli.Text = "Analítica"
        '
        'BCentroCoste3
        '
        Me.BCentroCoste3.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroCoste3.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroCoste3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroCoste3.Location = New System.Drawing.Point(145, 64)
        Me.BCentroCoste3.Name = "BCentroCoste3"
        Me.BCentroCoste3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroCoste3.Size = New System.Drawing.Size(33, 21)
        Me.BCentroCoste3.TabIndex = 43
        Me.BCentroCoste3.TabStop = False
        Me.BCentroCoste3.Text = "..."
        Me.BCentroCoste3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCentroCoste3.UseVisualStyleBackColor = False
        '
        'Label210
        '
        Me.Label210.AutoSize = True
        Me.Label210.BackColor = System.Drawing.Color.Transparent
        Me.Label210.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label210.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label210.Location = New System.Drawing.Point(13, 47)
        Me.Label210.Name = "Label210"
        Me.Label210.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label210.Size = New System.Drawing.Size(76, 13)
        Me.Label210.TabIndex = 38
        Me.Label210.Text = "Centro coste 2"
        '
        'TCentroCoste3
        '
        Me.TCentroCoste3.AcceptsReturn = True
        Me.TCentroCoste3.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroCoste3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroCoste3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroCoste3.Location = New System.Drawing.Point(94, 65)
        Me.TCentroCoste3.MaxLength = 0
        Me.TCentroCoste3.Name = "TCentroCoste3"
        Me.TCentroCoste3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroCoste3.Size = New System.Drawing.Size(51, 20)
        Me.TCentroCoste3.TabIndex = 42
        Me.TCentroCoste3.Tag = "C.CENTRO_COSTE3"
        '
        'TCentroCoste2
        '
        Me.TCentroCoste2.AcceptsReturn = True
        Me.TCentroCoste2.BackColor = System.Drawing.SystemColors.Window
        Me.TCentroCoste2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TCentroCoste2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TCentroCoste2.Location = New System.Drawing.Point(94, 43)
        Me.TCentroCoste2.MaxLength = 0
        Me.TCentroCoste2.Name = "TCentroCoste2"
        Me.TCentroCoste2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TCentroCoste2.Size = New System.Drawing.Size(51, 20)
        Me.TCentroCoste2.TabIndex = 39
        Me.TCentroCoste2.Tag = "C.CENTRO_COSTE2"
        '
        'BCentroCoste2
        '
        Me.BCentroCoste2.BackColor = System.Drawing.SystemColors.Control
        Me.BCentroCoste2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCentroCoste2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCentroCoste2.Location = New System.Drawing.Point(145, 42)
        Me.BCentroCoste2.Name = "BCentroCoste2"
        Me.BCentroCoste2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCentroCoste2.Size = New System.Drawing.Size(33, 21)
        Me.BCentroCoste2.TabIndex = 40
        Me.BCentroCoste2.TabStop = False
        Me.BCentroCoste2.Text = "..."
        Me.BCentroCoste2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCentroCoste2.UseVisualStyleBackColor = False
        '
        'Label211
        '
        Me.Label211.AutoSize = True
        Me.Label211.BackColor = System.Drawing.Color.Transparent
        Me.Label211.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label211.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label211.Location = New System.Drawing.Point(13, 69)
        Me.Label211.Name = "Label211"
        Me.Label211.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label211.Size = New System.Drawing.Size(76, 13)
        Me.Label211.TabIndex = 41
        Me.Label211.Text = "Centro coste 3"
        '
        'TabObservaciones
        '
        Me.TabObservaciones.Controls.Add(Me.XtraTabC_Observaciones)
        Me.TabObservaciones.Location = New System.Drawing.Point(4, 22)
        Me.TabObservaciones.Name = "TabObservaciones"
        Me.TabObservaciones.Padding = New System.Windows.Forms.Padding(4)
        Me.TabObservaciones.Size = New System.Drawing.Size(711, 398)
        Me.TabObservaciones.TabIndex = 9
        Me.TabObservaciones.Text = "Observaciones"
        Me.TabObservaciones.UseVisualStyleBackColor = True
        '
        'XtraTabC_Observaciones
        '
        Me.XtraTabC_Observaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.XtraTabC_Observaciones.Location = New System.Drawing.Point(4, 4)
        Me.XtraTabC_Observaciones.Name = "XtraTabC_Observaciones"
        Me.XtraTabC_Observaciones.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabC_Observaciones.SelectedTabPage = Me.XtraTabPageObsPedido
        Me.XtraTabC_Observaciones.Size = New System.Drawing.Size(703, 390)
        Me.XtraTabC_Observaciones.TabIndex = 0
        Me.XtraTabC_Observaciones.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPageObservaciones, Me.XtraTabPageObsPedido, Me.XtraTabPageObsPreparacion, Me.XtraTabPageObsAlbV, Me.XtraTabPageObsFra1, Me.XtraTabPageObsFra2})
        Me.XtraTabC_Observaciones.Visible = False
        '
        'XtraTabPageObsPedido
        '
        Me.XtraTabPageObsPedido.Controls.Add(Me.TObsPedV)
        Me.XtraTabPageObsPedido.Name = "XtraTabPageObsPedido"
        Me.XtraTabPageObsPedido.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsPedido.Size = New System.Drawing.Size(701, 365)
        Me.XtraTabPageObsPedido.Text = "Obs. del pedido"
        '
        'TObsPedV
        '
        Me.TObsPedV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsPedV.Location = New System.Drawing.Point(4, 4)
        Me.TObsPedV.Name = "TObsPedV"
        Me.TObsPedV.Size = New System.Drawing.Size(693, 357)
        Me.TObsPedV.TabIndex = 0
        Me.TObsPedV.Tag = "C.OBS_PEDV"
        '
        'XtraTabPageObservaciones
        '
        Me.XtraTabPageObservaciones.Controls.Add(Me.TObservaciones)
        Me.XtraTabPageObservaciones.Name = "XtraTabPageObservaciones"
        Me.XtraTabPageObservaciones.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObservaciones.Size = New System.Drawing.Size(701, 365)
        Me.XtraTabPageObservaciones.Text = "Observaciones del centro"
        '
        'TObservaciones
        '
        Me.TObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObservaciones.Location = New System.Drawing.Point(4, 4)
        Me.TObservaciones.Name = "TObservaciones"
        Me.TObservaciones.Size = New System.Drawing.Size(693, 357)
        Me.TObservaciones.TabIndex = 1
        Me.TObservaciones.Tag = "C.OBSERVACIONES"
        '
        'XtraTabPageObsPreparacion
        '
        Me.XtraTabPageObsPreparacion.Controls.Add(Me.TObsPrepPedV)
        Me.XtraTabPageObsPreparacion.Controls.Add(Me.PanelObsPreparacion)
        Me.XtraTabPageObsPreparacion.Name = "XtraTabPageObsPreparacion"
        Me.XtraTabPageObsPreparacion.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsPreparacion.Size = New System.Drawing.Size(701, 365)
        Me.XtraTabPageObsPreparacion.Text = "Obs. preparación"
        '
        'TObsPrepPedV
        '
        Me.TObsPrepPedV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsPrepPedV.Location = New System.Drawing.Point(4, 38)
        Me.TObsPrepPedV.Name = "TObsPrepPedV"
        Me.TObsPrepPedV.Size = New System.Drawing.Size(693, 323)
        Me.TObsPrepPedV.TabIndex = 1
        Me.TObsPrepPedV.Tag = "C.ObsPrepPedV"
        '
        'PanelObsPreparacion
        '
        Me.PanelObsPreparacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelObsPreparacion.Location = New System.Drawing.Point(4, 4)
        Me.PanelObsPreparacion.Name = "PanelObsPreparacion"
        Me.PanelObsPreparacion.Size = New System.Drawing.Size(693, 34)
        Me.PanelObsPreparacion.TabIndex = 0
        '
        'XtraTabPageObsAlbV
        '
        Me.XtraTabPageObsAlbV.Controls.Add(Me.TObsAlbV)
        Me.XtraTabPageObsAlbV.Controls.Add(Me.PanelObsAlbV)
        Me.XtraTabPageObsAlbV.Name = "XtraTabPageObsAlbV"
        Me.XtraTabPageObsAlbV.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsAlbV.Size = New System.Drawing.Size(701, 365)
        Me.XtraTabPageObsAlbV.Text = "Obs. albarán"
        '
        'TObsAlbV
        '
        Me.TObsAlbV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsAlbV.Location = New System.Drawing.Point(4, 38)
        Me.TObsAlbV.Name = "TObsAlbV"
        Me.TObsAlbV.Size = New System.Drawing.Size(693, 323)
        Me.TObsAlbV.TabIndex = 2
        Me.TObsAlbV.Tag = "C.OBS_ALBV"
        '
        'PanelObsAlbV
        '
        Me.PanelObsAlbV.Controls.Add(Me.BObsAlbV)
        Me.PanelObsAlbV.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelObsAlbV.Location = New System.Drawing.Point(4, 4)
        Me.PanelObsAlbV.Name = "PanelObsAlbV"
        Me.PanelObsAlbV.Size = New System.Drawing.Size(693, 34)
        Me.PanelObsAlbV.TabIndex = 1
        '
        'BObsAlbV
        '
        Me.BObsAlbV.BackColor = System.Drawing.SystemColors.Control
        Me.BObsAlbV.Cursor = System.Windows.Forms.Cursors.Default
        Me.BObsAlbV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObsAlbV.Location = New System.Drawing.Point(5, 5)
        Me.BObsAlbV.Name = "BObsAlbV"
        Me.BObsAlbV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObsAlbV.Size = New System.Drawing.Size(33, 21)
        Me.BObsAlbV.TabIndex = 32
        Me.BObsAlbV.TabStop = False
        Me.BObsAlbV.Text = "..."
        Me.BObsAlbV.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObsAlbV.UseVisualStyleBackColor = False
        Me.BObsAlbV.Visible = False
        '
        'XtraTabPageObsFra1
        '
        Me.XtraTabPageObsFra1.Controls.Add(Me.TObsFraV1)
        Me.XtraTabPageObsFra1.Controls.Add(Me.PanelObsFra1)
        Me.XtraTabPageObsFra1.Name = "XtraTabPageObsFra1"
        Me.XtraTabPageObsFra1.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsFra1.Size = New System.Drawing.Size(701, 365)
        Me.XtraTabPageObsFra1.Text = "Obs. factura 1"
        '
        'TObsFraV1
        '
        Me.TObsFraV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsFraV1.Location = New System.Drawing.Point(4, 38)
        Me.TObsFraV1.Name = "TObsFraV1"
        Me.TObsFraV1.Size = New System.Drawing.Size(693, 323)
        Me.TObsFraV1.TabIndex = 2
        Me.TObsFraV1.Tag = "C.OBS_FRA1"
        '
        'PanelObsFra1
        '
        Me.PanelObsFra1.Controls.Add(Me.BObsFraV1)
        Me.PanelObsFra1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelObsFra1.Location = New System.Drawing.Point(4, 4)
        Me.PanelObsFra1.Name = "PanelObsFra1"
        Me.PanelObsFra1.Size = New System.Drawing.Size(693, 34)
        Me.PanelObsFra1.TabIndex = 1
        '
        'BObsFraV1
        '
        Me.BObsFraV1.BackColor = System.Drawing.SystemColors.Control
        Me.BObsFraV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BObsFraV1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObsFraV1.Location = New System.Drawing.Point(5, 5)
        Me.BObsFraV1.Name = "BObsFraV1"
        Me.BObsFraV1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObsFraV1.Size = New System.Drawing.Size(33, 21)
        Me.BObsFraV1.TabIndex = 33
        Me.BObsFraV1.TabStop = False
        Me.BObsFraV1.Text = "..."
        Me.BObsFraV1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObsFraV1.UseVisualStyleBackColor = False
        Me.BObsFraV1.Visible = False
        '
        'XtraTabPageObsFra2
        '
        Me.XtraTabPageObsFra2.Controls.Add(Me.TObsFraV2)
        Me.XtraTabPageObsFra2.Controls.Add(Me.PanelObsFra2)
        Me.XtraTabPageObsFra2.Name = "XtraTabPageObsFra2"
        Me.XtraTabPageObsFra2.Padding = New System.Windows.Forms.Padding(4)
        Me.XtraTabPageObsFra2.Size = New System.Drawing.Size(701, 365)
        Me.XtraTabPageObsFra2.Text = "Obs. factura 2"
        '
        'TObsFraV2
        '
        Me.TObsFraV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TObsFraV2.Location = New System.Drawing.Point(4, 38)
        Me.TObsFraV2.Name = "TObsFraV2"
        Me.TObsFraV2.Size = New System.Drawing.Size(693, 323)
        Me.TObsFraV2.TabIndex = 2
        Me.TObsFraV2.Tag = "C.OBS_FRA2"
        '
        'PanelObsFra2
        '
        Me.PanelObsFra2.Controls.Add(Me.BObsFraV2)
        Me.PanelObsFra2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelObsFra2.Location = New System.Drawing.Point(4, 4)
        Me.PanelObsFra2.Name = "PanelObsFra2"
        Me.PanelObsFra2.Size = New System.Drawing.Size(693, 34)
        Me.PanelObsFra2.TabIndex = 1
        '
        'BObsFraV2
        '
        Me.BObsFraV2.BackColor = System.Drawing.SystemColors.Control
        Me.BObsFraV2.Cursor = System.Windows.Forms.Cursors.Default
        Me.BObsFraV2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BObsFraV2.Location = New System.Drawing.Point(5, 5)
        Me.BObsFraV2.Name = "BObsFraV2"
        Me.BObsFraV2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BObsFraV2.Size = New System.Drawing.Size(33, 21)
        Me.BObsFraV2.TabIndex = 34
        Me.BObsFraV2.TabStop = False
        Me.BObsFraV2.Text = "..."
        Me.BObsFraV2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BObsFraV2.UseVisualStyleBackColor = False
        '
        'TabLog
        '
        Me.TabLog.Controls.Add(Me.GroupBox12)
        Me.TabLog.Controls.Add(Me.FrAlta)
        Me.TabLog.Location = New System.Drawing.Point(4, 22)
        Me.TabLog.Name = "TabLog"
        Me.TabLog.Size = New System.Drawing.Size(711, 398)
        Me.TabLog.TabIndex = 11
        Me.TabLog.Text = "Log"
        Me.TabLog.UseVisualStyleBackColor = True
        '
        'GroupBox12
        '
        Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox12.Controls.Add(Me.TextBox60)
        Me.GroupBox12.Controls.Add(Me.TextBox61)
        Me.GroupBox12.Controls.Add(Me.Label201)
        Me.GroupBox12.Controls.Add(Me.Label202)
        Me.GroupBox12.Enabled = False
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox12.Location = New System.Drawing.Point(200, 14)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox12.Size = New System.Drawing.Size(168, 65)
        Me.GroupBox12.TabIndex = 25
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Modificación"
        '
        'TextBox60
        '
        Me.TextBox60.AcceptsReturn = True
        Me.TextBox60.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox60.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox60.Enabled = False
        Me.TextBox60.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox60.Location = New System.Drawing.Point(52, 36)
        Me.TextBox60.MaxLength = 0
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox60.Size = New System.Drawing.Size(109, 20)
        Me.TextBox60.TabIndex = 3
        Me.TextBox60.Tag = "C.USUARIOModifica"
        '
        'TextBox61
        '
        Me.TextBox61.AcceptsReturn = True
        Me.TextBox61.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox61.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TextBox61.Enabled = False
        Me.TextBox61.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TextBox61.Location = New System.Drawing.Point(52, 15)
        Me.TextBox61.MaxLength = 0
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TextBox61.Size = New System.Drawing.Size(109, 20)
        Me.TextBox61.TabIndex = 1
        Me.TextBox61.Tag = "C.FechaModifica"
        '
        'Label201
        '
        Me.Label201.AutoSize = True
        Me.Label201.BackColor = System.Drawing.Color.Transparent
        Me.Label201.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label201.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label201.Location = New System.Drawing.Point(4, 40)
        Me.Label201.Name = "Label201"
        Me.Label201.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label201.Size = New System.Drawing.Size(43, 13)
        Me.Label201.TabIndex = 2
        Me.Label201.Text = "Usuario"
        '
        'Label202
        '
        Me.Label202.AutoSize = True
        Me.Label202.BackColor = System.Drawing.Color.Transparent
        Me.Label202.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label202.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label202.Location = New System.Drawing.Point(4, 19)
        Me.Label202.Name = "Label202"
        Me.Label202.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label202.Size = New System.Drawing.Size(37, 13)
        Me.Label202.TabIndex = 0
        Me.Label202.Text = "Fecha"
        '
        'FrAlta
        '
        Me.FrAlta.BackColor = System.Drawing.Color.Transparent
        Me.FrAlta.Controls.Add(Me.TDato_3)
        Me.FrAlta.Controls.Add(Me.TDato_2)
        Me.FrAlta.Controls.Add(Me.Label97)
        Me.FrAlta.Controls.Add(Me.Label104)
        Me.FrAlta.Enabled = False
        Me.FrAlta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrAlta.Location = New System.Drawing.Point(15, 14)
        Me.FrAlta.Name = "FrAlta"
        Me.FrAlta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrAlta.Size = New System.Drawing.Size(168, 65)
        Me.FrAlta.TabIndex = 24
        Me.FrAlta.TabStop = False
        Me.FrAlta.Text = "Alta"
        '
        'TDato_3
        '
        Me.TDato_3.AcceptsReturn = True
        Me.TDato_3.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_3.Enabled = False
        Me.TDato_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_3.Location = New System.Drawing.Point(52, 36)
        Me.TDato_3.MaxLength = 0
        Me.TDato_3.Name = "TDato_3"
        Me.TDato_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_3.Size = New System.Drawing.Size(109, 20)
        Me.TDato_3.TabIndex = 3
        Me.TDato_3.Tag = "C.USUARIOcrea"
        '
        'TDato_2
        '
        Me.TDato_2.AcceptsReturn = True
        Me.TDato_2.BackColor = System.Drawing.SystemColors.Window
        Me.TDato_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TDato_2.Enabled = False
        Me.TDato_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TDato_2.Location = New System.Drawing.Point(52, 15)
        Me.TDato_2.MaxLength = 0
        Me.TDato_2.Name = "TDato_2"
        Me.TDato_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TDato_2.Size = New System.Drawing.Size(109, 20)
        Me.TDato_2.TabIndex = 1
        Me.TDato_2.Tag = "C.FECHAcREA"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.BackColor = System.Drawing.Color.Transparent
        Me.Label97.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label97.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label97.Location = New System.Drawing.Point(4, 40)
        Me.Label97.Name = "Label97"
        Me.Label97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label97.Size = New System.Drawing.Size(43, 13)
        Me.Label97.TabIndex = 2
        Me.Label97.Text = "Usuario"
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.BackColor = System.Drawing.Color.Transparent
        Me.Label104.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label104.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label104.Location = New System.Drawing.Point(4, 19)
        Me.Label104.Name = "Label104"
        Me.Label104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label104.Size = New System.Drawing.Size(37, 13)
        Me.Label104.TabIndex = 0
        Me.Label104.Text = "Fecha"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LCampo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 565)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(736, 22)
        Me.StatusStrip1.TabIndex = 37
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'LCampo
        '
        Me.LCampo.Name = "LCampo"
        Me.LCampo.Size = New System.Drawing.Size(46, 17)
        Me.LCampo.Tag = ""
        Me.LCampo.Text = "Campo"
        '
        'BCancelar
        '
        Me.BCancelar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCancelar.BackColor = System.Drawing.SystemColors.Control
        Me.BCancelar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BCancelar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCancelar.Image = CType(resources.GetObject("BCancelar.Image"), System.Drawing.Image)
        Me.BCancelar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCancelar.Location = New System.Drawing.Point(624, 67)
        Me.BCancelar.Name = "BCancelar"
        Me.BCancelar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCancelar.Size = New System.Drawing.Size(91, 37)
        Me.BCancelar.TabIndex = 3
        Me.BCancelar.Text = "&Cancelar"
        Me.BCancelar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCancelar.UseVisualStyleBackColor = False
        '
        'BAceptar
        '
        Me.BAceptar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BAceptar.BackColor = System.Drawing.SystemColors.Control
        Me.BAceptar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BAceptar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BAceptar.Image = CType(resources.GetObject("BAceptar.Image"), System.Drawing.Image)
        Me.BAceptar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BAceptar.Location = New System.Drawing.Point(624, 17)
        Me.BAceptar.Name = "BAceptar"
        Me.BAceptar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BAceptar.Size = New System.Drawing.Size(91, 41)
        Me.BAceptar.TabIndex = 2
        Me.BAceptar.Text = "(F3) &Aceptar"
        Me.BAceptar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BAceptar.UseVisualStyleBackColor = False
        '
        'FTercerosCentro
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BCancelar
        Me.ClientSize = New System.Drawing.Size(736, 587)
        Me.Controls.Add(Me.LTipoTercero)
        Me.Controls.Add(Me.BCancelar)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.BAceptar)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.FrPrincipal)
        Me.KeyPreview = True
        Me.Name = "FTercerosCentro"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Centro"
        Me.FrPrincipal.ResumeLayout(False)
        Me.FrPrincipal.PerformLayout()
        CType(Me.SL_TipoFamilia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SSTab1.ResumeLayout(False)
        Me.TabDireccion.ResumeLayout(False)
        Me.GrDireccion.ResumeLayout(False)
        Me.GrDireccion.PerformLayout()
        CType(Me.SL_Idioma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrNuestroCodigo.ResumeLayout(False)
        Me.FrNuestroCodigo.PerformLayout()
        Me.TabContactos.ResumeLayout(False)
        Me.GrContactosOtros.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.TabCondiciones.ResumeLayout(False)
        Me.TabCondiciones.PerformLayout()
        CType(Me.SL_Moneda.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrArtMaquila.ResumeLayout(False)
        Me.GrArtMaquila.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.TabProveedor.ResumeLayout(False)
        Me.TabProveedor.PerformLayout()
        CType(Me.GrHomologacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GrHomologacion.ResumeLayout(False)
        Me.GrHomologacion.PerformLayout()
        CType(Me.ChHmologacionArtFecha.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChHomologacionArtCentro.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaCadHomologacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TTecnicoHomologacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TFechaHomologacion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.VhHomologacionEnProceso.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabCliente.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPrincipal.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.SL_LineasCalculadas.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.TabEdi.ResumeLayout(False)
        Me.FrEdi.ResumeLayout(False)
        Me.FrEdi.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.TabInfo.ResumeLayout(False)
        Me.FrInfAdicional.ResumeLayout(False)
        Me.FrInfAdicional.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabContabilidad.ResumeLayout(False)
        Me.TabContabilidad.PerformLayout()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GrAnaliticaCli.ResumeLayout(False)
        Me.GrAnaliticaCli.PerformLayout()
        Me.TabObservaciones.ResumeLayout(False)
        CType(Me.XtraTabC_Observaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabC_Observaciones.ResumeLayout(False)
        Me.XtraTabPageObsPedido.ResumeLayout(False)
        CType(Me.TObsPedV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObservaciones.ResumeLayout(False)
        CType(Me.TObservaciones.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObsPreparacion.ResumeLayout(False)
        CType(Me.TObsPrepPedV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelObsPreparacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPageObsAlbV.ResumeLayout(False)
        CType(Me.TObsAlbV.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelObsAlbV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelObsAlbV.ResumeLayout(False)
        Me.XtraTabPageObsFra1.ResumeLayout(False)
        CType(Me.TObsFraV1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelObsFra1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelObsFra1.ResumeLayout(False)
        Me.XtraTabPageObsFra2.ResumeLayout(False)
        CType(Me.TObsFraV2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PanelObsFra2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelObsFra2.ResumeLayout(False)
        Me.TabLog.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.FrAlta.ResumeLayout(False)
        Me.FrAlta.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
