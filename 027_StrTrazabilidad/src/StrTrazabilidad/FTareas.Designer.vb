Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FTareas
#Region "Código generado por el Diseñador de Windows Forms "
    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents _LFecha_5 As System.Windows.Forms.Label
    Public WithEvents _LFecha_4 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents FrSituacion As System.Windows.Forms.GroupBox
    Public WithEvents BUsuPara As System.Windows.Forms.Button
    Public WithEvents TUsuPara As System.Windows.Forms.TextBox
    Public WithEvents BUsuDe As System.Windows.Forms.Button
    Public WithEvents TUsuDe As System.Windows.Forms.TextBox
    Public WithEvents _LFecha_3 As System.Windows.Forms.Label
    Public WithEvents _LFecha_2 As System.Windows.Forms.Label
    Public WithEvents FrUsuarios As System.Windows.Forms.GroupBox
    Public WithEvents _LFecha_1 As System.Windows.Forms.Label
    Public WithEvents _LFecha_0 As System.Windows.Forms.Label
    Public WithEvents FrFechas As System.Windows.Forms.GroupBox
    Public WithEvents _BBuscar_1 As System.Windows.Forms.Button
    Public WithEvents BEditar As System.Windows.Forms.Button
    Public WithEvents BListar As System.Windows.Forms.Button
    Public WithEvents BCopiar As System.Windows.Forms.Button
    Public WithEvents BNuevo As System.Windows.Forms.Button
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Public WithEvents _BBuscar_0 As System.Windows.Forms.Button
    Public WithEvents BImprimirActual As System.Windows.Forms.Button
    Public WithEvents PictTop As System.Windows.Forms.Panel
    'REQUERIDO POR EL DISEÑADOR DE WINDOWS FORMS
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents LInfo As System.Windows.Forms.Label
    Public WithEvents BFechaFinHasta As System.Windows.Forms.Button
    Public WithEvents TFechaFinHasta As System.Windows.Forms.TextBox
    Public WithEvents TFechaFinDesde As System.Windows.Forms.TextBox
    Public WithEvents BFechaFinDesde As System.Windows.Forms.Button
    Public WithEvents BFechaHasta As System.Windows.Forms.Button
    Public WithEvents TFechaHasta As System.Windows.Forms.TextBox
    Public WithEvents BFechaDesde As System.Windows.Forms.Button
    Public WithEvents TFechaDesde As System.Windows.Forms.TextBox
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuActualEmpezada As System.Windows.Forms.MenuItem
    Friend WithEvents MenuActualTerminada As System.Windows.Forms.MenuItem
    Friend WithEvents MenuActualEditar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuActualBorrar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuActualImprimir As System.Windows.Forms.MenuItem
    Friend WithEvents MenuActual As System.Windows.Forms.MenuItem
    Friend WithEvents MenuNuevaTarea As System.Windows.Forms.MenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CoComienzo As System.Windows.Forms.ComboBox
    Friend WithEvents CoBorrado As System.Windows.Forms.ComboBox
    Friend WithEvents CoFinalizacion As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MenuSeleccion As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSeleccionBorrar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSeleccionTerminar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSeleccionEmpezar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuListado As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCerrar As System.Windows.Forms.MenuItem
    Friend WithEvents MenuListaRehacer As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCopiarLista As System.Windows.Forms.MenuItem
    Friend WithEvents MenuCopiarSeleccion As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuSeleccionarTodo As System.Windows.Forms.MenuItem
    Friend WithEvents MenuImprimirLista As System.Windows.Forms.MenuItem
    Friend WithEvents MenuImprimirStrReports As System.Windows.Forms.MenuItem
    Friend WithEvents MenuImprimir As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FTareas))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me._BBuscar_1 = New System.Windows.Forms.Button()
        Me.BEditar = New System.Windows.Forms.Button()
        Me.BListar = New System.Windows.Forms.Button()
        Me.BCopiar = New System.Windows.Forms.Button()
        Me.BNuevo = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me._BBuscar_0 = New System.Windows.Forms.Button()
        Me.BImprimirActual = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.TFechaFinHasta = New System.Windows.Forms.TextBox()
        Me.TFechaFinDesde = New System.Windows.Forms.TextBox()
        Me._LFecha_5 = New System.Windows.Forms.Label()
        Me._LFecha_4 = New System.Windows.Forms.Label()
        Me.BFechaFinHasta = New System.Windows.Forms.Button()
        Me.BFechaFinDesde = New System.Windows.Forms.Button()
        Me.FrSituacion = New System.Windows.Forms.GroupBox()
        Me.CoBorrado = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CoFinalizacion = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CoComienzo = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.FrUsuarios = New System.Windows.Forms.GroupBox()
        Me.TUsuPara = New System.Windows.Forms.TextBox()
        Me.TUsuDe = New System.Windows.Forms.TextBox()
        Me._LFecha_3 = New System.Windows.Forms.Label()
        Me._LFecha_2 = New System.Windows.Forms.Label()
        Me.BUsuPara = New System.Windows.Forms.Button()
        Me.BUsuDe = New System.Windows.Forms.Button()
        Me.FrFechas = New System.Windows.Forms.GroupBox()
        Me.TFechaHasta = New System.Windows.Forms.TextBox()
        Me.TFechaDesde = New System.Windows.Forms.TextBox()
        Me._LFecha_1 = New System.Windows.Forms.Label()
        Me._LFecha_0 = New System.Windows.Forms.Label()
        Me.BFechaDesde = New System.Windows.Forms.Button()
        Me.BFechaHasta = New System.Windows.Forms.Button()
        Me.PictTop = New System.Windows.Forms.Panel()
        Me.LInfo = New System.Windows.Forms.Label()
        Me.LV = New System.Windows.Forms.ListView()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.MenuListado = New System.Windows.Forms.MenuItem()
        Me.MenuListaRehacer = New System.Windows.Forms.MenuItem()
        Me.MenuImprimir = New System.Windows.Forms.MenuItem()
        Me.MenuImprimirLista = New System.Windows.Forms.MenuItem()
        Me.MenuImprimirStrReports = New System.Windows.Forms.MenuItem()
        Me.MenuItem4 = New System.Windows.Forms.MenuItem()
        Me.MenuCerrar = New System.Windows.Forms.MenuItem()
        Me.MenuItem2 = New System.Windows.Forms.MenuItem()
        Me.MenuCopiarLista = New System.Windows.Forms.MenuItem()
        Me.MenuCopiarSeleccion = New System.Windows.Forms.MenuItem()
        Me.MenuItem7 = New System.Windows.Forms.MenuItem()
        Me.MenuSeleccionarTodo = New System.Windows.Forms.MenuItem()
        Me.MenuNuevaTarea = New System.Windows.Forms.MenuItem()
        Me.MenuActual = New System.Windows.Forms.MenuItem()
        Me.MenuActualEditar = New System.Windows.Forms.MenuItem()
        Me.MenuActualBorrar = New System.Windows.Forms.MenuItem()
        Me.MenuActualImprimir = New System.Windows.Forms.MenuItem()
        Me.MenuItem6 = New System.Windows.Forms.MenuItem()
        Me.MenuActualEmpezada = New System.Windows.Forms.MenuItem()
        Me.MenuActualTerminada = New System.Windows.Forms.MenuItem()
        Me.MenuSeleccion = New System.Windows.Forms.MenuItem()
        Me.MenuSeleccionEmpezar = New System.Windows.Forms.MenuItem()
        Me.MenuSeleccionTerminar = New System.Windows.Forms.MenuItem()
        Me.MenuItem1 = New System.Windows.Forms.MenuItem()
        Me.MenuSeleccionBorrar = New System.Windows.Forms.MenuItem()
        Me.Frame1.SuspendLayout()
        Me.FrSituacion.SuspendLayout()
        Me.FrUsuarios.SuspendLayout()
        Me.FrFechas.SuspendLayout()
        Me.PictTop.SuspendLayout()
        Me.SuspendLayout()
        '
        '_BBuscar_1
        '
        Me._BBuscar_1.BackColor = System.Drawing.SystemColors.Control
        Me._BBuscar_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._BBuscar_1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._BBuscar_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._BBuscar_1.Location = New System.Drawing.Point(452, 4)
        Me._BBuscar_1.Name = "_BBuscar_1"
        Me._BBuscar_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BBuscar_1.Size = New System.Drawing.Size(28, 40)
        Me._BBuscar_1.TabIndex = 2
        Me._BBuscar_1.Text = ">"
        Me.ToolTip1.SetToolTip(Me._BBuscar_1, "Buscar siguiente")
        Me._BBuscar_1.UseVisualStyleBackColor = False
        '
        'BEditar
        '
        Me.BEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar.Image = CType(resources.GetObject("BEditar.Image"), System.Drawing.Image)
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEditar.Location = New System.Drawing.Point(156, 4)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditar.Size = New System.Drawing.Size(60, 40)
        Me.BEditar.TabIndex = 5
        Me.BEditar.Text = "&Editar"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BEditar, "Editar tarea actual")
        Me.BEditar.UseVisualStyleBackColor = False
        '
        'BListar
        '
        Me.BListar.BackColor = System.Drawing.SystemColors.Control
        Me.BListar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BListar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BListar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BListar.Image = CType(resources.GetObject("BListar.Image"), System.Drawing.Image)
        Me.BListar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BListar.Location = New System.Drawing.Point(4, 4)
        Me.BListar.Name = "BListar"
        Me.BListar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BListar.Size = New System.Drawing.Size(64, 40)
        Me.BListar.TabIndex = 8
        Me.BListar.Text = "Lista"
        Me.BListar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BListar, "Rehacer listado")
        Me.BListar.UseVisualStyleBackColor = False
        '
        'BCopiar
        '
        Me.BCopiar.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCopiar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiar.Image = CType(resources.GetObject("BCopiar.Image"), System.Drawing.Image)
        Me.BCopiar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCopiar.Location = New System.Drawing.Point(308, 4)
        Me.BCopiar.Name = "BCopiar"
        Me.BCopiar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiar.Size = New System.Drawing.Size(60, 40)
        Me.BCopiar.TabIndex = 7
        Me.BCopiar.Text = "Copiar"
        Me.BCopiar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BCopiar, "Copiar listado")
        Me.BCopiar.UseVisualStyleBackColor = False
        '
        'BNuevo
        '
        Me.BNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNuevo.Location = New System.Drawing.Point(92, 4)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevo.Size = New System.Drawing.Size(60, 40)
        Me.BNuevo.TabIndex = 6
        Me.BNuevo.Text = "&Nuevo"
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BNuevo, "Nueva tarea")
        Me.BNuevo.UseVisualStyleBackColor = False
        '
        'BCerrar
        '
        Me.BCerrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BCerrar.BackColor = System.Drawing.SystemColors.Control
        Me.BCerrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCerrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCerrar.Image = CType(resources.GetObject("BCerrar.Image"), System.Drawing.Image)
        Me.BCerrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BCerrar.Location = New System.Drawing.Point(658, 4)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(68, 40)
        Me.BCerrar.TabIndex = 4
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BCerrar, "Cerrar la pantalla")
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        '_BBuscar_0
        '
        Me._BBuscar_0.BackColor = System.Drawing.SystemColors.Control
        Me._BBuscar_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._BBuscar_0.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me._BBuscar_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._BBuscar_0.Image = CType(resources.GetObject("_BBuscar_0.Image"), System.Drawing.Image)
        Me._BBuscar_0.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me._BBuscar_0.Location = New System.Drawing.Point(392, 4)
        Me._BBuscar_0.Name = "_BBuscar_0"
        Me._BBuscar_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._BBuscar_0.Size = New System.Drawing.Size(60, 40)
        Me._BBuscar_0.TabIndex = 3
        Me._BBuscar_0.Text = "B&uscar"
        Me._BBuscar_0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me._BBuscar_0, "Buscar")
        Me._BBuscar_0.UseVisualStyleBackColor = False
        '
        'BImprimirActual
        '
        Me.BImprimirActual.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimirActual.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimirActual.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BImprimirActual.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimirActual.Image = CType(resources.GetObject("BImprimirActual.Image"), System.Drawing.Image)
        Me.BImprimirActual.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BImprimirActual.Location = New System.Drawing.Point(240, 4)
        Me.BImprimirActual.Name = "BImprimirActual"
        Me.BImprimirActual.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimirActual.Size = New System.Drawing.Size(64, 40)
        Me.BImprimirActual.TabIndex = 1
        Me.BImprimirActual.Text = "&Imprimir"
        Me.BImprimirActual.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip1.SetToolTip(Me.BImprimirActual, "Imprimir")
        Me.BImprimirActual.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Frame1.Controls.Add(Me.TFechaFinHasta)
        Me.Frame1.Controls.Add(Me.TFechaFinDesde)
        Me.Frame1.Controls.Add(Me._LFecha_5)
        Me.Frame1.Controls.Add(Me._LFecha_4)
        Me.Frame1.Controls.Add(Me.BFechaFinHasta)
        Me.Frame1.Controls.Add(Me.BFechaFinDesde)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Frame1.Location = New System.Drawing.Point(164, 52)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(156, 80)
        Me.Frame1.TabIndex = 29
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
        Me.TFechaFinHasta.Location = New System.Drawing.Point(48, 38)
        Me.TFechaFinHasta.MaxLength = 0
        Me.TFechaFinHasta.Name = "TFechaFinHasta"
        Me.TFechaFinHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaFinHasta.Size = New System.Drawing.Size(73, 21)
        Me.TFechaFinHasta.TabIndex = 31
        '
        'TFechaFinDesde
        '
        Me.TFechaFinDesde.AcceptsReturn = True
        Me.TFechaFinDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaFinDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaFinDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaFinDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaFinDesde.Location = New System.Drawing.Point(48, 16)
        Me.TFechaFinDesde.MaxLength = 0
        Me.TFechaFinDesde.Name = "TFechaFinDesde"
        Me.TFechaFinDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaFinDesde.Size = New System.Drawing.Size(73, 21)
        Me.TFechaFinDesde.TabIndex = 33
        '
        '_LFecha_5
        '
        Me._LFecha_5.AutoSize = True
        Me._LFecha_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LFecha_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._LFecha_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LFecha_5.Location = New System.Drawing.Point(8, 20)
        Me._LFecha_5.Name = "_LFecha_5"
        Me._LFecha_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LFecha_5.Size = New System.Drawing.Size(38, 13)
        Me._LFecha_5.TabIndex = 35
        Me._LFecha_5.Text = "Desde"
        '
        '_LFecha_4
        '
        Me._LFecha_4.AutoSize = True
        Me._LFecha_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LFecha_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._LFecha_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LFecha_4.Location = New System.Drawing.Point(8, 42)
        Me._LFecha_4.Name = "_LFecha_4"
        Me._LFecha_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LFecha_4.Size = New System.Drawing.Size(35, 13)
        Me._LFecha_4.TabIndex = 34
        Me._LFecha_4.Text = "Hasta"
        '
        'BFechaFinHasta
        '
        Me.BFechaFinHasta.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaFinHasta.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaFinHasta.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaFinHasta.Location = New System.Drawing.Point(121, 38)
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
        Me.BFechaFinDesde.Location = New System.Drawing.Point(121, 16)
        Me.BFechaFinDesde.Name = "BFechaFinDesde"
        Me.BFechaFinDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaFinDesde.Size = New System.Drawing.Size(28, 21)
        Me.BFechaFinDesde.TabIndex = 32
        Me.BFechaFinDesde.Text = "..."
        Me.BFechaFinDesde.UseVisualStyleBackColor = False
        '
        'FrSituacion
        '
        Me.FrSituacion.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FrSituacion.Controls.Add(Me.CoBorrado)
        Me.FrSituacion.Controls.Add(Me.Label3)
        Me.FrSituacion.Controls.Add(Me.CoFinalizacion)
        Me.FrSituacion.Controls.Add(Me.Label2)
        Me.FrSituacion.Controls.Add(Me.CoComienzo)
        Me.FrSituacion.Controls.Add(Me.Label1)
        Me.FrSituacion.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrSituacion.Location = New System.Drawing.Point(324, 52)
        Me.FrSituacion.Name = "FrSituacion"
        Me.FrSituacion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrSituacion.Size = New System.Drawing.Size(184, 80)
        Me.FrSituacion.TabIndex = 13
        Me.FrSituacion.TabStop = False
        Me.FrSituacion.Text = "Situación"
        '
        'CoBorrado
        '
        Me.CoBorrado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoBorrado.Location = New System.Drawing.Point(68, 52)
        Me.CoBorrado.Name = "CoBorrado"
        Me.CoBorrado.Size = New System.Drawing.Size(104, 21)
        Me.CoBorrado.TabIndex = 30
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 16)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Borrado"
        '
        'CoFinalizacion
        '
        Me.CoFinalizacion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoFinalizacion.Location = New System.Drawing.Point(68, 32)
        Me.CoFinalizacion.Name = "CoFinalizacion"
        Me.CoFinalizacion.Size = New System.Drawing.Size(104, 21)
        Me.CoFinalizacion.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 16)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Finalización"
        '
        'CoComienzo
        '
        Me.CoComienzo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoComienzo.Location = New System.Drawing.Point(68, 12)
        Me.CoComienzo.Name = "CoComienzo"
        Me.CoComienzo.Size = New System.Drawing.Size(104, 21)
        Me.CoComienzo.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 16)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Comienzo"
        '
        'FrUsuarios
        '
        Me.FrUsuarios.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FrUsuarios.Controls.Add(Me.TUsuPara)
        Me.FrUsuarios.Controls.Add(Me.TUsuDe)
        Me.FrUsuarios.Controls.Add(Me._LFecha_3)
        Me.FrUsuarios.Controls.Add(Me._LFecha_2)
        Me.FrUsuarios.Controls.Add(Me.BUsuPara)
        Me.FrUsuarios.Controls.Add(Me.BUsuDe)
        Me.FrUsuarios.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrUsuarios.Location = New System.Drawing.Point(564, 52)
        Me.FrUsuarios.Name = "FrUsuarios"
        Me.FrUsuarios.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrUsuarios.Size = New System.Drawing.Size(168, 80)
        Me.FrUsuarios.TabIndex = 11
        Me.FrUsuarios.TabStop = False
        Me.FrUsuarios.Text = "Usuarios"
        '
        'TUsuPara
        '
        Me.TUsuPara.AcceptsReturn = True
        Me.TUsuPara.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuPara.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUsuPara.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuPara.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuPara.Location = New System.Drawing.Point(48, 38)
        Me.TUsuPara.MaxLength = 0
        Me.TUsuPara.Name = "TUsuPara"
        Me.TUsuPara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUsuPara.Size = New System.Drawing.Size(88, 21)
        Me.TUsuPara.TabIndex = 21
        '
        'TUsuDe
        '
        Me.TUsuDe.AcceptsReturn = True
        Me.TUsuDe.BackColor = System.Drawing.SystemColors.Window
        Me.TUsuDe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TUsuDe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TUsuDe.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TUsuDe.Location = New System.Drawing.Point(48, 16)
        Me.TUsuDe.MaxLength = 0
        Me.TUsuDe.Name = "TUsuDe"
        Me.TUsuDe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TUsuDe.Size = New System.Drawing.Size(88, 21)
        Me.TUsuDe.TabIndex = 22
        '
        '_LFecha_3
        '
        Me._LFecha_3.AutoSize = True
        Me._LFecha_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LFecha_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._LFecha_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LFecha_3.Location = New System.Drawing.Point(8, 42)
        Me._LFecha_3.Name = "_LFecha_3"
        Me._LFecha_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LFecha_3.Size = New System.Drawing.Size(29, 13)
        Me._LFecha_3.TabIndex = 25
        Me._LFecha_3.Text = "Para"
        '
        '_LFecha_2
        '
        Me._LFecha_2.AutoSize = True
        Me._LFecha_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LFecha_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._LFecha_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LFecha_2.Location = New System.Drawing.Point(8, 20)
        Me._LFecha_2.Name = "_LFecha_2"
        Me._LFecha_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LFecha_2.Size = New System.Drawing.Size(21, 13)
        Me._LFecha_2.TabIndex = 24
        Me._LFecha_2.Text = "De"
        '
        'BUsuPara
        '
        Me.BUsuPara.BackColor = System.Drawing.SystemColors.Control
        Me.BUsuPara.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUsuPara.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUsuPara.Location = New System.Drawing.Point(136, 38)
        Me.BUsuPara.Name = "BUsuPara"
        Me.BUsuPara.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUsuPara.Size = New System.Drawing.Size(28, 21)
        Me.BUsuPara.TabIndex = 20
        Me.BUsuPara.Text = "..."
        Me.BUsuPara.UseVisualStyleBackColor = False
        '
        'BUsuDe
        '
        Me.BUsuDe.BackColor = System.Drawing.SystemColors.Control
        Me.BUsuDe.Cursor = System.Windows.Forms.Cursors.Default
        Me.BUsuDe.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BUsuDe.Location = New System.Drawing.Point(136, 16)
        Me.BUsuDe.Name = "BUsuDe"
        Me.BUsuDe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BUsuDe.Size = New System.Drawing.Size(28, 21)
        Me.BUsuDe.TabIndex = 23
        Me.BUsuDe.Text = "..."
        Me.BUsuDe.UseVisualStyleBackColor = False
        '
        'FrFechas
        '
        Me.FrFechas.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FrFechas.Controls.Add(Me.TFechaHasta)
        Me.FrFechas.Controls.Add(Me.TFechaDesde)
        Me.FrFechas.Controls.Add(Me._LFecha_1)
        Me.FrFechas.Controls.Add(Me._LFecha_0)
        Me.FrFechas.Controls.Add(Me.BFechaDesde)
        Me.FrFechas.Controls.Add(Me.BFechaHasta)
        Me.FrFechas.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechas.Location = New System.Drawing.Point(4, 52)
        Me.FrFechas.Name = "FrFechas"
        Me.FrFechas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechas.Size = New System.Drawing.Size(156, 80)
        Me.FrFechas.TabIndex = 10
        Me.FrFechas.TabStop = False
        Me.FrFechas.Text = "Fechas previstas"
        '
        'TFechaHasta
        '
        Me.TFechaHasta.AcceptsReturn = True
        Me.TFechaHasta.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaHasta.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaHasta.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaHasta.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaHasta.Location = New System.Drawing.Point(48, 38)
        Me.TFechaHasta.MaxLength = 0
        Me.TFechaHasta.Name = "TFechaHasta"
        Me.TFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaHasta.Size = New System.Drawing.Size(73, 21)
        Me.TFechaHasta.TabIndex = 15
        '
        'TFechaDesde
        '
        Me.TFechaDesde.AcceptsReturn = True
        Me.TFechaDesde.BackColor = System.Drawing.SystemColors.Window
        Me.TFechaDesde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TFechaDesde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFechaDesde.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFechaDesde.Location = New System.Drawing.Point(48, 16)
        Me.TFechaDesde.MaxLength = 0
        Me.TFechaDesde.Name = "TFechaDesde"
        Me.TFechaDesde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFechaDesde.Size = New System.Drawing.Size(73, 21)
        Me.TFechaDesde.TabIndex = 16
        '
        '_LFecha_1
        '
        Me._LFecha_1.AutoSize = True
        Me._LFecha_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LFecha_1.Location = New System.Drawing.Point(8, 42)
        Me._LFecha_1.Name = "_LFecha_1"
        Me._LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LFecha_1.Size = New System.Drawing.Size(35, 13)
        Me._LFecha_1.TabIndex = 19
        Me._LFecha_1.Text = "Hasta"
        '
        '_LFecha_0
        '
        Me._LFecha_0.AutoSize = True
        Me._LFecha_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._LFecha_0.Location = New System.Drawing.Point(8, 20)
        Me._LFecha_0.Name = "_LFecha_0"
        Me._LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._LFecha_0.Size = New System.Drawing.Size(38, 13)
        Me._LFecha_0.TabIndex = 18
        Me._LFecha_0.Text = "Desde"
        '
        'BFechaDesde
        '
        Me.BFechaDesde.BackColor = System.Drawing.SystemColors.Control
        Me.BFechaDesde.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFechaDesde.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFechaDesde.Location = New System.Drawing.Point(121, 16)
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
        Me.BFechaHasta.Location = New System.Drawing.Point(121, 38)
        Me.BFechaHasta.Name = "BFechaHasta"
        Me.BFechaHasta.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFechaHasta.Size = New System.Drawing.Size(28, 21)
        Me.BFechaHasta.TabIndex = 14
        Me.BFechaHasta.Text = "..."
        Me.BFechaHasta.UseVisualStyleBackColor = False
        '
        'PictTop
        '
        Me.PictTop.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PictTop.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PictTop.Controls.Add(Me.LInfo)
        Me.PictTop.Controls.Add(Me._BBuscar_1)
        Me.PictTop.Controls.Add(Me.BEditar)
        Me.PictTop.Controls.Add(Me.BListar)
        Me.PictTop.Controls.Add(Me.BCopiar)
        Me.PictTop.Controls.Add(Me.BNuevo)
        Me.PictTop.Controls.Add(Me.BCerrar)
        Me.PictTop.Controls.Add(Me._BBuscar_0)
        Me.PictTop.Controls.Add(Me.BImprimirActual)
        Me.PictTop.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictTop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PictTop.Location = New System.Drawing.Point(0, 0)
        Me.PictTop.Name = "PictTop"
        Me.PictTop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PictTop.Size = New System.Drawing.Size(736, 52)
        Me.PictTop.TabIndex = 0
        Me.PictTop.TabStop = True
        '
        'LInfo
        '
        Me.LInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LInfo.Location = New System.Drawing.Point(576, 12)
        Me.LInfo.Name = "LInfo"
        Me.LInfo.Size = New System.Drawing.Size(76, 23)
        Me.LInfo.TabIndex = 9
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(4, 136)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(726, 344)
        Me.LV.TabIndex = 36
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'MainMenu1
        '
        Me.MainMenu1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuListado, Me.MenuItem2, Me.MenuNuevaTarea, Me.MenuActual, Me.MenuSeleccion})
        '
        'MenuListado
        '
        Me.MenuListado.Index = 0
        Me.MenuListado.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuListaRehacer, Me.MenuImprimir, Me.MenuItem4, Me.MenuCerrar})
        Me.MenuListado.Text = "Listado"
        '
        'MenuListaRehacer
        '
        Me.MenuListaRehacer.Index = 0
        Me.MenuListaRehacer.Text = "Rehacer lista"
        '
        'MenuImprimir
        '
        Me.MenuImprimir.Index = 1
        Me.MenuImprimir.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuImprimirLista, Me.MenuImprimirStrReports})
        Me.MenuImprimir.Text = "Imprimir lista"
        '
        'MenuImprimirLista
        '
        Me.MenuImprimirLista.Index = 0
        Me.MenuImprimirLista.Text = "Imprimir listado actual"
        '
        'MenuImprimirStrReports
        '
        Me.MenuImprimirStrReports.Index = 1
        Me.MenuImprimirStrReports.Text = "Imprimir listado StrReports"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 2
        Me.MenuItem4.Text = "-"
        '
        'MenuCerrar
        '
        Me.MenuCerrar.Index = 3
        Me.MenuCerrar.Text = "Cerrar pantalla"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuCopiarLista, Me.MenuCopiarSeleccion, Me.MenuItem7, Me.MenuSeleccionarTodo})
        Me.MenuItem2.Text = "Edición"
        '
        'MenuCopiarLista
        '
        Me.MenuCopiarLista.Index = 0
        Me.MenuCopiarLista.Text = "Copiar listado completo"
        '
        'MenuCopiarSeleccion
        '
        Me.MenuCopiarSeleccion.Index = 1
        Me.MenuCopiarSeleccion.Text = "Copiar selección"
        '
        'MenuItem7
        '
        Me.MenuItem7.Index = 2
        Me.MenuItem7.Text = "-"
        '
        'MenuSeleccionarTodo
        '
        Me.MenuSeleccionarTodo.Index = 3
        Me.MenuSeleccionarTodo.Text = "Seleccionar todo"
        '
        'MenuNuevaTarea
        '
        Me.MenuNuevaTarea.Index = 2
        Me.MenuNuevaTarea.Text = "Nueva tarea"
        '
        'MenuActual
        '
        Me.MenuActual.Index = 3
        Me.MenuActual.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuActualEditar, Me.MenuActualBorrar, Me.MenuActualImprimir, Me.MenuItem6, Me.MenuActualEmpezada, Me.MenuActualTerminada})
        Me.MenuActual.Text = "Tarea actual"
        '
        'MenuActualEditar
        '
        Me.MenuActualEditar.Index = 0
        Me.MenuActualEditar.Text = "Editar"
        '
        'MenuActualBorrar
        '
        Me.MenuActualBorrar.Index = 1
        Me.MenuActualBorrar.Text = "Borrar"
        '
        'MenuActualImprimir
        '
        Me.MenuActualImprimir.Index = 2
        Me.MenuActualImprimir.Text = "Imprimir"
        '
        'MenuItem6
        '
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Text = "-"
        '
        'MenuActualEmpezada
        '
        Me.MenuActualEmpezada.Index = 4
        Me.MenuActualEmpezada.Text = "Marcar como empezada"
        '
        'MenuActualTerminada
        '
        Me.MenuActualTerminada.Index = 5
        Me.MenuActualTerminada.Text = "Marcar como terminada"
        '
        'MenuSeleccion
        '
        Me.MenuSeleccion.Index = 4
        Me.MenuSeleccion.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuSeleccionEmpezar, Me.MenuSeleccionTerminar, Me.MenuItem1, Me.MenuSeleccionBorrar})
        Me.MenuSeleccion.Text = "Selección"
        '
        'MenuSeleccionEmpezar
        '
        Me.MenuSeleccionEmpezar.Index = 0
        Me.MenuSeleccionEmpezar.Text = "Marcar como empezadas"
        '
        'MenuSeleccionTerminar
        '
        Me.MenuSeleccionTerminar.Index = 1
        Me.MenuSeleccionTerminar.Text = "Marcar como terminada"
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 2
        Me.MenuItem1.Text = "-"
        '
        'MenuSeleccionBorrar
        '
        Me.MenuSeleccionBorrar.Index = 3
        Me.MenuSeleccionBorrar.Text = "Borrar"
        '
        'FTareas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(736, 486)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.FrSituacion)
        Me.Controls.Add(Me.FrUsuarios)
        Me.Controls.Add(Me.FrFechas)
        Me.Controls.Add(Me.PictTop)
        Me.Controls.Add(Me.LV)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Menu = Me.MainMenu1
        Me.Name = "FTareas"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Tareas"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.FrSituacion.ResumeLayout(False)
        Me.FrUsuarios.ResumeLayout(False)
        Me.FrUsuarios.PerformLayout()
        Me.FrFechas.ResumeLayout(False)
        Me.FrFechas.PerformLayout()
        Me.PictTop.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
End Namespace
