Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDespieces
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FDespieces))
        Me.PanelTop = New System.Windows.Forms.Panel()
        Me.BLista = New System.Windows.Forms.Button()
        Me.StrPanel1 = New StrControles.StrPanel()
        Me.BCopiarLv = New System.Windows.Forms.Button()
        Me.LPadre = New System.Windows.Forms.Label()
        Me.LDespiece = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BElementoNuevo = New System.Windows.Forms.Button()
        Me.BElementoBorrar = New System.Windows.Forms.Button()
        Me.BElementoEditar = New System.Windows.Forms.Button()
        Me.BCerrar = New System.Windows.Forms.Button()
        Me.StrPanelDespiece = New StrControles.StrPanel()
        Me.BNuevo = New System.Windows.Forms.Button()
        Me.BBorrar = New System.Windows.Forms.Button()
        Me.BEditar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.LV = New System.Windows.Forms.ListView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.DespiecesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RehacerListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NuevoDespieceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditarDespieceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BorrarDespieceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.CerrarPantallaDeDespiecesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaestroDespiecesMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.PanelTop.SuspendLayout()
        Me.StrPanel1.SuspendLayout()
        Me.StrPanelDespiece.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTop
        '
        Me.PanelTop.Controls.Add(Me.BLista)
        Me.PanelTop.Controls.Add(Me.StrPanel1)
        Me.PanelTop.Controls.Add(Me.BCerrar)
        Me.PanelTop.Controls.Add(Me.StrPanelDespiece)
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(0, 24)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(825, 84)
        Me.PanelTop.TabIndex = 0
        '
        'BLista
        '
        Me.BLista.BackColor = System.Drawing.SystemColors.Control
        Me.BLista.Cursor = System.Windows.Forms.Cursors.Default
        Me.BLista.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BLista.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BLista.Image = CType(resources.GetObject("BLista.Image"), System.Drawing.Image)
        Me.BLista.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BLista.Location = New System.Drawing.Point(4, 24)
        Me.BLista.Name = "BLista"
        Me.BLista.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BLista.Size = New System.Drawing.Size(81, 40)
        Me.BLista.TabIndex = 103
        Me.BLista.Text = "Rehacer lista"
        Me.BLista.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BLista.UseVisualStyleBackColor = False
        '
        'StrPanel1
        '
        Me.StrPanel1.BordeTexto = StrControles.StrPanel.StrBorderStyle.Ninguno
        Me.StrPanel1.CentrarTitulo = True
        Me.StrPanel1.ColorRelleno = System.Drawing.Color.White
        Me.StrPanel1.Controls.Add(Me.BCopiarLv)
        Me.StrPanel1.Controls.Add(Me.LPadre)
        Me.StrPanel1.Controls.Add(Me.LDespiece)
        Me.StrPanel1.Controls.Add(Me.Label2)
        Me.StrPanel1.Controls.Add(Me.Label1)
        Me.StrPanel1.Controls.Add(Me.BElementoNuevo)
        Me.StrPanel1.Controls.Add(Me.BElementoBorrar)
        Me.StrPanel1.Controls.Add(Me.BElementoEditar)
        Me.StrPanel1.ForeColor = System.Drawing.SystemColors.Highlight
        Me.StrPanel1.Grosor = 1.0!
        Me.StrPanel1.Location = New System.Drawing.Point(352, 4)
        Me.StrPanel1.MargenDerecha = 1.0!
        Me.StrPanel1.MargenInferior = 1.0!
        Me.StrPanel1.MargenIzquierda = 1.0!
        Me.StrPanel1.MargenSuperior = 5.0!
        Me.StrPanel1.Name = "StrPanel1"
        Me.StrPanel1.Radio = 10.0!
        Me.StrPanel1.RellenarFondo = True
        Me.StrPanel1.Size = New System.Drawing.Size(392, 72)
        Me.StrPanel1.TabIndex = 6
        Me.StrPanel1.Text = "ELEMENTOS DEL DESPIECE"
        '
        'BCopiarLv
        '
        Me.BCopiarLv.BackColor = System.Drawing.SystemColors.Control
        Me.BCopiarLv.Cursor = System.Windows.Forms.Cursors.Default
        Me.BCopiarLv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BCopiarLv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BCopiarLv.Image = My.Resources.Imagenes.CopyHS
        Me.BCopiarLv.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BCopiarLv.Location = New System.Drawing.Point(316, 32)
        Me.BCopiarLv.Name = "BCopiarLv"
        Me.BCopiarLv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCopiarLv.Size = New System.Drawing.Size(63, 28)
        Me.BCopiarLv.TabIndex = 24
        Me.BCopiarLv.Text = "Copiar"
        Me.BCopiarLv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BCopiarLv.UseVisualStyleBackColor = False
        '
        'LPadre
        '
        Me.LPadre.BackColor = System.Drawing.Color.White
        Me.LPadre.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LPadre.Location = New System.Drawing.Point(60, 48)
        Me.LPadre.Name = "LPadre"
        Me.LPadre.Size = New System.Drawing.Size(56, 16)
        Me.LPadre.TabIndex = 23
        '
        'LDespiece
        '
        Me.LDespiece.BackColor = System.Drawing.Color.White
        Me.LDespiece.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LDespiece.Location = New System.Drawing.Point(60, 32)
        Me.LDespiece.Name = "LDespiece"
        Me.LDespiece.Size = New System.Drawing.Size(56, 16)
        Me.LDespiece.TabIndex = 22
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Padre"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 16)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Despiece"
        '
        'BElementoNuevo
        '
        Me.BElementoNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BElementoNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BElementoNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BElementoNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BElementoNuevo.Image = CType(resources.GetObject("BElementoNuevo.Image"), System.Drawing.Image)
        Me.BElementoNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BElementoNuevo.Location = New System.Drawing.Point(120, 32)
        Me.BElementoNuevo.Name = "BElementoNuevo"
        Me.BElementoNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BElementoNuevo.Size = New System.Drawing.Size(64, 28)
        Me.BElementoNuevo.TabIndex = 19
        Me.BElementoNuevo.Text = "&Nuevo"
        Me.BElementoNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BElementoNuevo.UseVisualStyleBackColor = False
        '
        'BElementoBorrar
        '
        Me.BElementoBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BElementoBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BElementoBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BElementoBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BElementoBorrar.Image = CType(resources.GetObject("BElementoBorrar.Image"), System.Drawing.Image)
        Me.BElementoBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BElementoBorrar.Location = New System.Drawing.Point(252, 32)
        Me.BElementoBorrar.Name = "BElementoBorrar"
        Me.BElementoBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BElementoBorrar.Size = New System.Drawing.Size(60, 28)
        Me.BElementoBorrar.TabIndex = 18
        Me.BElementoBorrar.Text = "Borrar"
        Me.BElementoBorrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BElementoBorrar.UseVisualStyleBackColor = False
        '
        'BElementoEditar
        '
        Me.BElementoEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BElementoEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BElementoEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BElementoEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BElementoEditar.Image = CType(resources.GetObject("BElementoEditar.Image"), System.Drawing.Image)
        Me.BElementoEditar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BElementoEditar.Location = New System.Drawing.Point(188, 32)
        Me.BElementoEditar.Name = "BElementoEditar"
        Me.BElementoEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BElementoEditar.Size = New System.Drawing.Size(60, 28)
        Me.BElementoEditar.TabIndex = 17
        Me.BElementoEditar.Text = "&Editar"
        Me.BElementoEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BElementoEditar.UseVisualStyleBackColor = False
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
        Me.BCerrar.Location = New System.Drawing.Point(753, 24)
        Me.BCerrar.Name = "BCerrar"
        Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BCerrar.Size = New System.Drawing.Size(68, 40)
        Me.BCerrar.TabIndex = 5
        Me.BCerrar.Text = "&Cerrar"
        Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.BCerrar.UseVisualStyleBackColor = False
        '
        'StrPanelDespiece
        '
        Me.StrPanelDespiece.BordeTexto = StrControles.StrPanel.StrBorderStyle.Ninguno
        Me.StrPanelDespiece.CentrarTitulo = True
        Me.StrPanelDespiece.ColorRelleno = System.Drawing.Color.White
        Me.StrPanelDespiece.Controls.Add(Me.BNuevo)
        Me.StrPanelDespiece.Controls.Add(Me.BBorrar)
        Me.StrPanelDespiece.Controls.Add(Me.BEditar)
        Me.StrPanelDespiece.ForeColor = System.Drawing.SystemColors.Highlight
        Me.StrPanelDespiece.Grosor = 1.0!
        Me.StrPanelDespiece.Location = New System.Drawing.Point(92, 4)
        Me.StrPanelDespiece.MargenDerecha = 1.0!
        Me.StrPanelDespiece.MargenInferior = 1.0!
        Me.StrPanelDespiece.MargenIzquierda = 1.0!
        Me.StrPanelDespiece.MargenSuperior = 5.0!
        Me.StrPanelDespiece.Name = "StrPanelDespiece"
        Me.StrPanelDespiece.Radio = 10.0!
        Me.StrPanelDespiece.RellenarFondo = True
        Me.StrPanelDespiece.Size = New System.Drawing.Size(252, 72)
        Me.StrPanelDespiece.TabIndex = 0
        Me.StrPanelDespiece.Text = "DESPIECES"
        '
        'BNuevo
        '
        Me.BNuevo.BackColor = System.Drawing.SystemColors.Control
        Me.BNuevo.Cursor = System.Windows.Forms.Cursors.Default
        Me.BNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BNuevo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BNuevo.Image = CType(resources.GetObject("BNuevo.Image"), System.Drawing.Image)
        Me.BNuevo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BNuevo.Location = New System.Drawing.Point(12, 32)
        Me.BNuevo.Name = "BNuevo"
        Me.BNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BNuevo.Size = New System.Drawing.Size(76, 28)
        Me.BNuevo.TabIndex = 19
        Me.BNuevo.Text = "Nuevo"
        Me.BNuevo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BNuevo.UseVisualStyleBackColor = False
        '
        'BBorrar
        '
        Me.BBorrar.BackColor = System.Drawing.SystemColors.Control
        Me.BBorrar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BBorrar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BBorrar.Image = CType(resources.GetObject("BBorrar.Image"), System.Drawing.Image)
        Me.BBorrar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BBorrar.Location = New System.Drawing.Point(168, 32)
        Me.BBorrar.Name = "BBorrar"
        Me.BBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BBorrar.Size = New System.Drawing.Size(72, 28)
        Me.BBorrar.TabIndex = 18
        Me.BBorrar.Text = "Borrar"
        Me.BBorrar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BBorrar.UseVisualStyleBackColor = False
        '
        'BEditar
        '
        Me.BEditar.BackColor = System.Drawing.SystemColors.Control
        Me.BEditar.Cursor = System.Windows.Forms.Cursors.Default
        Me.BEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BEditar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.BEditar.Image = CType(resources.GetObject("BEditar.Image"), System.Drawing.Image)
        Me.BEditar.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BEditar.Location = New System.Drawing.Point(92, 32)
        Me.BEditar.Name = "BEditar"
        Me.BEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.BEditar.Size = New System.Drawing.Size(72, 28)
        Me.BEditar.TabIndex = 17
        Me.BEditar.Text = "Editar"
        Me.BEditar.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BEditar.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 529)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(825, 28)
        Me.Panel1.TabIndex = 1
        '
        'TV
        '
        Me.TV.Dock = System.Windows.Forms.DockStyle.Left
        Me.TV.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TV.FullRowSelect = True
        Me.TV.HideSelection = False
        Me.TV.Location = New System.Drawing.Point(0, 108)
        Me.TV.Name = "TV"
        Me.TV.Size = New System.Drawing.Size(332, 421)
        Me.TV.TabIndex = 2
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(332, 108)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 421)
        Me.Splitter1.TabIndex = 3
        Me.Splitter1.TabStop = False
        '
        'LV
        '
        Me.LV.AllowColumnReorder = True
        Me.LV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(335, 108)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(490, 421)
        Me.LV.TabIndex = 44
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DespiecesToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(825, 24)
        Me.MenuStrip1.TabIndex = 45
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DespiecesToolStripMenuItem
        '
        Me.DespiecesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RehacerListaToolStripMenuItem, Me.ToolStripSeparator3, Me.NuevoDespieceToolStripMenuItem, Me.EditarDespieceToolStripMenuItem, Me.ToolStripSeparator2, Me.BorrarDespieceToolStripMenuItem, Me.ToolStripSeparator4, Me.MaestroDespiecesMenuItem, Me.ToolStripSeparator1, Me.CerrarPantallaDeDespiecesToolStripMenuItem})
        Me.DespiecesToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.DespiecesToolStripMenuItem.Name = "DespiecesToolStripMenuItem"
        Me.DespiecesToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.DespiecesToolStripMenuItem.Text = "Despieces"
        '
        'RehacerListaToolStripMenuItem
        '
        Me.RehacerListaToolStripMenuItem.Image = My.Resources.Imagenes.RehacerLista_16
        Me.RehacerListaToolStripMenuItem.Name = "RehacerListaToolStripMenuItem"
        Me.RehacerListaToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.RehacerListaToolStripMenuItem.Text = "Rehacer lista"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(218, 6)
        '
        'NuevoDespieceToolStripMenuItem
        '
        Me.NuevoDespieceToolStripMenuItem.Image = My.Resources.Imagenes.NewDocumentHS
        Me.NuevoDespieceToolStripMenuItem.Name = "NuevoDespieceToolStripMenuItem"
        Me.NuevoDespieceToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.NuevoDespieceToolStripMenuItem.Text = "Nuevo despiece"
        '
        'EditarDespieceToolStripMenuItem
        '
        Me.EditarDespieceToolStripMenuItem.Image = My.Resources.Imagenes.openHS
        Me.EditarDespieceToolStripMenuItem.Name = "EditarDespieceToolStripMenuItem"
        Me.EditarDespieceToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.EditarDespieceToolStripMenuItem.Text = "Editar despiece"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(218, 6)
        '
        'BorrarDespieceToolStripMenuItem
        '
        Me.BorrarDespieceToolStripMenuItem.Image = My.Resources.Imagenes.DeleteHS
        Me.BorrarDespieceToolStripMenuItem.Name = "BorrarDespieceToolStripMenuItem"
        Me.BorrarDespieceToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.BorrarDespieceToolStripMenuItem.Text = "Borrar despiece"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(218, 6)
        '
        'CerrarPantallaDeDespiecesToolStripMenuItem
        '
        Me.CerrarPantallaDeDespiecesToolStripMenuItem.Image = My.Resources.Imagenes.Cerrar16
        Me.CerrarPantallaDeDespiecesToolStripMenuItem.Name = "CerrarPantallaDeDespiecesToolStripMenuItem"
        Me.CerrarPantallaDeDespiecesToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.CerrarPantallaDeDespiecesToolStripMenuItem.Text = "Cerrar pantalla de despieces"
        '
        'MaestroDespiecesMenuItem
        '
        Me.MaestroDespiecesMenuItem.Name = "MaestroDespiecesMenuItem"
        Me.MaestroDespiecesMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.MaestroDespiecesMenuItem.Text = "Maestro de despieces"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(218, 6)
        '
        'FDespieces
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        Me.ClientSize = New System.Drawing.Size(825, 557)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.TV)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FDespieces"
        Me.Text = "Definición de despieces"
        Me.PanelTop.ResumeLayout(False)
        Me.StrPanel1.ResumeLayout(False)
        Me.StrPanel1.PerformLayout()
        Me.StrPanelDespiece.ResumeLayout(False)
        Me.StrPanelDespiece.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents StrPanelDespiece As StrControles.StrPanel
    Public WithEvents BNuevo As System.Windows.Forms.Button
    Public WithEvents BEditar As System.Windows.Forms.Button
    Public WithEvents BBorrar As System.Windows.Forms.Button
    Public WithEvents BCerrar As System.Windows.Forms.Button
    Friend WithEvents StrPanel1 As StrControles.StrPanel
    Public WithEvents BLista As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LDespiece As System.Windows.Forms.Label
    Friend WithEvents LPadre As System.Windows.Forms.Label
    Public WithEvents BElementoNuevo As System.Windows.Forms.Button
    Public WithEvents BElementoBorrar As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DespiecesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RehacerListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NuevoDespieceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditarDespieceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BorrarDespieceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CerrarPantallaDeDespiecesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents BCopiarLv As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MaestroDespiecesMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents BElementoEditar As Button
End Class
End Namespace
