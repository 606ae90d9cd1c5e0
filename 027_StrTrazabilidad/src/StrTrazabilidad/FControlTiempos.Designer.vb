Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FControlTiempos
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FControlTiempos))
        Me.PictTop = New System.Windows.Forms.Panel()
        Me.BBuscar_1 = New System.Windows.Forms.Button()
        Me.BEditar = New System.Windows.Forms.Button()
        Me.BListar = New System.Windows.Forms.Button()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BNuevo = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.BBuscar_0 = New System.Windows.Forms.Button()
        Me.BImprimirActual = New System.Windows.Forms.Button()
        Me.PanelTop2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TPuesto = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TUsuario = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BUsuario = New System.Windows.Forms.Button()
        Me.GrFiltros = New System.Windows.Forms.GroupBox()
        Me.TTarea = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BTarea = New System.Windows.Forms.Button()
        Me.TOperario = New System.Windows.Forms.TextBox()
        Me.TGrupo = New System.Windows.Forms.TextBox()
        Me.BGrupo = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BOperario = New System.Windows.Forms.Button()
        Me.GrEstado = New System.Windows.Forms.GroupBox()
        Me.CoAnulacion = New System.Windows.Forms.ComboBox()
        Me.RaEstadoFin = New System.Windows.Forms.RadioButton()
        Me.RaEstadoPte = New System.Windows.Forms.RadioButton()
        Me.RaEstadoTodas = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TFechaFinHasta = New System.Windows.Forms.TextBox()
        Me.TFechaFinDesde = New System.Windows.Forms.TextBox()
        Me.LFecha5 = New System.Windows.Forms.Label()
        Me.LFecha4 = New System.Windows.Forms.Label()
        Me.BFechaFinHasta = New System.Windows.Forms.Button()
        Me.BFechaFinDesde = New System.Windows.Forms.Button()
        Me.FrFechas = New System.Windows.Forms.GroupBox()
        Me.TFechaHasta = New System.Windows.Forms.TextBox()
        Me.TFechaDesde = New System.Windows.Forms.TextBox()
        Me.LFecha1 = New System.Windows.Forms.Label()
        Me.LFecha0 = New System.Windows.Forms.Label()
        Me.BFechaDesde = New System.Windows.Forms.Button()
        Me.BFechaHasta = New System.Windows.Forms.Button()
        Me.LV = New System.Windows.Forms.ListView()
        Me.PanelInf = New System.Windows.Forms.Panel()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListadoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiarListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPantallaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NuevoRegistroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RegistroActualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.AnularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BorrarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FinalizarControlDeTiempoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelecciónToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelAnularMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelRecalcularMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformesPersonalizadosMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ImprimirListaActualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ResGruposMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResOperarioMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResTareasMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperacionesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OperariosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictTop.SuspendLayout()
        Me.PanelTop2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GrFiltros.SuspendLayout()
        Me.GrEstado.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.FrFechas.SuspendLayout()
        Me.PanelInf.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictTop
        '
        Me.PictTop.BackColor = System.Drawing.SystemColors.Control
        Me.PictTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictTop.Controls.Add(Me.BBuscar_1)
        Me.PictTop.Controls.Add(Me.BEditar)
        Me.PictTop.Controls.Add(Me.BListar)
        Me.PictTop.Controls.Add(Me.BCopiar)
        Me.PictTop.Controls.Add(Me.BNuevo)
        Me.PictTop.Controls.Add(Me.BCerrar)
        Me.PictTop.Controls.Add(Me.BBuscar_0)
        Me.PictTop.Controls.Add(Me.BImprimirActual)
        Me.PictTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictTop.Location = New System.Drawing.Point(0, 24)
        Me.PictTop.Name = "PictTop"
        Me.PictTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictTop.Size = New System.Drawing.Size(792, 52)
        Me.PictTop.TabIndex = 1
        Me.PictTop.TabStop = True
        '
        'BBuscar_1
        '
        Me.BBuscar_1.BackColor = System.Drawing.SystemColors.Control
        Me.BBuscar_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBuscar_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BBuscar_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBuscar_1.Image = My.Resources.Imagenes.FindNextHS
        Me.BBuscar_1.Location = New System.Drawing.Point(453, 4)
        Me.BBuscar_1.Name = "BBuscar_1"
        Me.BBuscar_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBuscar_1.Size = New System.Drawing.Size(29, 40)
        Me.BBuscar_1.TabIndex = 2
        Me.BBuscar_1.UseVisualStyleBackColor = False
        '
        'BEditar
        '
        Me.BEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar.Image = My.Resources.Imagenes.openHS
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEditar.Location = New System.Drawing.Point(156, 4)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditar.Size = New System.Drawing.Size(60, 40)
        Me.BEditar.TabIndex = 5
        Me.BEditar.Text = "&Editar"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEditar.UseVisualStyleBackColor = False
        '
        'BListar
        '
        Me.BListar.BackColor = System.Drawing.SystemColors.Control
        Me.BListar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BListar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BListar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BListar.Image = My.Resources.Imagenes.RehacerLista_16
        Me.BListar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BListar.Location = New System.Drawing.Point(4, 4)
        Me.BListar.Name = "BListar"
        Me.BListar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BListar.Size = New System.Drawing.Size(64, 40)
        Me.BListar.TabIndex = 8
        Me.BListar.Text = "Lista"
        Me.BListar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BListar.UseVisualStyleBackColor = False
        '
        'BCopiar
        '
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Image = My.Resources.Imagenes.CopyHS
        Me.BCopiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCopiar.Location = New System.Drawing.Point(308, 4)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(60, 40)
        Me.BCopiar.TabIndex = 7
        Me.BCopiar.Text = "Copiar"
        Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCopiar.UseVisualStyleBackColor = False
        '
        'BNuevo
        '
        Me.BNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevo.Image = My.Resources.Imagenes.NewDocumentHS
        Me.BNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNuevo.Location = New System.Drawing.Point(92, 4)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevo.Size = New System.Drawing.Size(60, 40)
        Me.BNuevo.TabIndex = 6
        Me.BNuevo.Text = "&Nuevo"
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNuevo.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = My.Resources.Imagenes.Cerrar16
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(714, 4)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(68, 40)
        Me.BCerrar.TabIndex = 4
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'BBuscar_0
        '
        Me.BBuscar_0.BackColor = System.Drawing.SystemColors.Control
        Me.BBuscar_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBuscar_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BBuscar_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBuscar_0.Image = My.Resources.Imagenes.FindHS
        Me.BBuscar_0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BBuscar_0.Location = New System.Drawing.Point(392, 4)
        Me.BBuscar_0.Name = "BBuscar_0"
        Me.BBuscar_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBuscar_0.Size = New System.Drawing.Size(60, 40)
        Me.BBuscar_0.TabIndex = 3
        Me.BBuscar_0.Text = "B&uscar"
        Me.BBuscar_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BBuscar_0.UseVisualStyleBackColor = False
        '
        'BImprimirActual
        '
        Me.BImprimirActual.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimirActual.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimirActual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BImprimirActual.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimirActual.Image = My.Resources.Imagenes.PrintHS
        Me.BImprimirActual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BImprimirActual.Location = New System.Drawing.Point(240, 4)
        Me.BImprimirActual.Name = "BImprimirActual"
        Me.BImprimirActual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimirActual.Size = New System.Drawing.Size(64, 40)
        Me.BImprimirActual.TabIndex = 1
        Me.BImprimirActual.Text = "&Imprimir"
        Me.BImprimirActual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BImprimirActual.UseVisualStyleBackColor = False
        '
        'PanelTop2
        '
        Me.PanelTop2.BackColor = System.Drawing.SystemColors.Control
        Me.PanelTop2.Controls.Add(Me.GroupBox1)
        Me.PanelTop2.Controls.Add(Me.GrFiltros)
        Me.PanelTop2.Controls.Add(Me.GrEstado)
        Me.PanelTop2.Controls.Add(Me.Frame1)
        Me.PanelTop2.Controls.Add(Me.FrFechas)
        Me.PanelTop2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop2.Location = New System.Drawing.Point(0, 76)
        Me.PanelTop2.Name = "PanelTop2"
        Me.PanelTop2.Size = New System.Drawing.Size(792, 96)
        Me.PanelTop2.TabIndex = 2
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TPuesto)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.TUsuario)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.BUsuario)
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GroupBox1.Location = New System.Drawing.Point(612, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(150, 88)
        Me.GroupBox1.TabIndex = 36
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Creado por"
        '
        'TPuesto
        '
        Me.TPuesto.AcceptsReturn = True
        Me.TPuesto.BackColor = System.Drawing.SystemColors.Window
        Me.TPuesto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TPuesto.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TPuesto.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TPuesto.Location = New System.Drawing.Point(52, 41)
        Me.TPuesto.MaxLength = 0
        Me.TPuesto.Name = "TPuesto"
        Me.TPuesto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TPuesto.Size = New System.Drawing.Size(64, 20)
        Me.TPuesto.TabIndex = 21
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button2.Location = New System.Drawing.Point(116, 41)
        Me.Button2.Name = "Button2"
        Me.Button2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Button2.Size = New System.Drawing.Size(28, 21)
        Me.Button2.TabIndex = 26
        Me.Button2.Text = "..."
        Me.Button2.UseVisualStyleBackColor = False
        '
        'TUsuario
        '
        Me.TUsuario.AcceptsReturn = True
        Me.TUsuario.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUsuario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuario.Location = New System.Drawing.Point(52, 20)
        Me.TUsuario.MaxLength = 0
        Me.TUsuario.Name = "TUsuario"
        Me.TUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUsuario.Size = New System.Drawing.Size(64, 20)
        Me.TUsuario.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(4, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Puesto"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(4, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(43, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Usuario"
        '
        'BUsuario
        '
        Me.BUsuario.BackColor = System.Drawing.SystemColors.Control
        Me.BUsuario.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUsuario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUsuario.Location = New System.Drawing.Point(116, 20)
        Me.BUsuario.Name = "BUsuario"
        Me.BUsuario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUsuario.Size = New System.Drawing.Size(28, 21)
        Me.BUsuario.TabIndex = 20
        Me.BUsuario.Text = "..."
        Me.BUsuario.UseVisualStyleBackColor = False
        '
        'GrFiltros
        '
        Me.GrFiltros.BackColor = System.Drawing.SystemColors.Control
        Me.GrFiltros.Controls.Add(Me.TTarea)
        Me.GrFiltros.Controls.Add(Me.Label5)
        Me.GrFiltros.Controls.Add(Me.BTarea)
        Me.GrFiltros.Controls.Add(Me.TOperario)
        Me.GrFiltros.Controls.Add(Me.TGrupo)
        Me.GrFiltros.Controls.Add(Me.BGrupo)
        Me.GrFiltros.Controls.Add(Me.Label1)
        Me.GrFiltros.Controls.Add(Me.Label2)
        Me.GrFiltros.Controls.Add(Me.BOperario)
        Me.GrFiltros.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrFiltros.Location = New System.Drawing.Point(448, 4)
        Me.GrFiltros.Name = "GrFiltros"
        Me.GrFiltros.Size = New System.Drawing.Size(158, 88)
        Me.GrFiltros.TabIndex = 35
        Me.GrFiltros.TabStop = False
        Me.GrFiltros.Text = "Filtros"
        '
        'TTarea
        '
        Me.TTarea.AcceptsReturn = True
        Me.TTarea.BackColor = System.Drawing.SystemColors.Window
        Me.TTarea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TTarea.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TTarea.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TTarea.Location = New System.Drawing.Point(52, 62)
        Me.TTarea.MaxLength = 0
        Me.TTarea.Name = "TTarea"
        Me.TTarea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TTarea.Size = New System.Drawing.Size(64, 20)
        Me.TTarea.TabIndex = 28
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(4, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Tarea"
        '
        'BTarea
        '
        Me.BTarea.BackColor = System.Drawing.SystemColors.Control
        Me.BTarea.Cursor = System.Windows.Forms.Cursors.Default
        Me.BTarea.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BTarea.Location = New System.Drawing.Point(116, 62)
        Me.BTarea.Name = "BTarea"
        Me.BTarea.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BTarea.Size = New System.Drawing.Size(28, 21)
        Me.BTarea.TabIndex = 27
        Me.BTarea.Text = "..."
        Me.BTarea.UseVisualStyleBackColor = False
        '
        'TOperario
        '
        Me.TOperario.AcceptsReturn = True
        Me.TOperario.BackColor = System.Drawing.SystemColors.Window
        Me.TOperario.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TOperario.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TOperario.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TOperario.Location = New System.Drawing.Point(52, 41)
        Me.TOperario.MaxLength = 0
        Me.TOperario.Name = "TOperario"
        Me.TOperario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TOperario.Size = New System.Drawing.Size(64, 20)
        Me.TOperario.TabIndex = 21
        '
        'TGrupo
        '
        Me.TGrupo.AcceptsReturn = True
        Me.TGrupo.BackColor = System.Drawing.SystemColors.Window
        Me.TGrupo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TGrupo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TGrupo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TGrupo.Location = New System.Drawing.Point(52, 20)
        Me.TGrupo.MaxLength = 0
        Me.TGrupo.Name = "TGrupo"
        Me.TGrupo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TGrupo.Size = New System.Drawing.Size(64, 20)
        Me.TGrupo.TabIndex = 22
        '
        'BGrupo
        '
        Me.BGrupo.BackColor = System.Drawing.SystemColors.Control
        Me.BGrupo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BGrupo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BGrupo.Location = New System.Drawing.Point(116, 20)
        Me.BGrupo.Name = "BGrupo"
        Me.BGrupo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BGrupo.Size = New System.Drawing.Size(28, 21)
        Me.BGrupo.TabIndex = 26
        Me.BGrupo.Text = "..."
        Me.BGrupo.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(4, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(47, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Operario"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(4, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Grupo"
        '
        'BOperario
        '
        Me.BOperario.BackColor = System.Drawing.SystemColors.Control
        Me.BOperario.Cursor = System.Windows.Forms.Cursors.Default
        Me.BOperario.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BOperario.Location = New System.Drawing.Point(116, 41)
        Me.BOperario.Name = "BOperario"
        Me.BOperario.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BOperario.Size = New System.Drawing.Size(28, 21)
        Me.BOperario.TabIndex = 20
        Me.BOperario.Text = "..."
        Me.BOperario.UseVisualStyleBackColor = False
        '
        'GrEstado
        '
        Me.GrEstado.BackColor = System.Drawing.SystemColors.Control
        Me.GrEstado.Controls.Add(Me.CoAnulacion)
        Me.GrEstado.Controls.Add(Me.RaEstadoFin)
        Me.GrEstado.Controls.Add(Me.RaEstadoPte)
        Me.GrEstado.Controls.Add(Me.RaEstadoTodas)
        Me.GrEstado.ForeColor = System.Drawing.SystemColors.Highlight
        Me.GrEstado.Location = New System.Drawing.Point(336, 4)
        Me.GrEstado.Name = "GrEstado"
        Me.GrEstado.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GrEstado.Size = New System.Drawing.Size(108, 88)
        Me.GrEstado.TabIndex = 32
        Me.GrEstado.TabStop = False
        Me.GrEstado.Text = "Estado"
        '
        'CoAnulacion
        '
        Me.CoAnulacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoAnulacion.Location = New System.Drawing.Point(4, 64)
        Me.CoAnulacion.Name = "CoAnulacion"
        Me.CoAnulacion.Size = New System.Drawing.Size(100, 21)
        Me.CoAnulacion.TabIndex = 36
        '
        'RaEstadoFin
        '
        Me.RaEstadoFin.AutoSize = True
        Me.RaEstadoFin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaEstadoFin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaEstadoFin.Location = New System.Drawing.Point(4, 48)
        Me.RaEstadoFin.Name = "RaEstadoFin"
        Me.RaEstadoFin.Size = New System.Drawing.Size(76, 17)
        Me.RaEstadoFin.TabIndex = 2
        Me.RaEstadoFin.Text = "Finalizadas"
        '
        'RaEstadoPte
        '
        Me.RaEstadoPte.AutoSize = True
        Me.RaEstadoPte.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaEstadoPte.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaEstadoPte.Location = New System.Drawing.Point(4, 32)
        Me.RaEstadoPte.Name = "RaEstadoPte"
        Me.RaEstadoPte.Size = New System.Drawing.Size(83, 17)
        Me.RaEstadoPte.TabIndex = 1
        Me.RaEstadoPte.Text = "Ptes finalizar"
        '
        'RaEstadoTodas
        '
        Me.RaEstadoTodas.AutoSize = True
        Me.RaEstadoTodas.Checked = True
        Me.RaEstadoTodas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RaEstadoTodas.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RaEstadoTodas.Location = New System.Drawing.Point(4, 16)
        Me.RaEstadoTodas.Name = "RaEstadoTodas"
        Me.RaEstadoTodas.Size = New System.Drawing.Size(54, 17)
        Me.RaEstadoTodas.TabIndex = 0
        Me.RaEstadoTodas.TabStop = True
        Me.RaEstadoTodas.Text = "Todas"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.TFechaFinHasta)
        Me.Frame1.Controls.Add(Me.TFechaFinDesde)
        Me.Frame1.Controls.Add(Me.LFecha5)
        Me.Frame1.Controls.Add(Me.LFecha4)
        Me.Frame1.Controls.Add(Me.BFechaFinHasta)
        Me.Frame1.Controls.Add(Me.BFechaFinDesde)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(172, 4)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(156, 88)
        Me.Frame1.TabIndex = 31
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Fechas finalización"
        '
        'TFechaFinHasta
        '
        Me.TFechaFinHasta.AcceptsReturn = True
        Me.TFechaFinHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaFinHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaFinHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaFinHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaFinHasta.Location = New System.Drawing.Point(48, 41)
        Me.TFechaFinHasta.MaxLength = 0
        Me.TFechaFinHasta.Name = "TFechaFinHasta"
        Me.TFechaFinHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaFinHasta.Size = New System.Drawing.Size(73, 20)
        Me.TFechaFinHasta.TabIndex = 31
        '
        'TFechaFinDesde
        '
        Me.TFechaFinDesde.AcceptsReturn = True
        Me.TFechaFinDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaFinDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaFinDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaFinDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaFinDesde.Location = New System.Drawing.Point(48, 20)
        Me.TFechaFinDesde.MaxLength = 0
        Me.TFechaFinDesde.Name = "TFechaFinDesde"
        Me.TFechaFinDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaFinDesde.Size = New System.Drawing.Size(73, 20)
        Me.TFechaFinDesde.TabIndex = 33
        '
        'LFecha5
        '
        Me.LFecha5.AutoSize = True
        Me.LFecha5.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha5.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha5.Location = New System.Drawing.Point(8, 24)
        Me.LFecha5.Name = "LFecha5"
        Me.LFecha5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha5.Size = New System.Drawing.Size(38, 13)
        Me.LFecha5.TabIndex = 35
        Me.LFecha5.Text = "Desde"
        '
        'LFecha4
        '
        Me.LFecha4.AutoSize = True
        Me.LFecha4.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha4.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha4.Location = New System.Drawing.Point(8, 45)
        Me.LFecha4.Name = "LFecha4"
        Me.LFecha4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha4.Size = New System.Drawing.Size(35, 13)
        Me.LFecha4.TabIndex = 34
        Me.LFecha4.Text = "Hasta"
        '
        'BFechaFinHasta
        '
        Me.BFechaFinHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaFinHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaFinHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaFinHasta.Location = New System.Drawing.Point(121, 41)
        Me.BFechaFinHasta.Name = "BFechaFinHasta"
        Me.BFechaFinHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaFinHasta.Size = New System.Drawing.Size(28, 21)
        Me.BFechaFinHasta.TabIndex = 30
        Me.BFechaFinHasta.Text = "..."
        Me.BFechaFinHasta.UseVisualStyleBackColor = False
        '
        'BFechaFinDesde
        '
        Me.BFechaFinDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaFinDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaFinDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaFinDesde.Location = New System.Drawing.Point(121, 20)
        Me.BFechaFinDesde.Name = "BFechaFinDesde"
        Me.BFechaFinDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaFinDesde.Size = New System.Drawing.Size(28, 21)
        Me.BFechaFinDesde.TabIndex = 32
        Me.BFechaFinDesde.Text = "..."
        Me.BFechaFinDesde.UseVisualStyleBackColor = False
        '
        'FrFechas
        '
        Me.FrFechas.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechas.Controls.Add(Me.TFechaHasta)
        Me.FrFechas.Controls.Add(Me.TFechaDesde)
        Me.FrFechas.Controls.Add(Me.LFecha1)
        Me.FrFechas.Controls.Add(Me.LFecha0)
        Me.FrFechas.Controls.Add(Me.BFechaDesde)
        Me.FrFechas.Controls.Add(Me.BFechaHasta)
        Me.FrFechas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechas.Location = New System.Drawing.Point(8, 4)
        Me.FrFechas.Name = "FrFechas"
        Me.FrFechas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechas.Size = New System.Drawing.Size(156, 88)
        Me.FrFechas.TabIndex = 30
        Me.FrFechas.TabStop = False
        Me.FrFechas.Text = "Fechas inicio"
        '
        'TFechaHasta
        '
        Me.TFechaHasta.AcceptsReturn = True
        Me.TFechaHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaHasta.Location = New System.Drawing.Point(48, 41)
        Me.TFechaHasta.MaxLength = 0
        Me.TFechaHasta.Name = "TFechaHasta"
        Me.TFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaHasta.Size = New System.Drawing.Size(73, 20)
        Me.TFechaHasta.TabIndex = 15
        '
        'TFechaDesde
        '
        Me.TFechaDesde.AcceptsReturn = True
        Me.TFechaDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaDesde.Location = New System.Drawing.Point(48, 20)
        Me.TFechaDesde.MaxLength = 0
        Me.TFechaDesde.Name = "TFechaDesde"
        Me.TFechaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaDesde.Size = New System.Drawing.Size(73, 20)
        Me.TFechaDesde.TabIndex = 16
        '
        'LFecha1
        '
        Me.LFecha1.AutoSize = True
        Me.LFecha1.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha1.Location = New System.Drawing.Point(8, 45)
        Me.LFecha1.Name = "LFecha1"
        Me.LFecha1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha1.Size = New System.Drawing.Size(35, 13)
        Me.LFecha1.TabIndex = 19
        Me.LFecha1.Text = "Hasta"
        '
        'LFecha0
        '
        Me.LFecha0.AutoSize = True
        Me.LFecha0.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha0.Location = New System.Drawing.Point(8, 24)
        Me.LFecha0.Name = "LFecha0"
        Me.LFecha0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha0.Size = New System.Drawing.Size(38, 13)
        Me.LFecha0.TabIndex = 18
        Me.LFecha0.Text = "Desde"
        '
        'BFechaDesde
        '
        Me.BFechaDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaDesde.Location = New System.Drawing.Point(121, 20)
        Me.BFechaDesde.Name = "BFechaDesde"
        Me.BFechaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaDesde.Size = New System.Drawing.Size(28, 21)
        Me.BFechaDesde.TabIndex = 17
        Me.BFechaDesde.Text = "..."
        Me.BFechaDesde.UseVisualStyleBackColor = False
        '
        'BFechaHasta
        '
        Me.BFechaHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaHasta.Location = New System.Drawing.Point(121, 41)
        Me.BFechaHasta.Name = "BFechaHasta"
        Me.BFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaHasta.Size = New System.Drawing.Size(28, 21)
        Me.BFechaHasta.TabIndex = 14
        Me.BFechaHasta.Text = "..."
        Me.BFechaHasta.UseVisualStyleBackColor = False
        '
        'LV
        '
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 172)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(792, 373)
        Me.LV.TabIndex = 37
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'PanelInf
        '
        Me.PanelInf.BackColor = System.Drawing.SystemColors.Control
        Me.PanelInf.Controls.Add(Me.LInfo)
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(0, 513)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(792, 32)
        Me.PanelInf.TabIndex = 38
        '
        'LInfo
        '
        Me.LInfo.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right
        Me.LInfo.BackColor = System.Drawing.SystemColors.Control
        Me.LInfo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LInfo.Location = New System.Drawing.Point(8, 4)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(124, 23)
        Me.LInfo.TabIndex = 10
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListadoToolStripMenuItem, Me.NuevoRegistroToolStripMenuItem, Me.RegistroActualToolStripMenuItem, Me.SelecciónToolStripMenuItem, Me.InformesToolStripMenuItem, Me.OperacionesToolStripMenuItem, Me.OperariosToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(792, 24)
        Me.MenuStrip1.TabIndex = 39
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ListadoToolStripMenuItem
        '
        Me.ListadoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.CopiarListaToolStripMenuItem, Me.ToolStripSeparator1, Me.CerrarPantallaToolStripMenuItem})
        Me.ListadoToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.ListadoToolStripMenuItem.Name = "ListadoToolStripMenuItem"
        Me.ListadoToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me.ListadoToolStripMenuItem.Text = "Listado"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'CopiarListaToolStripMenuItem
        '
        Me.CopiarListaToolStripMenuItem.Image = My.Resources.Imagenes.CopyHS
        Me.CopiarListaToolStripMenuItem.Name = "CopiarListaToolStripMenuItem"
        Me.CopiarListaToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.CopiarListaToolStripMenuItem.Text = "Copiar lista"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(300, 6)
        '
        'CerrarPantallaToolStripMenuItem
        '
        Me.CerrarPantallaToolStripMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarPantallaToolStripMenuItem.Name = "CerrarPantallaToolStripMenuItem"
        Me.CerrarPantallaToolStripMenuItem.Size = New System.Drawing.Size(303, 22)
        Me.CerrarPantallaToolStripMenuItem.Text = "Cerrar pantalla de control de tiempos"
        '
        'NuevoRegistroToolStripMenuItem
        '
        Me.NuevoRegistroToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.NuevoRegistroToolStripMenuItem.Name = "NuevoRegistroToolStripMenuItem"
        Me.NuevoRegistroToolStripMenuItem.Size = New System.Drawing.Size(103, 20)
        Me.NuevoRegistroToolStripMenuItem.Text = "Nuevo registro"
        '
        'RegistroActualToolStripMenuItem
        '
        Me.RegistroActualToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditarToolStripMenuItem, Me.ToolStripSeparator3, Me.AnularToolStripMenuItem, Me.BorrarToolStripMenuItem, Me.ToolStripSeparator2, Me.FinalizarControlDeTiempoToolStripMenuItem})
        Me.RegistroActualToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.RegistroActualToolStripMenuItem.Name = "RegistroActualToolStripMenuItem"
        Me.RegistroActualToolStripMenuItem.Size = New System.Drawing.Size(105, 20)
        Me.RegistroActualToolStripMenuItem.Text = "Registro actual"
        '
        'EditarToolStripMenuItem
        '
        Me.EditarToolStripMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarToolStripMenuItem.Name = "EditarToolStripMenuItem"
        Me.EditarToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.EditarToolStripMenuItem.Text = "Editar"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(238, 6)
        '
        'AnularToolStripMenuItem
        '
        Me.AnularToolStripMenuItem.Name = "AnularToolStripMenuItem"
        Me.AnularToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.AnularToolStripMenuItem.Text = "Anular"
        '
        'BorrarToolStripMenuItem
        '
        Me.BorrarToolStripMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarToolStripMenuItem.Name = "BorrarToolStripMenuItem"
        Me.BorrarToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.BorrarToolStripMenuItem.Text = "Borrar"
        Me.BorrarToolStripMenuItem.Visible = False
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(238, 6)
        '
        'FinalizarControlDeTiempoToolStripMenuItem
        '
        Me.FinalizarControlDeTiempoToolStripMenuItem.Name = "FinalizarControlDeTiempoToolStripMenuItem"
        Me.FinalizarControlDeTiempoToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.FinalizarControlDeTiempoToolStripMenuItem.Text = "Finalizar control de tiempo"
        '
        'SelecciónToolStripMenuItem
        '
        Me.SelecciónToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelAnularMenuItem, Me.SelRecalcularMenuItem})
        Me.SelecciónToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.SelecciónToolStripMenuItem.Name = "SelecciónToolStripMenuItem"
        Me.SelecciónToolStripMenuItem.Size = New System.Drawing.Size(74, 20)
        Me.SelecciónToolStripMenuItem.Text = "Selección"
        '
        'SelAnularMenuItem
        '
        Me.SelAnularMenuItem.Name = "SelAnularMenuItem"
        Me.SelAnularMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SelAnularMenuItem.Text = "Anular"
        '
        'SelRecalcularMenuItem
        '
        Me.SelRecalcularMenuItem.Name = "SelRecalcularMenuItem"
        Me.SelRecalcularMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SelRecalcularMenuItem.Text = "Recalcular"
        '
        'InformesToolStripMenuItem
        '
        Me.InformesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InformesPersonalizadosMenuItem, Me.ToolStripSeparator4, Me.ImprimirListaActualMenuItem, Me.ToolStripSeparator5, Me.ResGruposMenuItem, Me.ResOperarioMenuItem, Me.ResTareasMenuItem})
        Me.InformesToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.InformesToolStripMenuItem.Name = "InformesToolStripMenuItem"
        Me.InformesToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.InformesToolStripMenuItem.Text = "Informes"
        '
        'InformesPersonalizadosMenuItem
        '
        Me.InformesPersonalizadosMenuItem.Name = "InformesPersonalizadosMenuItem"
        Me.InformesPersonalizadosMenuItem.Size = New System.Drawing.Size(311, 22)
        Me.InformesPersonalizadosMenuItem.Text = "Informes personalizados (StrInformes)"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(308, 6)
        '
        'ImprimirListaActualMenuItem
        '
        Me.ImprimirListaActualMenuItem.Name = "ImprimirListaActualMenuItem"
        Me.ImprimirListaActualMenuItem.Size = New System.Drawing.Size(311, 22)
        Me.ImprimirListaActualMenuItem.Text = "Imprimir lista actual"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(308, 6)
        '
        'ResGruposMenuItem
        '
        Me.ResGruposMenuItem.Name = "ResGruposMenuItem"
        Me.ResGruposMenuItem.Size = New System.Drawing.Size(311, 22)
        Me.ResGruposMenuItem.Text = "Resumen por grupos"
        '
        'ResOperarioMenuItem
        '
        Me.ResOperarioMenuItem.Name = "ResOperarioMenuItem"
        Me.ResOperarioMenuItem.Size = New System.Drawing.Size(311, 22)
        Me.ResOperarioMenuItem.Text = "Resumen por operarios"
        '
        'ResTareasMenuItem
        '
        Me.ResTareasMenuItem.Name = "ResTareasMenuItem"
        Me.ResTareasMenuItem.Size = New System.Drawing.Size(311, 22)
        Me.ResTareasMenuItem.Text = "Resumen por tareas"
        '
        'OperacionesToolStripMenuItem
        '
        Me.OperacionesToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.OperacionesToolStripMenuItem.Name = "OperacionesToolStripMenuItem"
        Me.OperacionesToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.OperacionesToolStripMenuItem.Text = "Operaciones"
        '
        'OperariosToolStripMenuItem
        '
        Me.OperariosToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.OperariosToolStripMenuItem.Name = "OperariosToolStripMenuItem"
        Me.OperariosToolStripMenuItem.Size = New System.Drawing.Size(76, 20)
        Me.OperariosToolStripMenuItem.Text = "Operarios"
        '
        'FControlTiempos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(792, 545)
        Me.Controls.Add(Me.PanelInf)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.PanelTop2)
        Me.Controls.Add(Me.PictTop)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FControlTiempos"
        Me.Text = "Control de Tiempos"
        Me.PictTop.ResumeLayout(False)
        Me.PanelTop2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GrFiltros.ResumeLayout(False)
        Me.GrFiltros.PerformLayout()
        Me.GrEstado.ResumeLayout(False)
        Me.GrEstado.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrFechas.ResumeLayout(False)
        Me.FrFechas.PerformLayout()
        Me.PanelInf.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents PictTop As System.Windows.Forms.Panel
    Public WithEvents BBuscar_1 As System.Windows.Forms.Button
    Public WithEvents BEditar As System.Windows.Forms.Button
    Public WithEvents BListar As System.Windows.Forms.Button
    Public WithEvents BCopiar As System.Windows.Forms.Button
    Public WithEvents BNuevo As System.Windows.Forms.Button
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents BBuscar_0 As System.Windows.Forms.Button
    Public WithEvents BImprimirActual As System.Windows.Forms.Button
    Friend WithEvents PanelTop2 As System.Windows.Forms.Panel
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents PanelInf As System.Windows.Forms.Panel
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents TFechaFinHasta As System.Windows.Forms.TextBox
    Public WithEvents TFechaFinDesde As System.Windows.Forms.TextBox
    Public WithEvents LFecha5 As System.Windows.Forms.Label
    Public WithEvents LFecha4 As System.Windows.Forms.Label
    Public WithEvents BFechaFinHasta As System.Windows.Forms.Button
    Public WithEvents BFechaFinDesde As System.Windows.Forms.Button
    Public WithEvents FrFechas As System.Windows.Forms.GroupBox
    Public WithEvents TFechaHasta As System.Windows.Forms.TextBox
    Public WithEvents TFechaDesde As System.Windows.Forms.TextBox
    Public WithEvents LFecha1 As System.Windows.Forms.Label
    Public WithEvents LFecha0 As System.Windows.Forms.Label
    Public WithEvents BFechaDesde As System.Windows.Forms.Button
    Public WithEvents BFechaHasta As System.Windows.Forms.Button
    Public WithEvents GrEstado As System.Windows.Forms.GroupBox
    Friend WithEvents RaEstadoTodas As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents TPuesto As System.Windows.Forms.TextBox
    Public WithEvents TUsuario As System.Windows.Forms.TextBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents BUsuario As System.Windows.Forms.Button
    Friend WithEvents GrFiltros As System.Windows.Forms.GroupBox
    Public WithEvents TOperario As System.Windows.Forms.TextBox
    Public WithEvents TGrupo As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents BOperario As System.Windows.Forms.Button
    Public WithEvents BGrupo As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents TTarea As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents BTarea As System.Windows.Forms.Button
    Friend WithEvents RaEstadoFin As System.Windows.Forms.RadioButton
    Friend WithEvents RaEstadoPte As System.Windows.Forms.RadioButton
    Friend WithEvents CoAnulacion As System.Windows.Forms.ComboBox
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ListadoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiarListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarPantallaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoRegistroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegistroActualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelecciónToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperacionesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperariosToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AnularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FinalizarControlDeTiempoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelAnularMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelRecalcularMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformesPersonalizadosMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ImprimirListaActualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResOperarioMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResTareasMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResGruposMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
End Namespace
