Namespace StrTrazabilidad
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FArticulosGrupos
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

    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents PanelInf As System.Windows.Forms.Panel
    Friend WithEvents LVGrupos As System.Windows.Forms.ListView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents LVElementos As System.Windows.Forms.ListView
    Friend WithEvents StrPanel1 As StrControles.StrPanel
    Friend WithEvents StrPanel2 As StrControles.StrPanel
    Public WithEvents BCerrar As Button
    Public WithEvents BGrupoNuevo As Button
    Public WithEvents BGrupoEditar As Button
    Public WithEvents BGrupoBorrar As Button
    Public WithEvents BElemBorrar As Button
    Public WithEvents BElemEditar As Button
    Public WithEvents BElemNuevo As Button

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FArticulosGrupos))
		Me.PanelTop = New System.Windows.Forms.Panel()
		Me.BCerrar = New System.Windows.Forms.Button()
		Me.StrPanel2 = New StrControles.StrPanel()
		Me.BElemBorrar = New System.Windows.Forms.Button()
		Me.BElemEditar = New System.Windows.Forms.Button()
		Me.BElemNuevo = New System.Windows.Forms.Button()
		Me.StrPanel1 = New StrControles.StrPanel()
		Me.BGrupoBorrar = New System.Windows.Forms.Button()
		Me.BGrupoEditar = New System.Windows.Forms.Button()
		Me.BGrupoNuevo = New System.Windows.Forms.Button()
		Me.PanelInf = New System.Windows.Forms.Panel()
		Me.LVGrupos = New System.Windows.Forms.ListView()
		Me.Splitter1 = New System.Windows.Forms.Splitter()
		Me.LVElementos = New System.Windows.Forms.ListView()
		Me.PanelTop.SuspendLayout()
		Me.StrPanel2.SuspendLayout()
		Me.StrPanel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'PanelTop
		'
		Me.PanelTop.Controls.Add(Me.BCerrar)
		Me.PanelTop.Controls.Add(Me.StrPanel2)
		Me.PanelTop.Controls.Add(Me.StrPanel1)
		Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
		Me.PanelTop.Location = New System.Drawing.Point(0, 0)
		Me.PanelTop.Name = "PanelTop"
		Me.PanelTop.Size = New System.Drawing.Size(776, 88)
		Me.PanelTop.TabIndex = 0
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
		Me.BCerrar.Location = New System.Drawing.Point(688, 32)
		Me.BCerrar.Name = "BCerrar"
		Me.BCerrar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BCerrar.Size = New System.Drawing.Size(68, 40)
		Me.BCerrar.TabIndex = 6
		Me.BCerrar.Text = "&Cerrar"
		Me.BCerrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BCerrar.UseVisualStyleBackColor = False
		'
		'StrPanel2
		'
		Me.StrPanel2.BordeTexto = StrControles.StrPanel.StrBorderStyle.Normal
		Me.StrPanel2.CentrarTitulo = True
		Me.StrPanel2.ColorRelleno = System.Drawing.Color.White
		Me.StrPanel2.Controls.Add(Me.BElemBorrar)
		Me.StrPanel2.Controls.Add(Me.BElemEditar)
		Me.StrPanel2.Controls.Add(Me.BElemNuevo)
		Me.StrPanel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StrPanel2.ForeColor = System.Drawing.Color.Blue
		Me.StrPanel2.Grosor = 1.0!
		Me.StrPanel2.Location = New System.Drawing.Point(312, 4)
		Me.StrPanel2.MargenDerecha = 1.0!
		Me.StrPanel2.MargenInferior = 1.0!
		Me.StrPanel2.MargenIzquierda = 1.0!
		Me.StrPanel2.MargenSuperior = 5.0!
		Me.StrPanel2.Name = "StrPanel2"
		Me.StrPanel2.Radio = 10.0!
		Me.StrPanel2.RellenarFondo = True
		Me.StrPanel2.Size = New System.Drawing.Size(300, 80)
		Me.StrPanel2.TabIndex = 1
		Me.StrPanel2.Text = "ELEMENTOS DEL GRUPO"
		'
		'BElemBorrar
		'
		Me.BElemBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BElemBorrar.BackColor = System.Drawing.SystemColors.Control
		Me.BElemBorrar.Cursor = System.Windows.Forms.Cursors.Default
		Me.BElemBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BElemBorrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BElemBorrar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BElemBorrar.Image = CType(resources.GetObject("BElemBorrar.Image"), System.Drawing.Image)
		Me.BElemBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BElemBorrar.Location = New System.Drawing.Point(192, 28)
		Me.BElemBorrar.Name = "BElemBorrar"
		Me.BElemBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BElemBorrar.Size = New System.Drawing.Size(68, 40)
		Me.BElemBorrar.TabIndex = 12
		Me.BElemBorrar.Text = "Borrar"
		Me.BElemBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BElemBorrar.UseVisualStyleBackColor = False
		'
		'BElemEditar
		'
		Me.BElemEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BElemEditar.BackColor = System.Drawing.SystemColors.Control
		Me.BElemEditar.Cursor = System.Windows.Forms.Cursors.Default
		Me.BElemEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BElemEditar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BElemEditar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BElemEditar.Image = CType(resources.GetObject("BElemEditar.Image"), System.Drawing.Image)
		Me.BElemEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BElemEditar.Location = New System.Drawing.Point(116, 28)
		Me.BElemEditar.Name = "BElemEditar"
		Me.BElemEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BElemEditar.Size = New System.Drawing.Size(68, 40)
		Me.BElemEditar.TabIndex = 11
		Me.BElemEditar.Text = "Editar"
		Me.BElemEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BElemEditar.UseVisualStyleBackColor = False
		'
		'BElemNuevo
		'
		Me.BElemNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BElemNuevo.BackColor = System.Drawing.SystemColors.Control
		Me.BElemNuevo.Cursor = System.Windows.Forms.Cursors.Default
		Me.BElemNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BElemNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BElemNuevo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BElemNuevo.Image = CType(resources.GetObject("BElemNuevo.Image"), System.Drawing.Image)
		Me.BElemNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BElemNuevo.Location = New System.Drawing.Point(40, 28)
		Me.BElemNuevo.Name = "BElemNuevo"
		Me.BElemNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BElemNuevo.Size = New System.Drawing.Size(68, 40)
		Me.BElemNuevo.TabIndex = 10
		Me.BElemNuevo.Text = "Nuevo"
		Me.BElemNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BElemNuevo.UseVisualStyleBackColor = False
		'
		'StrPanel1
		'
		Me.StrPanel1.BordeTexto = StrControles.StrPanel.StrBorderStyle.Normal
		Me.StrPanel1.CentrarTitulo = True
		Me.StrPanel1.ColorRelleno = System.Drawing.Color.White
		Me.StrPanel1.Controls.Add(Me.BGrupoBorrar)
		Me.StrPanel1.Controls.Add(Me.BGrupoEditar)
		Me.StrPanel1.Controls.Add(Me.BGrupoNuevo)
		Me.StrPanel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StrPanel1.ForeColor = System.Drawing.Color.Blue
		Me.StrPanel1.Grosor = 1.0!
		Me.StrPanel1.Location = New System.Drawing.Point(8, 4)
		Me.StrPanel1.MargenDerecha = 1.0!
		Me.StrPanel1.MargenInferior = 1.0!
		Me.StrPanel1.MargenIzquierda = 1.0!
		Me.StrPanel1.MargenSuperior = 5.0!
		Me.StrPanel1.Name = "StrPanel1"
		Me.StrPanel1.Radio = 10.0!
		Me.StrPanel1.RellenarFondo = True
		Me.StrPanel1.Size = New System.Drawing.Size(300, 80)
		Me.StrPanel1.TabIndex = 0
		Me.StrPanel1.Text = "GRUPOS"
		'
		'BGrupoBorrar
		'
		Me.BGrupoBorrar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BGrupoBorrar.BackColor = System.Drawing.SystemColors.Control
		Me.BGrupoBorrar.Cursor = System.Windows.Forms.Cursors.Default
		Me.BGrupoBorrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BGrupoBorrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BGrupoBorrar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BGrupoBorrar.Image = CType(resources.GetObject("BGrupoBorrar.Image"), System.Drawing.Image)
		Me.BGrupoBorrar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BGrupoBorrar.Location = New System.Drawing.Point(192, 28)
		Me.BGrupoBorrar.Name = "BGrupoBorrar"
		Me.BGrupoBorrar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BGrupoBorrar.Size = New System.Drawing.Size(68, 40)
		Me.BGrupoBorrar.TabIndex = 9
		Me.BGrupoBorrar.Text = "Borrar"
		Me.BGrupoBorrar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BGrupoBorrar.UseVisualStyleBackColor = False
		'
		'BGrupoEditar
		'
		Me.BGrupoEditar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BGrupoEditar.BackColor = System.Drawing.SystemColors.Control
		Me.BGrupoEditar.Cursor = System.Windows.Forms.Cursors.Default
		Me.BGrupoEditar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BGrupoEditar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BGrupoEditar.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BGrupoEditar.Image = CType(resources.GetObject("BGrupoEditar.Image"), System.Drawing.Image)
		Me.BGrupoEditar.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BGrupoEditar.Location = New System.Drawing.Point(116, 28)
		Me.BGrupoEditar.Name = "BGrupoEditar"
		Me.BGrupoEditar.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BGrupoEditar.Size = New System.Drawing.Size(68, 40)
		Me.BGrupoEditar.TabIndex = 8
		Me.BGrupoEditar.Text = "Editar"
		Me.BGrupoEditar.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BGrupoEditar.UseVisualStyleBackColor = False
		'
		'BGrupoNuevo
		'
		Me.BGrupoNuevo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.BGrupoNuevo.BackColor = System.Drawing.SystemColors.Control
		Me.BGrupoNuevo.Cursor = System.Windows.Forms.Cursors.Default
		Me.BGrupoNuevo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
		Me.BGrupoNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.BGrupoNuevo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.BGrupoNuevo.Image = CType(resources.GetObject("BGrupoNuevo.Image"), System.Drawing.Image)
		Me.BGrupoNuevo.ImageAlign = System.Drawing.ContentAlignment.TopCenter
		Me.BGrupoNuevo.Location = New System.Drawing.Point(40, 28)
		Me.BGrupoNuevo.Name = "BGrupoNuevo"
		Me.BGrupoNuevo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.BGrupoNuevo.Size = New System.Drawing.Size(68, 40)
		Me.BGrupoNuevo.TabIndex = 7
		Me.BGrupoNuevo.Text = "Nuevo"
		Me.BGrupoNuevo.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.BGrupoNuevo.UseVisualStyleBackColor = False
		'
		'PanelInf
		'
		Me.PanelInf.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PanelInf.Location = New System.Drawing.Point(0, 430)
		Me.PanelInf.Name = "PanelInf"
		Me.PanelInf.Size = New System.Drawing.Size(776, 36)
		Me.PanelInf.TabIndex = 1
		'
		'LVGrupos
		'
		Me.LVGrupos.Dock = System.Windows.Forms.DockStyle.Left
		Me.LVGrupos.FullRowSelect = True
		Me.LVGrupos.GridLines = True
		Me.LVGrupos.HideSelection = False
		Me.LVGrupos.Location = New System.Drawing.Point(0, 88)
		Me.LVGrupos.Name = "LVGrupos"
		Me.LVGrupos.Size = New System.Drawing.Size(308, 342)
		Me.LVGrupos.TabIndex = 2
		Me.LVGrupos.UseCompatibleStateImageBehavior = False
		Me.LVGrupos.View = System.Windows.Forms.View.Details
		'
		'Splitter1
		'
		Me.Splitter1.Location = New System.Drawing.Point(308, 88)
		Me.Splitter1.Name = "Splitter1"
		Me.Splitter1.Size = New System.Drawing.Size(3, 342)
		Me.Splitter1.TabIndex = 3
		Me.Splitter1.TabStop = False
		'
		'LVElementos
		'
		Me.LVElementos.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LVElementos.FullRowSelect = True
		Me.LVElementos.GridLines = True
		Me.LVElementos.HideSelection = False
		Me.LVElementos.Location = New System.Drawing.Point(311, 88)
		Me.LVElementos.Name = "LVElementos"
		Me.LVElementos.Size = New System.Drawing.Size(465, 342)
		Me.LVElementos.TabIndex = 4
		Me.LVElementos.UseCompatibleStateImageBehavior = False
		Me.LVElementos.View = System.Windows.Forms.View.Details
		'
		'FArticulosGrupos
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(776, 466)
		Me.Controls.Add(Me.LVElementos)
		Me.Controls.Add(Me.Splitter1)
		Me.Controls.Add(Me.LVGrupos)
		Me.Controls.Add(Me.PanelInf)
		Me.Controls.Add(Me.PanelTop)
		Me.Name = "FArticulosGrupos"
		Me.Text = "Grupos de Artículos"
		Me.PanelTop.ResumeLayout(False)
		Me.StrPanel2.ResumeLayout(False)
		Me.StrPanel2.PerformLayout()
		Me.StrPanel1.ResumeLayout(False)
		Me.StrPanel1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
End Class
End Namespace
