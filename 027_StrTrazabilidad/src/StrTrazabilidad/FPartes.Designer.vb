Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FPartes
    Inherits System.Windows.Forms.Form

    'Form invalida a Dispose para limpiar la lista de componentes.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FPartes))
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.MeListado = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeRellenaLista = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeCopiarLista = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeActual = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeEditarParte = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeImportarDatosArticulo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.VerEscandalloMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.GenerarArchivoMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSeleccion = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSelMarcarFin = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeImprimir = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeImprimirParte = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeImprimirParteCodigos = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeBarra1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MeConfImpresora = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeSalir = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.BEnviar = New System.Windows.Forms.Button()
        Me.BLista = New System.Windows.Forms.Button()
        Me.BClonar = New System.Windows.Forms.Button()
        Me.BEditar = New System.Windows.Forms.Button()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me.BNuevo = New System.Windows.Forms.Button()
        Me.BImprimir = New System.Windows.Forms.Button()
        Me.BSalir = New System.Windows.Forms.Button()
        Me.FrFiltros = New System.Windows.Forms.GroupBox()
        Me.ChSoloClonables = New DevExpress.XtraEditors.CheckEdit()
        Me.TLote2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TLote = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TNombre = New System.Windows.Forms.TextBox()
        Me.TFamilia = New System.Windows.Forms.TextBox()
        Me.TSerieTr = New System.Windows.Forms.TextBox()
        Me.CoTipo = New System.Windows.Forms.ComboBox()
        Me.BFamilia = New System.Windows.Forms.Button()
        Me.BSerie = New System.Windows.Forms.Button()
        Me.TNumero = New System.Windows.Forms.TextBox()
        Me.L_L_4 = New System.Windows.Forms.Label()
        Me.L_L_3 = New System.Windows.Forms.Label()
        Me.L_L_2 = New System.Windows.Forms.Label()
        Me.L_L_1 = New System.Windows.Forms.Label()
        Me.L_L_0 = New System.Windows.Forms.Label()
        Me.FrFechasProd_0 = New System.Windows.Forms.GroupBox()
        Me.BFecha_1 = New System.Windows.Forms.Button()
        Me.TFecha_1 = New System.Windows.Forms.TextBox()
        Me.TFecha_0 = New System.Windows.Forms.TextBox()
        Me.BFecha_0 = New System.Windows.Forms.Button()
        Me.LFecha_1 = New System.Windows.Forms.Label()
        Me.LFecha_0 = New System.Windows.Forms.Label()
        Me.PanelInf = New System.Windows.Forms.Panel()
        Me.GridPartes = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.MainMenu1.SuspendLayout()
        Me.PanelTop.SuspendLayout()
        Me.FrFiltros.SuspendLayout()
        CType(Me.ChSoloClonables.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrFechasProd_0.SuspendLayout()
        CType(Me.GridPartes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeListado, Me.MeActual, Me.MeSeleccion, Me.MeImprimir, Me.MeSalir})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(824, 24)
        Me.MainMenu1.TabIndex = 29
        '
        'MeListado
        '
        Me.MeListado.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeRellenaLista, Me.MeCopiarLista})
        Me.MeListado.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MeListado.Name = "MeListado"
        Me.MeListado.Size = New System.Drawing.Size(57, 20)
        Me.MeListado.Text = "Listado"
        '
        'MeRellenaLista
        '
        Me.MeRellenaLista.Name = "MeRellenaLista"
        Me.MeRellenaLista.Size = New System.Drawing.Size(147, 22)
        Me.MeRellenaLista.Text = "Rellenar lista"
        '
        'MeCopiarLista
        '
        Me.MeCopiarLista.Name = "MeCopiarLista"
        Me.MeCopiarLista.Size = New System.Drawing.Size(147, 22)
        Me.MeCopiarLista.Text = "Copiar listado"
        '
        'MeActual
        '
        Me.MeActual.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeEditarParte, Me.MeImportarDatosArticulo, Me.ToolStripSeparator1, Me.VerEscandalloMenuItem, Me.ToolStripSeparator2, Me.GenerarArchivoMenuItem})
        Me.MeActual.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MeActual.Name = "MeActual"
        Me.MeActual.Size = New System.Drawing.Size(53, 20)
        Me.MeActual.Text = "Actual"
        '
        'MeEditarParte
        '
        Me.MeEditarParte.Name = "MeEditarParte"
        Me.MeEditarParte.Size = New System.Drawing.Size(211, 22)
        Me.MeEditarParte.Text = "Editar parte"
        '
        'MeImportarDatosArticulo
        '
        Me.MeImportarDatosArticulo.Name = "MeImportarDatosArticulo"
        Me.MeImportarDatosArticulo.Size = New System.Drawing.Size(211, 22)
        Me.MeImportarDatosArticulo.Text = "Importar datos de artículo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(208, 6)
        '
        'VerEscandalloMenuItem
        '
        Me.VerEscandalloMenuItem.Name = "VerEscandalloMenuItem"
        Me.VerEscandalloMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.VerEscandalloMenuItem.Text = "Ver escandallo"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(208, 6)
        '
        'GenerarArchivoMenuItem
        '
        Me.GenerarArchivoMenuItem.Image = Global.My.Resources.Imagenes.Entrar_16
        Me.GenerarArchivoMenuItem.Name = "GenerarArchivoMenuItem"
        Me.GenerarArchivoMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.GenerarArchivoMenuItem.Text = "Transmitir parte"
        '
        'MeSeleccion
        '
        Me.MeSeleccion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeSelMarcarFin})
        Me.MeSeleccion.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MeSeleccion.Name = "MeSeleccion"
        Me.MeSeleccion.Size = New System.Drawing.Size(69, 20)
        Me.MeSeleccion.Text = "Selección"
        '
        'MeSelMarcarFin
        '
        Me.MeSelMarcarFin.Name = "MeSelMarcarFin"
        Me.MeSelMarcarFin.Size = New System.Drawing.Size(199, 22)
        Me.MeSelMarcarFin.Text = "Marcar como finalizado"
        '
        'MeImprimir
        '
        Me.MeImprimir.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeImprimirParte, Me.MeImprimirParteCodigos, Me.MeBarra1, Me.MeConfImpresora})
        Me.MeImprimir.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MeImprimir.Name = "MeImprimir"
        Me.MeImprimir.Size = New System.Drawing.Size(65, 20)
        Me.MeImprimir.Text = "Imprimir"
        '
        'MeImprimirParte
        '
        Me.MeImprimirParte.Name = "MeImprimirParte"
        Me.MeImprimirParte.Size = New System.Drawing.Size(216, 22)
        Me.MeImprimirParte.Text = "Imprimir parte"
        '
        'MeImprimirParteCodigos
        '
        Me.MeImprimirParteCodigos.Name = "MeImprimirParteCodigos"
        Me.MeImprimirParteCodigos.Size = New System.Drawing.Size(216, 22)
        Me.MeImprimirParteCodigos.Text = "Imprimir códigos de barras"
        '
        'MeBarra1
        '
        Me.MeBarra1.Name = "MeBarra1"
        Me.MeBarra1.Size = New System.Drawing.Size(213, 6)
        '
        'MeConfImpresora
        '
        Me.MeConfImpresora.Name = "MeConfImpresora"
        Me.MeConfImpresora.Size = New System.Drawing.Size(216, 22)
        Me.MeConfImpresora.Text = "Configurar impresora"
        '
        'MeSalir
        '
        Me.MeSalir.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.MeSalir.Name = "MeSalir"
        Me.MeSalir.Size = New System.Drawing.Size(41, 20)
        Me.MeSalir.Text = "Salir"
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BEnviar)
        Me.PanelTop.Controls.Add(Me.BLista)
        Me.PanelTop.Controls.Add(Me.BClonar)
        Me.PanelTop.Controls.Add(Me.BEditar)
        Me.PanelTop.Controls.Add(Me.BBorrar)
        Me.PanelTop.Controls.Add(Me.BNuevo)
        Me.PanelTop.Controls.Add(Me.BImprimir)
        Me.PanelTop.Controls.Add(Me.BSalir)
        Me.PanelTop.Controls.Add(Me.FrFiltros)
        Me.PanelTop.Controls.Add(Me.FrFechasProd_0)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 24)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(824, 122)
        Me.PanelTop.TabIndex = 30
        '
        'BEnviar
        '
        Me.BEnviar.BackColor = System.Drawing.SystemColors.Control
        Me.BEnviar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEnviar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEnviar.Image = CType(resources.GetObject("BEnviar.Image"), System.Drawing.Image)
        Me.BEnviar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEnviar.Location = New System.Drawing.Point(514, 79)
        Me.BEnviar.Name = "BEnviar"
        Me.BEnviar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEnviar.Size = New System.Drawing.Size(93, 37)
        Me.BEnviar.TabIndex = 34
        Me.BEnviar.Text = "Transmitir parte"
        Me.BEnviar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEnviar.UseVisualStyleBackColor = False
        '
        'BLista
        '
        Me.BLista.BackColor = System.Drawing.SystemColors.Control
        Me.BLista.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLista.Image = CType(resources.GetObject("BLista.Image"), System.Drawing.Image)
        Me.BLista.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BLista.Location = New System.Drawing.Point(7, 79)
        Me.BLista.Name = "BLista"
        Me.BLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLista.Size = New System.Drawing.Size(93, 37)
        Me.BLista.TabIndex = 33
        Me.BLista.Text = "&Rellena lista"
        Me.BLista.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BLista.UseVisualStyleBackColor = False
        '
        'BClonar
        '
        Me.BClonar.BackColor = System.Drawing.SystemColors.Control
        Me.BClonar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BClonar.Enabled = False
        Me.BClonar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BClonar.Image = CType(resources.GetObject("BClonar.Image"), System.Drawing.Image)
        Me.BClonar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BClonar.Location = New System.Drawing.Point(319, 79)
        Me.BClonar.Name = "BClonar"
        Me.BClonar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BClonar.Size = New System.Drawing.Size(93, 37)
        Me.BClonar.TabIndex = 31
        Me.BClonar.Text = "Clonar parte"
        Me.BClonar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BClonar.UseVisualStyleBackColor = False
        '
        'BEditar
        '
        Me.BEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar.Image = CType(resources.GetObject("BEditar.Image"), System.Drawing.Image)
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BEditar.Location = New System.Drawing.Point(223, 79)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditar.Size = New System.Drawing.Size(93, 37)
        Me.BEditar.TabIndex = 30
        Me.BEditar.Text = "&Editar parte"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BEditar.UseVisualStyleBackColor = False
        '
        'BBorrar
        '
        Me.BBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrar.Image = CType(resources.GetObject("BBorrar.Image"), System.Drawing.Image)
        Me.BBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BBorrar.Location = New System.Drawing.Point(415, 79)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrar.Size = New System.Drawing.Size(93, 37)
        Me.BBorrar.TabIndex = 32
        Me.BBorrar.Text = "Borrar parte"
        Me.BBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BBorrar.UseVisualStyleBackColor = False
        '
        'BNuevo
        '
        Me.BNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BNuevo.Location = New System.Drawing.Point(127, 79)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevo.Size = New System.Drawing.Size(93, 37)
        Me.BNuevo.TabIndex = 29
        Me.BNuevo.Text = "&Nuevo parte"
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BNuevo.UseVisualStyleBackColor = False
        '
        'BImprimir
        '
        Me.BImprimir.BackColor = System.Drawing.SystemColors.Control
        Me.BImprimir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BImprimir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BImprimir.Image = CType(resources.GetObject("BImprimir.Image"), System.Drawing.Image)
        Me.BImprimir.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BImprimir.Location = New System.Drawing.Point(625, 79)
        Me.BImprimir.Name = "BImprimir"
        Me.BImprimir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BImprimir.Size = New System.Drawing.Size(97, 37)
        Me.BImprimir.TabIndex = 28
        Me.BImprimir.Text = "&Imprimir parte"
        Me.BImprimir.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BImprimir.UseVisualStyleBackColor = False
        '
        'BSalir
        '
        Me.BSalir.BackColor = System.Drawing.SystemColors.Control
        Me.BSalir.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSalir.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSalir.Location = New System.Drawing.Point(715, 14)
        Me.BSalir.Name = "BSalir"
        Me.BSalir.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSalir.Size = New System.Drawing.Size(97, 33)
        Me.BSalir.TabIndex = 13
        Me.BSalir.Text = "&Salir"
        Me.BSalir.UseVisualStyleBackColor = False
        '
        'FrFiltros
        '
        Me.FrFiltros.BackColor = System.Drawing.SystemColors.Control
        Me.FrFiltros.Controls.Add(Me.ChSoloClonables)
        Me.FrFiltros.Controls.Add(Me.TLote2)
        Me.FrFiltros.Controls.Add(Me.Label2)
        Me.FrFiltros.Controls.Add(Me.TLote)
        Me.FrFiltros.Controls.Add(Me.Label1)
        Me.FrFiltros.Controls.Add(Me.TNombre)
        Me.FrFiltros.Controls.Add(Me.TFamilia)
        Me.FrFiltros.Controls.Add(Me.TSerieTr)
        Me.FrFiltros.Controls.Add(Me.CoTipo)
        Me.FrFiltros.Controls.Add(Me.BFamilia)
        Me.FrFiltros.Controls.Add(Me.BSerie)
        Me.FrFiltros.Controls.Add(Me.TNumero)
        Me.FrFiltros.Controls.Add(Me.L_L_4)
        Me.FrFiltros.Controls.Add(Me.L_L_3)
        Me.FrFiltros.Controls.Add(Me.L_L_2)
        Me.FrFiltros.Controls.Add(Me.L_L_1)
        Me.FrFiltros.Controls.Add(Me.L_L_0)
        Me.FrFiltros.ForeColor = System.Drawing.SystemColors.ControlText
        Me.FrFiltros.Location = New System.Drawing.Point(151, 12)
        Me.FrFiltros.Name = "FrFiltros"
        Me.FrFiltros.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFiltros.Size = New System.Drawing.Size(546, 61)
        Me.FrFiltros.TabIndex = 12
        Me.FrFiltros.TabStop = False
        '
        'ChSoloClonables
        '
        Me.ChSoloClonables.Location = New System.Drawing.Point(320, 38)
        Me.ChSoloClonables.Name = "ChSoloClonables"
        Me.ChSoloClonables.Properties.Caption = "Sólo clonables"
        Me.ChSoloClonables.Size = New System.Drawing.Size(95, 19)
        Me.ChSoloClonables.TabIndex = 34
        '
        'TLote2
        '
        Me.TLote2.AcceptsReturn = True
        Me.TLote2.BackColor = System.Drawing.SystemColors.Window
        Me.TLote2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote2.Location = New System.Drawing.Point(461, 36)
        Me.TLote2.MaxLength = 0
        Me.TLote2.Name = "TLote2"
        Me.TLote2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote2.Size = New System.Drawing.Size(77, 20)
        Me.TLote2.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(421, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Lote2"
        '
        'TLote
        '
        Me.TLote.AcceptsReturn = True
        Me.TLote.BackColor = System.Drawing.SystemColors.Window
        Me.TLote.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TLote.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TLote.Location = New System.Drawing.Point(461, 15)
        Me.TLote.MaxLength = 0
        Me.TLote.Name = "TLote"
        Me.TLote.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TLote.Size = New System.Drawing.Size(77, 20)
        Me.TLote.TabIndex = 30
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(421, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Lote"
        '
        'TNombre
        '
        Me.TNombre.AcceptsReturn = True
        Me.TNombre.BackColor = System.Drawing.SystemColors.Window
        Me.TNombre.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNombre.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNombre.Location = New System.Drawing.Point(214, 36)
        Me.TNombre.MaxLength = 0
        Me.TNombre.Name = "TNombre"
        Me.TNombre.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNombre.Size = New System.Drawing.Size(71, 20)
        Me.TNombre.TabIndex = 24
        '
        'TFamilia
        '
        Me.TFamilia.AcceptsReturn = True
        Me.TFamilia.BackColor = System.Drawing.SystemColors.Window
        Me.TFamilia.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFamilia.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFamilia.Location = New System.Drawing.Point(214, 15)
        Me.TFamilia.MaxLength = 0
        Me.TFamilia.Name = "TFamilia"
        Me.TFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFamilia.Size = New System.Drawing.Size(47, 20)
        Me.TFamilia.TabIndex = 15
        '
        'TSerieTr
        '
        Me.TSerieTr.AcceptsReturn = True
        Me.TSerieTr.BackColor = System.Drawing.SystemColors.Window
        Me.TSerieTr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TSerieTr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TSerieTr.Location = New System.Drawing.Point(69, 36)
        Me.TSerieTr.MaxLength = 0
        Me.TSerieTr.Name = "TSerieTr"
        Me.TSerieTr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TSerieTr.Size = New System.Drawing.Size(51, 20)
        Me.TSerieTr.TabIndex = 13
        '
        'CoTipo
        '
        Me.CoTipo.BackColor = System.Drawing.SystemColors.Window
        Me.CoTipo.Cursor = System.Windows.Forms.Cursors.Default
        Me.CoTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CoTipo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CoTipo.Location = New System.Drawing.Point(320, 15)
        Me.CoTipo.Name = "CoTipo"
        Me.CoTipo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CoTipo.Size = New System.Drawing.Size(93, 21)
        Me.CoTipo.TabIndex = 28
        '
        'BFamilia
        '
        Me.BFamilia.BackColor = System.Drawing.SystemColors.Control
        Me.BFamilia.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFamilia.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFamilia.Location = New System.Drawing.Point(262, 15)
        Me.BFamilia.Name = "BFamilia"
        Me.BFamilia.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFamilia.Size = New System.Drawing.Size(25, 21)
        Me.BFamilia.TabIndex = 18
        Me.BFamilia.Text = "..."
        Me.BFamilia.UseVisualStyleBackColor = False
        '
        'BSerie
        '
        Me.BSerie.BackColor = System.Drawing.SystemColors.Control
        Me.BSerie.Cursor = System.Windows.Forms.Cursors.Default
        Me.BSerie.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BSerie.Location = New System.Drawing.Point(120, 36)
        Me.BSerie.Name = "BSerie"
        Me.BSerie.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BSerie.Size = New System.Drawing.Size(25, 21)
        Me.BSerie.TabIndex = 17
        Me.BSerie.Text = "..."
        Me.BSerie.UseVisualStyleBackColor = False
        '
        'TNumero
        '
        Me.TNumero.AcceptsReturn = True
        Me.TNumero.BackColor = System.Drawing.SystemColors.Window
        Me.TNumero.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TNumero.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TNumero.Location = New System.Drawing.Point(69, 15)
        Me.TNumero.MaxLength = 0
        Me.TNumero.Name = "TNumero"
        Me.TNumero.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TNumero.Size = New System.Drawing.Size(74, 20)
        Me.TNumero.TabIndex = 11
        '
        'L_L_4
        '
        Me.L_L_4.AutoSize = True
        Me.L_L_4.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_4.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_4.Location = New System.Drawing.Point(288, 19)
        Me.L_L_4.Name = "L_L_4"
        Me.L_L_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_4.Size = New System.Drawing.Size(28, 13)
        Me.L_L_4.TabIndex = 29
        Me.L_L_4.Text = "Tipo"
        '
        'L_L_3
        '
        Me.L_L_3.AutoSize = True
        Me.L_L_3.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_3.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_3.Location = New System.Drawing.Point(169, 40)
        Me.L_L_3.Name = "L_L_3"
        Me.L_L_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_3.Size = New System.Drawing.Size(44, 13)
        Me.L_L_3.TabIndex = 25
        Me.L_L_3.Text = "Nombre"
        '
        'L_L_2
        '
        Me.L_L_2.AutoSize = True
        Me.L_L_2.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_2.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_2.Location = New System.Drawing.Point(169, 19)
        Me.L_L_2.Name = "L_L_2"
        Me.L_L_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_2.Size = New System.Drawing.Size(39, 13)
        Me.L_L_2.TabIndex = 16
        Me.L_L_2.Text = "Familia"
        '
        'L_L_1
        '
        Me.L_L_1.AutoSize = True
        Me.L_L_1.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_1.Location = New System.Drawing.Point(8, 40)
        Me.L_L_1.Name = "L_L_1"
        Me.L_L_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_1.Size = New System.Drawing.Size(60, 13)
        Me.L_L_1.TabIndex = 14
        Me.L_L_1.Text = "Serie trans."
        '
        'L_L_0
        '
        Me.L_L_0.AutoSize = True
        Me.L_L_0.BackColor = System.Drawing.SystemColors.Control
        Me.L_L_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_L_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.L_L_0.Location = New System.Drawing.Point(8, 19)
        Me.L_L_0.Name = "L_L_0"
        Me.L_L_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.L_L_0.Size = New System.Drawing.Size(44, 13)
        Me.L_L_0.TabIndex = 12
        Me.L_L_0.Text = "Número"
        '
        'FrFechasProd_0
        '
        Me.FrFechasProd_0.BackColor = System.Drawing.SystemColors.Control
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.TFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.BFecha_0)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_1)
        Me.FrFechasProd_0.Controls.Add(Me.LFecha_0)
        Me.FrFechasProd_0.ForeColor = System.Drawing.SystemColors.Highlight
        Me.FrFechasProd_0.Location = New System.Drawing.Point(7, 12)
        Me.FrFechasProd_0.Name = "FrFechasProd_0"
        Me.FrFechasProd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FrFechasProd_0.Size = New System.Drawing.Size(141, 61)
        Me.FrFechasProd_0.TabIndex = 11
        Me.FrFechasProd_0.TabStop = False
        Me.FrFechasProd_0.Text = "FECHAS"
        '
        'BFecha_1
        '
        Me.BFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_1.Location = New System.Drawing.Point(112, 36)
        Me.BFecha_1.Name = "BFecha_1"
        Me.BFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_1.Size = New System.Drawing.Size(25, 21)
        Me.BFecha_1.TabIndex = 5
        Me.BFecha_1.Text = "..."
        Me.BFecha_1.UseVisualStyleBackColor = False
        '
        'TFecha_1
        '
        Me.TFecha_1.AcceptsReturn = True
        Me.TFecha_1.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_1.Location = New System.Drawing.Point(40, 36)
        Me.TFecha_1.MaxLength = 0
        Me.TFecha_1.Name = "TFecha_1"
        Me.TFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_1.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_1.TabIndex = 4
        '
        'TFecha_0
        '
        Me.TFecha_0.AcceptsReturn = True
        Me.TFecha_0.BackColor = System.Drawing.SystemColors.Window
        Me.TFecha_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.TFecha_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.TFecha_0.Location = New System.Drawing.Point(40, 15)
        Me.TFecha_0.MaxLength = 0
        Me.TFecha_0.Name = "TFecha_0"
        Me.TFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TFecha_0.Size = New System.Drawing.Size(69, 20)
        Me.TFecha_0.TabIndex = 3
        '
        'BFecha_0
        '
        Me.BFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.BFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.BFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BFecha_0.Location = New System.Drawing.Point(112, 15)
        Me.BFecha_0.Name = "BFecha_0"
        Me.BFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BFecha_0.Size = New System.Drawing.Size(25, 21)
        Me.BFecha_0.TabIndex = 2
        Me.BFecha_0.Text = "..."
        Me.BFecha_0.UseVisualStyleBackColor = False
        '
        'LFecha_1
        '
        Me.LFecha_1.AutoSize = True
        Me.LFecha_1.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_1.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_1.Location = New System.Drawing.Point(4, 40)
        Me.LFecha_1.Name = "LFecha_1"
        Me.LFecha_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_1.Size = New System.Drawing.Size(29, 13)
        Me.LFecha_1.TabIndex = 7
        Me.LFecha_1.Text = "Final"
        '
        'LFecha_0
        '
        Me.LFecha_0.AutoSize = True
        Me.LFecha_0.BackColor = System.Drawing.SystemColors.Control
        Me.LFecha_0.Cursor = System.Windows.Forms.Cursors.Default
        Me.LFecha_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LFecha_0.Location = New System.Drawing.Point(4, 19)
        Me.LFecha_0.Name = "LFecha_0"
        Me.LFecha_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LFecha_0.Size = New System.Drawing.Size(34, 13)
        Me.LFecha_0.TabIndex = 6
        Me.LFecha_0.Text = "Inicial"
        '
        'PanelInf
        '
        Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelInf.Location = New System.Drawing.Point(0, 473)
        Me.PanelInf.Name = "PanelInf"
        Me.PanelInf.Size = New System.Drawing.Size(824, 35)
        Me.PanelInf.TabIndex = 31
        '
        'GridPartes
        '
        Me.GridPartes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPartes.Location = New System.Drawing.Point(0, 146)
        Me.GridPartes.MainView = Me.GridView1
        Me.GridPartes.Name = "GridPartes"
        Me.GridPartes.Size = New System.Drawing.Size(824, 327)
        Me.GridPartes.TabIndex = 32
        Me.GridPartes.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridPartes
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsBehavior.ReadOnly = True
        Me.GridView1.OptionsSelection.MultiSelect = True
        Me.GridView1.OptionsView.ColumnAutoWidth = False
        Me.GridView1.OptionsView.ShowAutoFilterRow = True
        Me.GridView1.OptionsView.ShowFooter = True
        Me.GridView1.VertScrollTipFieldName = "COD_FACTURA"
        '
        'FPartes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(824, 508)
        Me.Controls.Add(Me.GridPartes)
        Me.Controls.Add(Me.PanelInf)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.MainMenu1)
        Me.Name = "FPartes"
        Me.Text = "Partes de trabajo"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.PanelTop.ResumeLayout(False)
        Me.FrFiltros.ResumeLayout(False)
        Me.FrFiltros.PerformLayout()
        CType(Me.ChSoloClonables.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrFechasProd_0.ResumeLayout(False)
        Me.FrFechasProd_0.PerformLayout()
        CType(Me.GridPartes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents MeListado As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeRellenaLista As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeCopiarLista As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeActual As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeEditarParte As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeImportarDatosArticulo As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeSeleccion As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeSelMarcarFin As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeImprimir As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeImprimirParte As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeImprimirParteCodigos As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeBarra1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents MeConfImpresora As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MeSalir As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents PanelInf As System.Windows.Forms.Panel
    Public WithEvents FrFiltros As System.Windows.Forms.GroupBox
    Public WithEvents CoTipo As System.Windows.Forms.ComboBox
    Public WithEvents TNombre As System.Windows.Forms.TextBox
    Public WithEvents BFamilia As System.Windows.Forms.Button
    Public WithEvents BSerie As System.Windows.Forms.Button
    Public WithEvents TFamilia As System.Windows.Forms.TextBox
    Public WithEvents TSerieTr As System.Windows.Forms.TextBox
    Public WithEvents TNumero As System.Windows.Forms.TextBox
    Public WithEvents L_L_4 As System.Windows.Forms.Label
    Public WithEvents L_L_3 As System.Windows.Forms.Label
    Public WithEvents L_L_2 As System.Windows.Forms.Label
    Public WithEvents L_L_1 As System.Windows.Forms.Label
    Public WithEvents L_L_0 As System.Windows.Forms.Label
    Public WithEvents FrFechasProd_0 As System.Windows.Forms.GroupBox
    Public WithEvents BFecha_1 As System.Windows.Forms.Button
    Public WithEvents TFecha_1 As System.Windows.Forms.TextBox
    Public WithEvents TFecha_0 As System.Windows.Forms.TextBox
    Public WithEvents BFecha_0 As System.Windows.Forms.Button
    Public WithEvents LFecha_1 As System.Windows.Forms.Label
    Public WithEvents LFecha_0 As System.Windows.Forms.Label
    Public WithEvents BSalir As System.Windows.Forms.Button
    Public WithEvents BEnviar As System.Windows.Forms.Button
    Public WithEvents BLista As System.Windows.Forms.Button
    Public WithEvents BClonar As System.Windows.Forms.Button
    Public WithEvents BEditar As System.Windows.Forms.Button
    Public WithEvents BBorrar As System.Windows.Forms.Button
    Public WithEvents BNuevo As System.Windows.Forms.Button
    Public WithEvents BImprimir As System.Windows.Forms.Button
    Public WithEvents TLote As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TLote2 As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VerEscandalloMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridPartes As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents ChSoloClonables As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents GenerarArchivoMenuItem As ToolStripMenuItem
End Class
End Namespace
